using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// The bank account a levy receipt was paid into, picked with F1 (or Enter on the amount) from
    /// Frm_AR_Daryaft: the village's bank accounts (shobe_show, as calriro's bank form keeps them);
    /// Select (F12, Enter or a double click) gives the receipt form the bank (IDBank), the account
    /// (IDShobe) and its name in the bank box, as the receipt form reads them back.
    /// </summary>
    public partial class Frm_AR_Daryaft_F1 : Form
    {
        internal Janus.Windows.GridEX.GridEX DgF1 = new Janus.Windows.GridEX.GridEX();
        internal ToolStripButton ToolStripButton1 = new ToolStripButton("انتخاب - F12");

        public Frm_AR_Daryaft_F1()
        {
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            KeyPreview = true;
            Width = 500;
            Height = 400;
            DgF1.Dock = DockStyle.Fill;
            foreach (string column in new[] { "code", "code_b", "name_k" })
                DgF1.RootTable.Columns.Add(column).DataMember = column;
            ToolStrip strip = new ToolStrip();
            strip.Items.Add(ToolStripButton1);
            Controls.Add(DgF1);
            Controls.Add(strip);
            VisibleChanged += (s, e) => { if (Visible) DgShow(); };
            ToolStripButton1.Click += (s, e) => Select();
            DgF1.DoubleClick += (s, e) => Select();
            KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.F12 || e.KeyCode == Keys.Enter) Select();
                if (e.KeyCode == Keys.Escape) Close();
            };
        }

        public void DgShow()
        {
            DataTable dt = new DataTable();
            SqlDataAdapter da = new SqlDataAdapter("select code,code_b,name_k from shobe_show where (ltrim(rtrim(code_a))+'/'+ltrim(rtrim(code_sha))+'/'+ltrim(rtrim(code_ba))+'/'+ltrim(rtrim(code_da))+'/'+ltrim(rtrim(code_dy)))=@code_dy order by code", ClsFunction.con);
            da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy + "");
            da.Fill(dt);
            DgF1.DataSource = dt;
        }

        public new void Select()
        {
            if (DgF1.CurrentRow == null || DgF1.CurrentRow.Cells[0].Value == null) return;
            Classfrm.SFrm_AR_Daryaft.IDShobe = DgF1.CurrentRow.Cells[0].Value.ToString();
            Classfrm.SFrm_AR_Daryaft.IDBank = DgF1.CurrentRow.Cells[1].Value.ToString();
            Classfrm.SFrm_AR_Daryaft.Bank.Text = DgF1.CurrentRow.Cells[2].Value.ToString();
            Close();
        }
    }
}
