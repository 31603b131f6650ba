using System.Windows.Forms;

namespace Bravara
{
    /// <summary>Picker of levy receipts, opened with F1 from Frm_AR_Daryaft.</summary>
    public partial class Frm_AR_Daryaft_F1 : Form
    {
        public Frm_AR_Daryaft_F1()
        {
            RightToLeft = RightToLeft.Yes;
        }
    }
}
