/*
 * Tree view whose nodes are expected to be MyControls.TreeNode. It offers a flattened, text-keyed
 * collection of every node and makes a click with any mouse button select the clicked node.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Collections.Generic;
using System.Runtime.CompilerServices;

namespace Bratemex.MyControls
{
    public class TreeView : System.Windows.Forms.TreeView
    {
        private Microsoft.VisualBasic.Collection _allNodes;

        public TreeView()
        {
            NodeMouseHover += new System.Windows.Forms.TreeNodeMouseHoverEventHandler(TreeView_NodeMouseHover);
            AfterSelect += new System.Windows.Forms.TreeViewEventHandler(TreeView_AfterSelect);
            NodeMouseClick += new System.Windows.Forms.TreeNodeMouseClickEventHandler(TreeView_NodeMouseClick);
            _allNodes = new Microsoft.VisualBasic.Collection();
        }

        /// <summary>
        /// Returns null when nothing is selected, and throws InvalidCastException if the selected
        /// node is a plain TreeNode.
        /// </summary>
        public TreeNode MySelectedNode
        {
            get { return (MyControls.TreeNode) this.SelectedNode; }
        }

        /// <summary>
        /// Rebuilds the same shared collection on each read, so a reference kept from an earlier
        /// read is cleared and refilled too.
        /// </summary>
        public Microsoft.VisualBasic.Collection AllNodes
        {
            get
            {
                _allNodes.Clear();

                foreach (object node in Nodes)
                    GetNodes(node);

                return _allNodes;
            }
        }

        /// <summary>
        /// Walks the tree depth-first, adding each parent before its children, with every node
        /// keyed by its Text. Collection keys must be unique, so a node whose text repeats an
        /// earlier one fails to add and the error is swallowed, yet its children are still walked.
        /// Always returns null.
        /// </summary>
        private object GetNodes(object node)
        {
            object functionReturnValue = default(object);

            try
            {
                _allNodes.Add(RuntimeHelpers.GetObjectValue(node), Conversions.ToString(NewLateBinding.LateGet(node, null, "text", new object[] { }, null, null, null)), null, null);
            }
            catch (Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }

            foreach (object subNodes in (System.Collections.IEnumerable) NewLateBinding.LateGet(node, null, "Nodes", new object[] { }, null, null, null))
                GetNodes(RuntimeHelpers.GetObjectValue(subNodes));

            return functionReturnValue;
        }

        private void TreeView_AfterSelect(object sender, System.Windows.Forms.TreeViewEventArgs e)
        {
        }

        private void TreeView_NodeMouseClick(object sender, System.Windows.Forms.TreeNodeMouseClickEventArgs e)
        {
            // By default only the left button selects a node. Setting SelectedNode here makes a
            // right click select the clicked node too.
            this.SelectedNode = e.Node;
        }

        private void TreeView_NodeMouseHover(object sender, System.Windows.Forms.TreeNodeMouseHoverEventArgs e)
        {
        }
    }
}
