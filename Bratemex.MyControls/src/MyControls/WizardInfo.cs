namespace Bratemex.MyControls
{
    /// <summary>
    /// Wizard settings a control carries: the picture, the text and the title of its page.
    /// </summary>
    public class WizardInfo
    {
        public System.Drawing.Image Image { get; set; }
        public string Text { get; set; }
        public string Title { get; set; }
    }
}
