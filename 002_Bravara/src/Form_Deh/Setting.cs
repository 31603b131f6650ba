/*
 * Keeps one row of print settings in Table_Setting and mirrors it in the form's check boxes and
 * text boxes. Setting_Load calls Dgshow, which creates a row with Id 1 when the table is empty and
 * then copies the columns into the controls by position. Save_Click updates the row whose Id
 * matches TId, or inserts a new row when none matches. New_Click only re-checks boxes through
 * Reset and writes nothing. When the first two characters of ClsFunction.code_dy are "04", loading
 * and both save paths overwrite several columns of row 1 with fixed values after the user's data
 * is written.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using System.Data;

namespace Bravara.Form_Deh
{
    public partial class Setting : Form
    {
        public Setting()
        {
            InitializeComponent();
        }

        private void Setting_Load(object sender, EventArgs e)
        {
            Dgshow();
        }
        void Dgshow()
        {
            DataTable dtcopy = new DataTable();
            // This first query only tests whether any row exists; the columns are read again below
            // with an explicit list.
            dtcopy = ClsFunction.FunQry(false, " SELECT * From Table_Setting  ");
            if ( dtcopy.Rows.Count < 1 )
            {
                // Only Id is given here, so the row exists for the read that follows.
                ClsFunction.FunQry(false, "insert into Table_Setting(Id) values ('1')");
                // Substring(0, 2) needs code_dy to hold at least two characters. With the "04"
                // prefix, row 1 gets TakF1, TakF4, PayF1, PayF4, KhF1 and ZaribFlag set to '0' and
                // Serial_Parvane set to '1001'.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                    ClsFunction.FunQry(false, "update Table_Setting set TakF1=N'0',TakF4='0',PayF1='0',PayF4=N'0',KhF1='0',ZaribFlag='0',Serial_Parvane='1001' where Id = '1' ");

                 // The explicit column list fixes the order that the index-based reads below rely
                 // on: index 0 is Id and index 15 is Serial_Parvane.
                 dtcopy = ClsFunction.FunQry(false, " SELECT Id,TakF1,TakF2,TakF3,TakF4,PayF1,PayF2,PayF3,PayF4,KhF1,KhF2,N_A4,N_A5,ChapD,ZaribFlag,Serial_Parvane From Table_Setting  ");
            }
            else { 
             // The same fixed values as in the empty-table branch, applied on every load when the
             // prefix is "04".
             if (ClsFunction.code_dy.Substring(0, 2) == "04")
                    ClsFunction.FunQry(false, "update Table_Setting set TakF1=N'0',TakF4='0',PayF1='0',PayF4=N'0',KhF1='0',ZaribFlag='0',Serial_Parvane='1001' where Id = '1' ");
 
             dtcopy = ClsFunction.FunQry(false, " SELECT Id,TakF1,TakF2,TakF3,TakF4,PayF1,PayF2,PayF3,PayF4,KhF1,KhF2,N_A4,N_A5,ChapD,ZaribFlag,Serial_Parvane From Table_Setting  ");
             }
             try
             {
                 // Only the first row is read. Any exception, for example from a value
                 // Convert.ToBoolean cannot read, stops the copying at that point. The empty catch
                 // swallows it, so the controls not yet reached keep their previous state.
                 TId.Text = dtcopy.Rows[0][0].ToString();
                 TakF1.Checked = Convert.ToBoolean(dtcopy.Rows[0][1]);
                 TakF2.Checked = Convert.ToBoolean(dtcopy.Rows[0][2]);
                 TakF3.Checked = Convert.ToBoolean(dtcopy.Rows[0][3]);
                 TakF4.Checked = Convert.ToBoolean(dtcopy.Rows[0][4]);
                 PayF1.Checked = Convert.ToBoolean(dtcopy.Rows[0][5]);
                 PayF2.Checked = Convert.ToBoolean(dtcopy.Rows[0][6]);
                 PayF3.Checked = Convert.ToBoolean(dtcopy.Rows[0][7]);
                 PayF4.Checked = Convert.ToBoolean(dtcopy.Rows[0][8]);
                 KhF1.Checked = Convert.ToBoolean(dtcopy.Rows[0][9]);
                 KhF2.Checked = Convert.ToBoolean(dtcopy.Rows[0][10]);
                 N_A4.Checked = Convert.ToBoolean(dtcopy.Rows[0][11]);
                 N_A5.Checked = Convert.ToBoolean(dtcopy.Rows[0][12]);
                 ChapD.Checked = Convert.ToBoolean(dtcopy.Rows[0][13]);
                 ZaribFlag.Checked = Convert.ToBoolean(dtcopy.Rows[0][14]);
                 Serial_Parvane.Text = dtcopy.Rows[0][15].ToString();
             }
        catch
             {}
        }

        /// <summary>
        /// Checks every box except KolDeh and ZaribFlag. It leaves TId and Serial_Parvane untouched
        /// and does not touch the database.
        /// </summary>
        public void Reset()
        {
            TakF1.Checked = true;
            TakF2.Checked = true;
            TakF3.Checked = true;
            TakF4.Checked = true;
            PayF1.Checked = true;
            PayF2.Checked = true;
            PayF3.Checked = true;
            PayF4.Checked = true;
            KhF1.Checked = true;
            KhF2.Checked = true;
            N_A4.Checked = true;
            N_A5.Checked = true;
            ChapD.Checked = true;
        }
        
        private void Save_Click(object sender, EventArgs e)
        {

            DataTable dtcopy = new DataTable();
            // Nothing is written unless the user answers Yes.
            DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(FarsiMessageBox.Form_Direction.Right, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (dr == DialogResult.Yes)
            {
                DataTable dtSelect = new DataTable();
                // TId holds the Id that Dgshow read from the first row, so this normally finds
                // that row.
                dtSelect = ClsFunction.FunQry(false, "select Id from Table_Setting where Id ='" + TId.Text.Trim().Replace("'", "''") + "' ");
                if (dtSelect.Rows.Count > 0)
                {

                    // Each bool is concatenated, so the stored text is "True" or "False" from
                    // bool.ToString, which Convert.ToBoolean in Dgshow reads back. Single quotes
                    // in Serial_Parvane are doubled to keep the literal intact.
                    ClsFunction.FunQry(false, "update Table_Setting set TakF1=N'" + TakF1.Checked +
                    "',TakF2='" + TakF2.Checked +
                    "',TakF3='" + TakF3.Checked +
                    "',TakF4='" + TakF4.Checked +
                    "',PayF1='" + PayF1.Checked +
                    "',PayF2='" + PayF2.Checked +
                    "',PayF3=N'" + PayF3.Checked +
                    "',PayF4=N'" + PayF4.Checked +
                    "',KhF1='" + KhF1.Checked +
                    "',KhF2='" + KhF2.Checked +
                    "',N_A4='" + N_A4.Checked +
                    "',N_A5='" + N_A5.Checked +
                    "',ChapD='" + ChapD.Checked +
                    "',ZaribFlag='" + ZaribFlag.Checked +
                    "',Serial_Parvane='" + Serial_Parvane.Text.Replace("'", "''") +
                    "' where Id = '" + TId.Text.Trim().Replace("'", "''") + "' ");
                    // After the user's update, the "04" rule rewrites row 1 again, so those
                    // columns end up with the fixed values.
                    if (ClsFunction.code_dy.Substring(0, 2) == "04")
                        ClsFunction.FunQry(false, "update Table_Setting set TakF1=N'0',TakF4='0',PayF1='0',PayF4=N'0',KhF1='0',ZaribFlag='0',Serial_Parvane='1001' where Id = '1' ");
                }
                else {
                     // The new Id comes from ClsFunction.MaxId. This statement is the only one
                     // that writes KolDeh.
                     ClsFunction.FunQry(false, "insert into Table_Setting(Id,TakF1,TakF2,TakF3,TakF4,PayF1,PayF2,PayF3,PayF4,KhF1,KhF2,N_A4,N_A5,ChapD,KolDeh,ZaribFlag,Serial_Parvane) values ('" + ClsFunction.MaxId("Table_Setting", TId.Text.Trim(), "") + "','"
                        + TakF1.Checked + "','"
                        + TakF2.Checked + "','"
                        + TakF3.Checked + "','"
                        + TakF4.Checked + "',N'"
                        + PayF1.Checked + "',N'"
                        + PayF2.Checked + "',N'"
                        + PayF3.Checked + "',N'"
                        + PayF4.Checked + "',N'"
                        + KhF1.Checked + "',N'"
                        + KhF2.Checked + "',N'"
                        + N_A4.Checked + "',N'"
                        + N_A5.Checked + "','"
                        + ChapD.Checked + "',N'"
                        + KolDeh.Checked + "','"
                        + ZaribFlag.Checked + "','"
                        + Serial_Parvane.Text.Replace("'", "''") + "')");

                     // The same fixed overwrite of row 1, applied after the insert.
                     if (ClsFunction.code_dy.Substring(0, 2) == "04")
                         ClsFunction.FunQry(false, "update Table_Setting set TakF1=N'0',TakF4='0',PayF1='0',PayF4=N'0',KhF1='0',ZaribFlag='0',Serial_Parvane='1001' where Id = '1' ");
                }
            }
        }

        private void New_Click(object sender, EventArgs e)
        {
            // Only the check boxes change; the user must still press Save to store them.
            Reset();
        }
    }
}
