namespace Bratemex.MyControls
{
    /// <summary>
    /// Print settings a control carries: its units (Jednotky) and its text.
    /// </summary>
    public class PrintInfo
    {
        public string Jednotky { get; set; }
        public string Text { get; set; }
    }
}
