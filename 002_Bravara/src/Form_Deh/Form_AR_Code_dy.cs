using System.Windows.Forms;

namespace Bravara.Form_Deh
{
    /// <summary>
    /// Chooses the villages that the rate rows of the calling form are copied to ("کپی" in the valuation
    /// forms); Noefrm names the calling form's table group.
    /// </summary>
    public partial class Form_AR_Code_dy : Form
    {
        public string Noefrm = "";

        public Form_AR_Code_dy()
        {
            Text = "انتخاب دهیاری";
            RightToLeft = RightToLeft.Yes;
        }
    }
}
