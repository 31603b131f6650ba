using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// Building permits list (پروانه ساختمانی), opened from the main window as a tab: Reset() lists the
    /// village's permits (H_Table_Parvane); a double click opens the permit in Frm_parvane1.
    /// </summary>
    public partial class Frm_parvaneA : Form
    {
        internal Janus.Windows.GridEX.GridEX Dg = new Janus.Windows.GridEX.GridEX();

        public Frm_parvaneA()
        {
            Text = "پروانه ساختمانی";
            RightToLeft = RightToLeft.Yes;
            Dg.Dock = DockStyle.Fill;
            Dg.DoubleClick += (s, e) => OpenCurrent();
            Controls.Add(Dg);
        }

        public void Reset()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            System.Data.SqlClient.SqlDataAdapter da = new System.Data.SqlClient.SqlDataAdapter(
                "select * from H_Table_Parvane where code_dy=@code_dy order by Id",
                ClsFunction.ParvaneInInternet ? ClsFunction.ConEnternet : ClsFunction.con);
            da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.ToString().Trim());
            da.Fill(dt);
            Dg.DataSource = dt;
        }

        private void OpenCurrent()
        {
            if (Dg.CurrentRow == null) return;
            Classfrm.SFrm_parvane1.TId.Text = Dg.CurrentRow.Cells[0].Value + "";
            Classfrm.SFrm_parvane1.ShowDialog();
            Reset();
        }
    }
}
