using System.Windows.Forms;

namespace Bravara
{
    /// <summary>Permit report per person (reached from the main window as a tab).</summary>
    public partial class Frm_parvane : Form
    {
        public Frm_parvane()
        {
            Text = "گزارش مراحل پروانه اشخاص";
            RightToLeft = RightToLeft.Yes;
        }

        public void Reset()
        {
        }
    }
}
