using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// Building permits list (پروانه ساختمانی), opened from the main window as a tab: Reset() lists the
    /// village's permits (H_Table_Parvane, on the online database when permits live there), Id first
    /// as OpenCurrent reads it; a double click opens the permit in Frm_parvane1, New an empty one.
    /// </summary>
    public partial class Frm_parvaneA : Form
    {
        internal Janus.Windows.GridEX.GridEX Dg = new Janus.Windows.GridEX.GridEX();
        internal ToolStripButton NewButton = new ToolStripButton("جدید - F2");

        public Frm_parvaneA()
        {
            Text = "پروانه ساختمانی";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            Dg.Dock = DockStyle.Fill;
            foreach (string column in new[] { "Id", "ShParvane", "DateS", "noeparvane", "nameMalek", "FamilMalek", "ShMeli" })
                Dg.RootTable.Columns.Add(column).DataMember = column;
            Dg.DoubleClick += (s, e) => OpenCurrent();
            ToolStrip strip = new ToolStrip();
            strip.Items.Add(NewButton);
            NewButton.Click += (s, e) => Open("");
            Controls.Add(Dg);
            Controls.Add(strip);
            // A tab's window stays for its next opening: closing the tab hides it.
            FormClosing += (s, e) => { e.Cancel = true; Hide(); };
        }

        public void Reset()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            System.Data.SqlClient.SqlDataAdapter da = new System.Data.SqlClient.SqlDataAdapter(
                "select Id,ShParvane,DateS,noeparvane,nameMalek,FamilMalek,ShMeli from H_Table_Parvane where code_dy=@code_dy order by Id",
                ClsFunction.ParvaneInInternet ? ClsFunction.ConEnternet : ClsFunction.con);
            da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da.Fill(dt);
            Dg.DataSource = dt;
        }

        private void OpenCurrent()
        {
            if (Dg.CurrentRow == null) return;
            Open(Dg.CurrentRow.Cells[0].Value + "");
        }

        private void Open(string id)
        {
            Classfrm.SFrm_parvane1.TId.Text = id;
            Classfrm.SFrm_parvane1.ShowDialog();
            Reset();
        }
    }
}
