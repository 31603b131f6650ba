using System.Windows.Forms;

namespace Bravara
{
    /// <summary>People who helped a civil project (H_Table_Proje_Afrad), opened from Form_ER_Proje with the project's IdP.</summary>
    public partial class Form_ER_Proje_Afrad : Form
    {
        public string IdP = "";
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner();

        public Form_ER_Proje_Afrad()
        {
            RightToLeft = RightToLeft.Yes;
        }
    }
}
