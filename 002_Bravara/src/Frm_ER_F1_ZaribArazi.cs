using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// Picker of land coefficients, opened from the valuation forms: formtype says which caller opened
    /// it (1 or 2); DgShow() refreshes its list after the caller saves.
    /// </summary>
    public partial class Frm_ER_F1_ZaribArazi : Form
    {
        public int formtype;

        public Frm_ER_F1_ZaribArazi()
        {
            Text = "ضریب اراضی";
            RightToLeft = RightToLeft.Yes;
        }

        public void DgShow()
        {
        }
    }
}
