// Stand-in for the Windows CE soft keyboard (Microsoft.WindowsCE.Forms.InputPanel), a device part that
// can't be had here. It holds only what Editor calls: it keeps Enabled and shows no keyboard.
namespace Microsoft.WindowsCE.Forms
{
    public class InputPanel
    {
        public bool Enabled { get; set; }
    }
}
