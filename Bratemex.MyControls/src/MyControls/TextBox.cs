/*
 * Extends the WinForms text box with an entry type that drives key filtering, text clean-up and
 * numeric reading, plus its own Enabled flag that only recolors the box. The constructor hooks up
 * three handlers that run in event order: keyEnter filters each key press, txtChanged rewrites the
 * text through MyMath.CarkaToDot after every change, and txtLeave tidies the text when focus
 * leaves. Only the Price type and its alias enOnlyIntegers get this treatment; other types pass
 * keys and text through unchanged. GetText then returns either the raw string or a number.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using Bratemex.My;
using Bratemex;
namespace Bratemex.MyControls
{
    public class TextBox : System.Windows.Forms.TextBox
    {
        public enum enEmptyValue : int
        {
            dbnull
        }

        private string _KeyPressMessageIfNotEnabled;
        private WizardInfo _Wizard;
        private PrintInfo _Print;
        private bool _ConvertNaNToZero;
        private TextBox.enEntryType _EntryType;
        private bool _Enabled;

        /// <summary>
        /// Each alias shares its target's value. enOnlyIntegers is therefore handled exactly like
        /// Price in every switch and comparison here, and enString exactly like Text.
        /// </summary>
        public enum enEntryType : int
        {
            Text,
            Numeric,
            Price,
            DateShort,
            // The names the program's form designer uses.
            enOnlyIntegers = Price,
            enString = Text
        }

        /// <summary>
        /// When focus leaves a Price box, empty text becomes "0" if ConvertNaNToZero is on;
        /// otherwise trailing spaces are trimmed. Text is read and written late-bound through
        /// sender, which is this box because the handler is wired to its own Leave event. Each
        /// write raises TextChanged and so runs txtChanged.
        /// </summary>
        private void txtLeave(object sender, EventArgs e)
        {
            switch (_EntryType)
            {
                case TextBox.enEntryType.Price:
                        if (Operators.ConditionalCompareObjectEqual(NewLateBinding.LateGet(sender, null, "Text", new object[] { }, null, null, null), "", false))
                    {
                        if (_ConvertNaNToZero)
                            NewLateBinding.LateSet(sender, null, "text", new object[] { "0" }, null, null);
                    }
                    else
                    {
                        NewLateBinding.LateSet(sender, null, "text", new object[] { NewLateBinding.LateGet(NewLateBinding.LateGet(sender, null, "Text", new object[] { }, null, null, null), null, "TrimEnd", new object[] { ' ' }, null, null, null) }, null, null);
                    }
                    break;
            }
        }

        /// <summary>
        /// Runs after every change, including changes made by this handler and by txtLeave, so each
        /// write here re-enters it. CarkaToDot is called with copy-back requested, and the flag
        /// afterwards tells whether the argument came back ByRef. If it did, Text is first set to
        /// that argument and then overwritten with the method's return value.
        /// </summary>
        private void txtChanged(object sender, EventArgs e)
        {
            switch (_EntryType)
            {
                case TextBox.enEntryType.Price:
                    object[] carkaArgs = new object[] { NewLateBinding.LateGet(sender, null, "text", new object[] { }, null, null, null) };
                    bool[] copyBack = new bool[] { true };
                    object converted = NewLateBinding.LateGet(null, typeof(MyMath), "CarkaToDot", carkaArgs, null, null, copyBack);
                    if (copyBack[0])
                        NewLateBinding.LateSetComplex(sender, null, "text", new object[] { carkaArgs[0] }, null, null, true, false);
                    NewLateBinding.LateSet(sender, null, "text", new object[] { converted }, null, null);
                    // Clearing the field mid-edit shows "0" at once while conversion is on, selected so
                    // that the next key typed replaces it.
                    if (Operators.ConditionalCompareObjectEqual(NewLateBinding.LateGet(sender, null, "Text", new object[] { }, null, null, null), "", false))
                    {
                        if (_ConvertNaNToZero)
                        {
                            NewLateBinding.LateSet(sender, null, "text", new object[] { "0"}, null, null);
                            NewLateBinding.LateCall(sender, null, "SelectAll", new object[] { }, null, null, null, true);
                        }
                    }
                    return;
            }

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
        /// Checks this class's Enabled, not the base control's, because the box stays usable when
        /// "disabled". Instead, the key is cancelled and KeyPressMessageIfNotEnabled is passed to
        /// Services.mboxEx.
        /// </summary>
        private void keyEnter(object sender, KeyPressEventArgs e)
        {
            if (!Enabled)
            {
                e.Handled = true;
                Services.mboxEx(KeyPressMessageIfNotEnabled);
                return;
            }

            switch (_EntryType)
            {
                case TextBox.enEntryType.Price:
                    // Price accepts digits, backspace (char 8), '.', ',' and '-'. Any other key is
                    // cancelled.
                    if (!(Microsoft.VisualBasic.CompilerServices.Versioned.IsNumeric(e.KeyChar) | e.KeyChar == Microsoft.VisualBasic.Strings.ChrW(8) | e.KeyChar == '.' | e.KeyChar == ',' | e.KeyChar == '-'))
                        e.Handled = true;
                    // Either separator key is then replaced by the first character of the current
                    // culture's decimal separator, so both keys type the same thing; for example,
                    // '.' becomes ',' where the culture uses a comma.
                    if (Operators.CompareString(e.KeyChar.ToString(), ".", false) == 0 | Operators.CompareString(e.KeyChar.ToString(), ",", false) == 0)
                        e.KeyChar = Conversions.ToChar(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator);
                    break;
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

        public TextBox.enEntryType EntryType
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

        /// <summary>
        /// Hides Control.Enabled rather than overriding it, so only the colors change and the
        /// control stays focusable. Code holding a base Control or TextBox reference reaches the
        /// base property instead of this one.
        /// </summary>
        public bool Enabled
        {
            get
            {
                return _Enabled;
            }
            set
            {
                _Enabled = value;
                if (_Enabled)
                {
                    this.ForeColor = System.Drawing.SystemColors.WindowText;
                    this.BackColor = System.Drawing.SystemColors.Window;
                }
                else
                {
                    this.ForeColor = System.Drawing.SystemColors.GrayText;
                    this.BackColor = System.Drawing.SystemColors.Control;
                }
            }
        }

        /// <summary>
        /// Only Price takes the numeric path. Empty text gives the integer 0, parsable text gives a
        /// double with trailing spaces trimmed, and NaN or unparsable text gives 0. Price with
        /// ConvertNaNToZero off gives null. Every other entry type returns the Text string
        /// unchanged.
        /// </summary>
        public object GetText()
        {
            object functionReturnValue = default(object);

            if (this.EntryType == MyControls.TextBox.enEntryType.Price)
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

        public TextBox() : base()
        {
            this.TextChanged += this.txtChanged;
            this.KeyPress += this.keyEnter;
            this.Leave += this.txtLeave;
            this._KeyPressMessageIfNotEnabled = "Hodnotu nelze měnit, je stanovena výpočtem!";
            this._Wizard = new WizardInfo();
            this._Print = new PrintInfo();
            this._ConvertNaNToZero = true;
            // New boxes default to Price, so they filter keys and read as numbers until EntryType
            // is changed.
            this._EntryType = TextBox.enEntryType.Price;
            // Set through the field, so the Enabled setter's recoloring does not run; the base
            // default colors already match the enabled look.
            this._Enabled = true;
            this.InitializeComponent();
        }
        private void InitializeComponent()
        {
            this.SuspendLayout();
            this.ResumeLayout(false);
        }
    }
}
