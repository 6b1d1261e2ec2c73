/*
 * Adds a WizardInfo holder to the standard group box, created in the constructor so Wizard starts
 * non-null.
 */
using System.Windows.Forms;

namespace Bratemex.MyControls
{
    public class GroupBox : System.Windows.Forms.GroupBox
    {
        private WizardInfo _Wizard;

        public GroupBox()
        {
            _Wizard = new WizardInfo();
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
    }
}
