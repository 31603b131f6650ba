using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// One building permit (H_Table_Parvane…): TId holds the permit's Id (empty for a new one) and
    /// IdAVarez the levy it was issued from; the land picker fills the owner boxes of the first,
    /// second and third owner and the TTTT168–170 boxes.
    /// </summary>
    public partial class Frm_parvane1 : Form
    {
        public string IdAVarez = "0";
        internal fensaro.TextboxX_fensaroAll TId = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll NameMalek = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll FamilMalek = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShMeli = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShShenasnameM = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll Farzand = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll NameMalek2 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll FamilMalek2 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShMeli2 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShShenasnameM2 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll Farzand2 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll FName3 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll LName3 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShMeli3 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShShenasnameM3 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll Farzand3 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TTTT168 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TTTT169 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TTTT170 = new fensaro.TextboxX_fensaroAll();

        public Frm_parvane1()
        {
            Text = "پروانه ساختمانی";
            RightToLeft = RightToLeft.Yes;
            FlowLayoutPanel panel = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true };
            panel.Controls.AddRange(new Control[] { TId, NameMalek, FamilMalek, ShMeli, ShShenasnameM, Farzand,
                NameMalek2, FamilMalek2, ShMeli2, ShShenasnameM2, Farzand2, FName3, LName3, ShMeli3, ShShenasnameM3, Farzand3,
                TTTT168, TTTT169, TTTT170 });
            Controls.Add(panel);
        }
    }
}
