using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// Permit steps per person (گزارش مراحل پروانه اشخاص), opened from the main window as a tab: each
    /// person's issuing forms (H_Table_ParvaneForm, Noe 0, as the permit paperwork stores them) in the
    /// order they were dated, with the number and date of the permit issued to that person, if any
    /// (H_Table_Parvane, by the owner's national code).
    /// </summary>
    public partial class Frm_parvane : Form
    {
        internal Janus.Windows.GridEX.GridEX Dg = new Janus.Windows.GridEX.GridEX();

        public Frm_parvane()
        {
            Text = "گزارش مراحل پروانه اشخاص";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            Dg.Dock = DockStyle.Fill;
            Controls.Add(Dg);
            // A tab's window stays for its next opening: closing the tab hides it.
            FormClosing += (s, e) => { e.Cancel = true; Hide(); };
        }

        public void Reset()
        {
            DataTable forms = Rows("select CodeMeli,NameShakhs,FamiliShakhs,NameForm,Date from H_Table_ParvaneForm where code_dy=@code_dy and Noe=0 order by CodeMeli,Date,Id", ClsFunction.con);
            DataTable permits = Rows("select ShMeli,ShParvane,DateS from H_Table_Parvane where code_dy=@code_dy order by Id",
                ClsFunction.ParvaneInInternet ? ClsFunction.ConEnternet : ClsFunction.con);
            forms.Columns.Add("ShParvane");
            forms.Columns.Add("DateS");
            foreach (DataRow f in forms.Rows)
                foreach (DataRow p in permits.Rows)
                    if (p["ShMeli"].ToString().Trim() == f["CodeMeli"].ToString().Trim())
                    {
                        f["ShParvane"] = p["ShParvane"];
                        f["DateS"] = p["DateS"];
                        break;
                    }
            Dg.DataSource = forms;
        }

        private static DataTable Rows(string sql, SqlConnection con)
        {
            DataTable dt = new DataTable();
            SqlDataAdapter da = new SqlDataAdapter(sql, con);
            da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy + "");
            da.Fill(dt);
            return dt;
        }
    }
}
