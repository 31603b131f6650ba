using System.Windows.Forms;

namespace Bravara
{
    /// <summary>Council meetings list, opened from the main window as a tab.</summary>
    public partial class Form_MS_JalaseA : Form
    {
        public Form_MS_JalaseA()
        {
            Text = "جلسات شورا";
            RightToLeft = RightToLeft.Yes;
        }

        public void Reset()
        {
        }
    }
}
