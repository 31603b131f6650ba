/*
 * Shows a report with one row per registered village administration (rows of show_dehyari with
 * sabt = 1), with counts and sums from the permit tables for a date range. Reset fills the date
 * boxes from the current fiscal year and empties the grid. The show button runs Dgshow, which
 * checks the dates and then binds the query result to Dg. Typing in either date box empties the
 * grid again. Closing the form only hides it, so the same instance is reused.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;

using System.Data.SqlClient;
using System.Runtime.Serialization.Formatters.Binary;
using System.Runtime.Serialization;
using Janus.Windows.GridEX;
using Janus.Windows.UI.Tab;
namespace Bravara
{
    public partial class Frm_parvaneG1 : Form
    {
        public Frm_parvaneG1()
        {
            InitializeComponent();
        }


        /// <summary>
        /// Reads the start and end of the fiscal year whose code equals ClsFunction.IdSalmali into
        /// t1 and t2. If no row matches, the date boxes keep their previous text. The grid is
        /// always emptied.
        /// </summary>
        public void Reset()
        {
            TDeh.Text = ClsFunction.Name_dy;
            DataTable dt1 = new DataTable();
            // The five code parts are trimmed and joined with '/' to rebuild the composite key.
            // For example, parts "1","2","3","4","5" give "1/2/3/4/5", which must equal
            // ClsFunction.code_dy exactly.
            dt1 = ClsFunction.FunQry(false, "select shoro,payan from sal_mali as a where code='" + ClsFunction.IdSalmali + "' and  (ltrim(rtrim(a.code_a)) + '/'+ltrim(rtrim(a.code_sh)) + '/'+ltrim(rtrim(a.code_b)) + '/'+ltrim(rtrim(a.code_da)) + '/'+ltrim(rtrim(a.code_dy)))  = '"+ClsFunction.code_dy+"' ");
            if (dt1.Rows.Count > 0)
            {
                t1.Text = dt1.Rows[0][0].ToString();
                t2.Text = dt1.Rows[0][1].ToString();
            }
          
            Dg.DataSource = null;
        }


        /// <summary>
        /// Checks t1, then t2, then their order. The first failure shows a message, focuses that
        /// box and runs no query.
        /// </summary>
        private void Dgshow()
        {
            if (!ClsFunction.IsDate(t1.Text))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف",
                       MessageBoxButtons.OK,
                       MessageBoxIcon.Error, MessageBoxDefaultButton.Button1,
                       MessageBoxOptions.RightAlign);
                t1.Focus();
            }
            else
                if (!ClsFunction.IsDate(t2.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف",
                           MessageBoxButtons.OK,
                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1,
                           MessageBoxOptions.RightAlign);
                    t2.Focus();
                }
                else
                    if (String.Compare(t1.Text, t2.Text) > 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ(از) بزرگتر از تاریخ (تا) می باشد", "خطا", "تائید", "خیر", "انصراف",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error, MessageBoxDefaultButton.Button1,
                               MessageBoxOptions.RightAlign);
                        t1.Focus();
                    }
                    else
                    {
                        DataTable RepDataSet = new DataTable();
                        // a1 counts request forms of one NameForm whose Date is in range. a2
                        // counts permits whose DateS is in range. a3 and a4 sum TT20 and TTT110 as
                        // decimals over detail rows of in-range permits, skipping empty values and
                        // giving 0 when there are none. a5 adds three counts over
                        // H_Table_Parvane6, so one detail row can count up to three times. a6
                        // counts H_Table_Parvane7 rows with TTTTTTT1 filled. Rows are ordered by
                        // the five code parts.
                        RepDataSet = ClsFunction.FunQry(false, "SELECT        name_a, name_sh, name_b, name_da, name_dy ,(select count(code_dy) from H_Table_ParvaneForm  where Date>='" + t1.Text + "' and   Date<='" + t2.Text + "' and   NameForm = N'تقاضای صدور پروانه روستایی' and code_dy=(ltrim(rtrim(a.code_a)) + '/'+ltrim(rtrim(a.code_sh)) + '/'+ltrim(rtrim(a.code_b)) + '/'+ltrim(rtrim(a.code_da)) + '/'+ltrim(rtrim(a.code_dy)))  ) as a1,(select count(code_dy) from H_Table_Parvane  where  DateS>='" + t1.Text + "' and   DateS<='" + t2.Text + "' and   code_dy=(ltrim(rtrim(a.code_a)) + '/'+ltrim(rtrim(a.code_sh)) + '/'+ltrim(rtrim(a.code_b)) + '/'+ltrim(rtrim(a.code_da)) + '/'+ltrim(rtrim(a.code_dy)))  ) as a2,(select isnull( sum( cast( TT20 as decimal) ),0) from H_Table_Parvane2  where  Id in(select Id from H_Table_Parvane  where  DateS>='" + t1.Text + "' and   DateS<='" + t2.Text + "' and   code_dy=H_Table_Parvane2.code_dy) and  TT20<>''  and   code_dy=(ltrim(rtrim(a.code_a)) + '/'+ltrim(rtrim(a.code_sh)) + '/'+ltrim(rtrim(a.code_b)) + '/'+ltrim(rtrim(a.code_da)) + '/'+ltrim(rtrim(a.code_dy)))  ) as a3,(select isnull(sum( cast( TTT110 as decimal)),0) from H_Table_Parvane3  where   Id in(select Id from H_Table_Parvane  where  DateS>='" + t1.Text + "' and   DateS<='" + t2.Text + "' and   code_dy=H_Table_Parvane3.code_dy) and   TTT110<>'' and   code_dy=(ltrim(rtrim(a.code_a)) + '/'+ltrim(rtrim(a.code_sh)) + '/'+ltrim(rtrim(a.code_b)) + '/'+ltrim(rtrim(a.code_da)) + '/'+ltrim(rtrim(a.code_dy)))  ) as a4 ,(select count(code_dy) from H_Table_Parvane6  where  Id in(select Id from H_Table_Parvane  where  DateS>='" + t1.Text + "' and   DateS<='" + t2.Text + "' and   code_dy=H_Table_Parvane6.code_dy) and   TTTTTT1<>''   and code_dy=(ltrim(rtrim(a.code_a)) + '/'+ltrim(rtrim(a.code_sh)) + '/'+ltrim(rtrim(a.code_b)) + '/'+ltrim(rtrim(a.code_da)) + '/'+ltrim(rtrim(a.code_dy)))  )+(select count(code_dy) from H_Table_Parvane6  where  Id in(select Id from H_Table_Parvane  where  DateS>='" + t1.Text + "' and   DateS<='" + t2.Text + "' and   code_dy=H_Table_Parvane6.code_dy) and  TTTTTT16<>''  and code_dy=(ltrim(rtrim(a.code_a)) + '/'+ltrim(rtrim(a.code_sh)) + '/'+ltrim(rtrim(a.code_b)) + '/'+ltrim(rtrim(a.code_da)) + '/'+ltrim(rtrim(a.code_dy)))  )+(select count(code_dy) from H_Table_Parvane6  where  Id in(select Id from H_Table_Parvane  where  DateS>='" + t1.Text + "' and   DateS<='" + t2.Text + "' and   code_dy=H_Table_Parvane6.code_dy) and  TTTTTT31<>''  and  code_dy=(ltrim(rtrim(a.code_a)) + '/'+ltrim(rtrim(a.code_sh)) + '/'+ltrim(rtrim(a.code_b)) + '/'+ltrim(rtrim(a.code_da)) + '/'+ltrim(rtrim(a.code_dy)))  ) as a5,(select count(code_dy) from H_Table_Parvane7  where  Id in(select Id from H_Table_Parvane  where  DateS>='" + t1.Text + "' and   DateS<='" + t2.Text + "' and   code_dy=H_Table_Parvane7.code_dy) and  TTTTTTT1<>'' and   code_dy=(ltrim(rtrim(a.code_a)) + '/'+ltrim(rtrim(a.code_sh)) + '/'+ltrim(rtrim(a.code_b)) + '/'+ltrim(rtrim(a.code_da)) + '/'+ltrim(rtrim(a.code_dy)))  ) as a6  FROM            dbo.show_dehyari as a WHERE        (sabt = 1)    order by  code_a,code_sh,code_b,code_da,code_dy ");

                        // Clearing the source first drops the previous binding before the new
                        // table is bound.
                        Dg.DataSource = null;
                        Dg.DataSource = RepDataSet;

                        Dg.RootTable.AllowEdit = InheritableBoolean.False;
                        // Binds the first five layout columns by name to the name fields. This
                        // relies on the design-time layout having at least five columns in this
                        // order.
                        Dg.RootTable.Columns[0].DataMember = "name_a";
                        Dg.RootTable.Columns[1].DataMember = "name_sh";
                        Dg.RootTable.Columns[2].DataMember = "name_b";
                        Dg.RootTable.Columns[3].DataMember = "name_da";
                        Dg.RootTable.Columns[4].DataMember = "name_dy";

                        Dg.Row = -3;
                    }

        }
        /// <summary>
        /// Clears TId on the shared SFrm_parvane1 instance and shows it modally. Reset runs when
        /// that form closes.
        /// </summary>
        private void NewButton_Click_1(object sender, EventArgs e)
        {
            Classfrm.SFrm_parvane1.FormClosed += SFrm_parvane1_FormClosed;
            Classfrm.SFrm_parvane1.TId.Text = "";
            Classfrm.SFrm_parvane1.ShowDialog();
        }

        /// <summary>
        /// Cancelling the close and hiding the form keeps this instance alive for later use. Reset
        /// first restores the default dates and empties the grid.
        /// </summary>
        private void Frm_parvane_FormClosing(object sender, FormClosingEventArgs e)
        {
            Reset();
            e.Cancel = true;
            Hide();

        }
        private void gridEX1_RowDoubleClick(object sender, RowActionEventArgs e)
        {
        }

        private void SFrm_parvane1_FormClosed(object sender, FormClosedEventArgs e)
        {
            Reset();
        }
        private void gridEX1_FormattingRow(object sender, RowLoadEventArgs e)
        {
        }

        private void ToolStripButton1_Click(object sender, EventArgs e)
        {
        }

        private void toolStripButton2_Click(object sender, EventArgs e)
        {
            Dgshow();
        }


        /// <summary>
        /// F1 sets the calriro options and calls Lode. Reset then reads the ClsFunction values into
        /// the form again.
        /// </summary>
        private void TDeh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                calriro.set_narmafzar.NoeMali = 3;
                calriro.set_data.NoeBarname = "Dehyari";
                calriro.set_data.Lode();
                Reset();
            }
        }

        /// <summary>
        /// The suggested file name is the form title. If building the workbook throws, the method
        /// returns without any message.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            string strFilePath = string.Empty;
            SaveFileDialog saveFileDialog1 = new SaveFileDialog();
            saveFileDialog1.Filter = "Excel files |*.xlsx";
            saveFileDialog1.FilterIndex = 2;
            saveFileDialog1.RestoreDirectory = true;
            saveFileDialog1.FileName = Text;
            if (saveFileDialog1.ShowDialog() == DialogResult.OK)
            {
                strFilePath = saveFileDialog1.FileName;
                try
                {
                    CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), strFilePath);
                }
                catch (System.Exception)
                {
                    return;
                }

                try
                {
                    DataTable dt_1 = new DataTable();
                    // The saved file is opened with its default program only when
                    // Table_TanZimat_deh has a row with ShowExcel = '1'. Any failure here is
                    // ignored.
                    dt_1 = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dt_1.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(strFilePath);
                    }
                }
                catch { }
            }
        }

        /// <summary>
        /// Editing a date empties the grid, so the figures shown always belong to the range in the
        /// boxes. The same rule applies to t2.
        /// </summary>
        private void t1_KeyUp(object sender, KeyEventArgs e)
        {
            Dg.DataSource = null;
        }

        private void t2_KeyUp(object sender, KeyEventArgs e)
        {
            Dg.DataSource = null;
        }
    }
}
