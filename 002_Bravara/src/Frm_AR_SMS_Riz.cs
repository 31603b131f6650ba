using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// Report of the SMS sent to the village's residents (Table_ER_Khanevar_AfradSms in the vendor's
    /// database, where the SMS window records them), opened from the main window as a tab: each text
    /// with its resident, date and parts charged, and the parts in all.
    /// </summary>
    public partial class Frm_AR_SMS_Riz : Form
    {
        internal Janus.Windows.GridEX.GridEX Dg = new Janus.Windows.GridEX.GridEX();
        internal Label LSum = new Label { Dock = DockStyle.Bottom };

        public Frm_AR_SMS_Riz()
        {
            Text = "گزارش پیامک های ارسالی";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            Dg.Dock = DockStyle.Fill;
            Controls.Add(Dg);
            Controls.Add(LSum);
            // A tab's window stays for its next opening: closing the tab hides it.
            FormClosing += (s, e) => { e.Cancel = true; Hide(); };
        }

        public void Reset()
        {
            DataTable dt = new DataTable();
            SqlDataAdapter da = new SqlDataAdapter("select CodeKhanevar,IdA,CodeMelli,Sms,DateS,TedadSms from Table_ER_Khanevar_AfradSms where code_dy=@code_dy order by DateS", Fensaro.modPublic.cone);
            da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy + "");
            try { da.Fill(dt); }
            catch { }
            Dg.DataSource = dt;
            long parts = 0;
            foreach (DataRow r in dt.Rows) parts += (long)ClsFunction.Val(r["TedadSms"]);
            LSum.Text = "تعداد پیامک : " + parts;
        }
    }
}
