/*
 * Drives the MyControls text box, combo box and tree view through xUnit facts, each building its
 * own controls. Typing and leaving a field go through a small subclass that calls the box's
 * protected handlers, so no form or focus is needed.
 */
using System;
using System.Globalization;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using Bratemex.MyControls;
using Xunit;

namespace Bratemex.MyControls.Tests
{
    public class MyControlsTests
    {
        /// <summary>
        /// Raises the box's own key and leave events, as typing and leaving the field do.
        /// </summary>
        private class TypedTextBox : MyControls.TextBox
        {
            /// <summary>
            /// Returns the args so a fact can read Handled and KeyChar as the box's handler left
            /// them.
            /// </summary>
            public KeyPressEventArgs Type(char key)
            {
                var e = new KeyPressEventArgs(key);
                OnKeyPress(e);
                return e;
            }

            public void LeaveField()
            {
                OnLeave(EventArgs.Empty);
            }
        }

        public MyControlsTests()
        {
            // xUnit makes a new instance for each fact, so each fact runs with the dot that the
            // expected texts use as decimal separator.
            Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture;
        }

        [Fact]
        public void PriceEntryReadsACommaAsTheDecimalSeparator()
        {
            var box = new MyControls.TextBox { Text = "2,5" };
            Assert.Equal("2.5", box.Text);
            Assert.Equal(2.5, box.GetText());
            // Expects Price and enOnlyIntegers to be equal enum values.
            Assert.Equal(MyControls.TextBox.enEntryType.Price, MyControls.TextBox.enEntryType.enOnlyIntegers);
        }

        [Fact]
        public void PriceEntryFiltersKeysAndMapsBothSeparators()
        {
            // A box with no entry type set is expected to swallow letters but pass digits, minus,
            // backspace and commas; enString lets letters through.
            var box = new TypedTextBox();
            Assert.True(box.Type('a').Handled);
            Assert.False(box.Type('7').Handled);
            Assert.False(box.Type('-').Handled);
            Assert.False(box.Type('\b').Handled);
            var comma = box.Type(',');
            Assert.False(comma.Handled);
            Assert.Equal('.', comma.KeyChar);
            box.EntryType = MyControls.TextBox.enEntryType.enString;
            Assert.False(box.Type('a').Handled);
        }

        [Fact]
        public void EmptyPriceBecomesZeroAndTextIsKeptAsTyped()
        {
            var box = new TypedTextBox { Text = "5" };
            box.Text = "";
            Assert.Equal("0", box.Text);
            // The next key typed replaces the "0".
            box.SelectedText = "7";
            Assert.Equal("7", box.Text);
            // With ConvertNaNToZero off, empty text stays empty both on setting and on leaving the
            // field, and GetText gives null instead of 0.
            box.ConvertNaNToZero = false;
            box.Text = "";
            Assert.Null(box.GetText());
            box.LeaveField();
            Assert.Equal("", box.Text);
            // With it back on, leaving turns the empty text into "0" and trims trailing spaces.
            box.ConvertNaNToZero = true;
            box.LeaveField();
            Assert.Equal("0", box.Text);
            box.Text = "3 ";
            box.LeaveField();
            Assert.Equal("3", box.Text);
            box.Text = "x";
            Assert.Equal(0, box.GetText());
            var comment = new MyControls.TextBox { EntryType = MyControls.TextBox.enEntryType.enString, Text = "1,5 bees" };
            Assert.Equal("1,5 bees", comment.GetText());
        }

        [Fact]
        public void ComboBoxTextKeysAndValues()
        {
            var combo = new MyControls.ComboBox();
            // Trailing spaces are expected to be ignored; empty or non-numeric text reads as 0, or
            // as null once ConvertNaNToZero is off.
            combo.Text = "12.5 ";
            Assert.Equal(12.5, combo.GetText());
            combo.Text = "";
            Assert.Equal(0, combo.GetText());
            combo.Text = "abc";
            Assert.Equal(0, combo.GetText());
            combo.ConvertNaNToZero = false;
            Assert.Null(combo.GetText());
            combo.EntryType = MyControls.ComboBox.enEntryType.Text;
            Assert.Equal("abc", combo.GetText());

            // Key and Values map to item texts; SelectedKey and SelectedValues look up the
            // selected item, giving null with nothing selected or no entry for it.
            combo.Items.AddRange(new object[] { "kg", "t" });
            combo.Key.Add("weight", "kg");
            combo.Values.Add(1000.0, "t");
            Assert.Null(combo.SelectedKey);
            Assert.Null(combo.SelectedValues);
            combo.SelectedIndex = 0;
            Assert.Equal("weight", combo.SelectedKey);
            combo.SelectedIndex = 1;
            Assert.Null(combo.SelectedKey);
            Assert.Equal(1000.0, combo.SelectedValues);
            // The pair prints its number before its text.
            Assert.Equal("5 - kg", new MyControls.ComboBox.comboTextValuePairs("kg", 5).ToString());
        }

        [Fact]
        public void TreeViewListsEveryNodeDepthFirstOnce()
        {
            var tree = new MyControls.TreeView();
            var root = new MyControls.TreeNode("Apiary");
            var twin = new MyControls.TreeNode("Colony");
            twin.Nodes.Add(new MyControls.TreeNode("Queen"));
            root.Nodes.Add(new MyControls.TreeNode("Colony"));
            root.Nodes.Add(twin);
            tree.Nodes.Add(root);
            tree.Nodes.Add(new MyControls.TreeNode("Store"));

            var names = tree.AllNodes.Cast<System.Windows.Forms.TreeNode>().Select(n => n.Text);
            // The second "Colony" is skipped, its child is not.
            Assert.Equal(new[] { "Apiary", "Colony", "Queen", "Store" }, names);

            tree.SelectedNode = twin;
            Assert.Same(twin, tree.MySelectedNode);
            // Nodes[2] is this plain node, after the root and "Store"; MySelectedNode is expected
            // to throw for it, as it is not a MyControls.TreeNode.
            tree.Nodes.Add(new System.Windows.Forms.TreeNode("plain"));
            tree.SelectedNode = tree.Nodes[2];
            Assert.Throws<InvalidCastException>(() => tree.MySelectedNode);
        }
    }
}
