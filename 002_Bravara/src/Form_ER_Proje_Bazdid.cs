using System.Windows.Forms;

namespace Bravara
{
    /// <summary>Inspections of a civil project (H_Table_Proje_Bazdid), opened from Form_ER_Proje with the project's IdP.</summary>
    public partial class Form_ER_Proje_Bazdid : Form
    {
        public string IdP = "";

        public Form_ER_Proje_Bazdid()
        {
            Text = "بازدید پروژه";
            RightToLeft = RightToLeft.Yes;
        }
    }
}
