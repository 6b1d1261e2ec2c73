/*
 * Extends the WinForms combo box with three things: reading its text according to an entry type, a
 * pair type that shows a value next to its label, and lookups from the selected item into two side
 * tables, Key and Values, that the caller fills. GetText turns the typed text into a number when
 * the entry type is Numeric, and reads empty or unparsable input as 0. The mouse wheel is
 * swallowed so that scrolling over the box never changes its selection; focus moves to the parent
 * instead. Wizard and Print hold per-control objects created in the constructor.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Collections.Generic;
using System.Runtime.CompilerServices;

namespace Bratemex.MyControls
{
    public class ComboBox : System.Windows.Forms.ComboBox
    {
        /// <summary>
        /// Item type for Items. The list draws each item through ToString, so an added pair shows
        /// as its value and its text joined by " - ".
        /// </summary>
        public class comboTextValuePairs
        {
            private object _Value;
            private string _TextToDisplay;

            public comboTextValuePairs(string TextToDisplay1, object Value1)
            {
                _Value = Value1;
                _TextToDisplay = TextToDisplay1;
            }

            public object Value
            {
                get
                {
                    return _Value;
                }
            }

            public string TextToDisplay
            {
                get
                {
                    return _TextToDisplay;
                }
            }

            public override string ToString()
            {
                // ConcatenateObject converts both sides to strings, so Value 5 with text "Apple"
                // gives "5 - Apple".
                return Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(Value, " - "), _TextToDisplay));
            }
        }
        public enum enEntryType : int
        {
            Text,
            Numeric
        }

        private bool _ConvertNaNToZero;
        private ComboBox.enEntryType _EntryType;
        /// <summary>
        /// Maps a key to an item's text. SelectedKey searches this map by value, so the stored
        /// values must match the items as the list holds them.
        /// </summary>
        private System.Collections.Generic.Dictionary<string, string> _Key;
        /// <summary>
        /// SelectedValues looks this collection up with the selected item itself as the index, so
        /// it must be filled under those items.
        /// </summary>
        private Microsoft.VisualBasic.Collection _Values;
        private WizardInfo _Wizard;
        private PrintInfo _Print;
        private bool _ConvertEmptyValue;
        private string _KeyPressMessageIfNotEnabled;

        public ComboBox()
        {
            this.MouseWheel += new System.Windows.Forms.MouseEventHandler(this.EatMouseWheel);
            _ConvertNaNToZero = true;
            _EntryType = ComboBox.enEntryType.Numeric;
            _Key = new System.Collections.Generic.Dictionary<string, string>();
            _Values = new Microsoft.VisualBasic.Collection();
            _Wizard = new WizardInfo();
            _Print = new PrintInfo();
            _ConvertEmptyValue = true;
            _KeyPressMessageIfNotEnabled = "Hodnotu nelze měnit, je stanovena výpočtem!";
        }

        public bool ConvertNaNToZero
        {
            get
            {
                return _ConvertNaNToZero;
            }
            set
            {
                _ConvertNaNToZero = value;
            }
        }

        public ComboBox.enEntryType EntryType
        {
            get
            {
                return _EntryType;
            }
            set
            {
                _EntryType = value;
            }
        }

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

        public string SelectedKey
        {
            get
            {
                // Scans Key in order for the first entry whose value equals the selected item,
                // using VB value comparison with binary string compare. Returns null when no entry
                // matches.
                foreach (KeyValuePair<string, string> item in this.Key)
                {
                    if (Operators.ConditionalCompareObjectEqual(item.Value, this.SelectedItem, false))
                        return item.Key;
                }

                return null;
            }
        }

        public object SelectedValues
        {
            get
            {
                // The SelectedIndex guard gives null for an empty selection instead of a lookup.
                // The Collection indexer throws if the item is not present in Values.
                if (this.SelectedIndex > -1)
                    return this._Values[RuntimeHelpers.GetObjectValue(this.SelectedItem)];
                else
                    return null;
            }
        }

        public WizardInfo Wizard
        {
            get
            {
                return _Wizard;
            }
            set
            {
                _Wizard = value;
            }
        }

        public PrintInfo Print
        {
            get
            {
                return _Print;
            }
            set
            {
                _Print = value;
            }
        }

        public bool ConvertEmptyValue
        {
            get
            {
                return _ConvertEmptyValue;
            }
            set
            {
                _ConvertEmptyValue = value;
            }
        }

        /// <summary>
        /// Text mode returns the raw Text string. In Numeric mode with ConvertNaNToZero on, empty
        /// text gives the integer 0 and text that parses gives a double after trailing spaces are
        /// trimmed, so "12 " gives 12.0. Text that is NaN or fails to parse in the current culture
        /// gives 0. Numeric mode with ConvertNaNToZero off returns null.
        /// </summary>
        public object GetText()
        {
            object functionReturnValue = default(object);

            if (this.EntryType == ComboBox.enEntryType.Numeric)
            {
                if (_ConvertNaNToZero)
                {
                    if (Operators.CompareString(this.Text, "", false) == 0)
                        return 0;

                    try
                    {
                        if (double.IsNaN(Conversions.ToDouble(this.Text.TrimEnd(' '))))
                            functionReturnValue = 0;
                        else
                            functionReturnValue = Conversions.ToDouble(this.Text.TrimEnd(' '));
                    }
                    catch (Exception e)
                    {
                        // Records and then clears the error in the VB Err state, so the failure
                        // leaves no trace and only the 0 remains.
                        ProjectData.SetProjectError(e);
                        functionReturnValue = 0;
                        ProjectData.ClearProjectError();
                    }
                }
            }
            else
            {
                return this.Text;
            }

            return functionReturnValue;
        }

        public string KeyPressMessageIfNotEnabled
        {
            get
            {
                return _KeyPressMessageIfNotEnabled;
            }
            set
            {
                _KeyPressMessageIfNotEnabled = value;
            }
        }

        /// <summary>
        /// WinForms raises wheel events on controls with HandledMouseEventArgs. Marking the event
        /// handled stops the wheel from stepping through the items, and focusing the parent moves
        /// focus away from the box.
        /// </summary>
        private void EatMouseWheel(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            var inputEvent = (System.Windows.Forms.HandledMouseEventArgs) e;
            inputEvent.Handled = true;
            this.Parent.Focus();
        }
    }
}
