/*
 * Tree node that carries two caller-filled side tables, a string-to-string Key dictionary and a VB
 * Values collection. Each constructor creates both empty, so they start non-null.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Collections.Generic;

namespace Bratemex.MyControls
{
    public class TreeNode : System.Windows.Forms.TreeNode
    {
        private System.Collections.Generic.Dictionary<string, string> _Key;
        private Microsoft.VisualBasic.Collection _Values;

        public System.Collections.Generic.Dictionary<string, string> Key
        {
            get
            {
                return _Key;
            }
            set
            {
                _Key = value;
            }

        }

        public Microsoft.VisualBasic.Collection Values
        {
            get
            {
                return _Values;
            }
            set
            {
                _Values = value;
            }
        }

        public TreeNode() : base()
        {
            this._Key = new System.Collections.Generic.Dictionary<string,string>();
            this._Values = new Microsoft.VisualBasic.Collection();
        }

        /// <summary>
        /// Uses one string both for Name, which TreeNodeCollection uses for key lookups such as
        /// Find, and for the displayed Text.
        /// </summary>
        public TreeNode(string nameAndText)
        {
            this._Key = new System.Collections.Generic.Dictionary<string, string>();
            this._Values = new Microsoft.VisualBasic.Collection();
            this.Name = nameAndText;
            this.Text = nameAndText;
        }
    }
}
