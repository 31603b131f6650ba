/*
 * Handles edits, deletions, printing and Excel export for the DgRiz and DgList grids of this form.
 * After an edit or a deletion, the affected row of Table_AR_Mohasebe_ZirList is written or
 * removed. The whole list for ListMohasebe is then reloaded from View_Khanevar_RizMohasebat and
 * rebound to DgRiz, and each row's computed ArzeshAfzode is written back. Both paths use the same
 * percentage lookup, driven by TName.Tag and TDateMohasebe.Text, and every statement is keyed by
 * ClsFunction.code_dy and ListMohasebe. The print and SMS handlers pass cell 0 of the current row
 * and header fields to SFormRep, and show a select-a-row message if anything throws.
 */
using static Bravara.Classfrm;
using System;
using System.Data;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using FarsiMessageBox;

namespace Bravara
{
    public partial class Frm_AR_Mohasebea : Form
    {
        //User defined fun 
        /// <summary>
        /// Runs after every cell edit. It reads the edited row, rejects bad totals or dates, stores
        /// the row and then recomputes and stores ArzeshAfzode for the whole run. An empty cell
        /// counts as 0 or as an empty string.
        /// </summary>
        public void UpdateRows()
        {
            // Any exception thrown below, including a null cell value or a value that does not
            // convert to decimal, lands in the catch, which shows the message and cancels the
            // edit.
            try
            {
                // Every read in this method uses the row at CurrentRow.AbsolutePosition minus one.
                // Cells 10, 11, 5, 6 and 7 feed updateBedehi, updateTalab, Avarez, Moavage and
                // Takhfif.
                if (DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[10].Value.ToString() == null
                    || DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[10].Value.ToString() == "")
                    updateBedehi = 0;
                else
                {
                    updateBedehi = Convert.ToDecimal(DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[10].Value.ToString());
                }
                if (DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[11].Value.ToString() == null
                    || DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[11].Value.ToString() == "")
                    updateTalab = 0;
                else
                {
                    updateTalab = Convert.ToDecimal(DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[11].Value.ToString());
                }
                // Avarez is used only by the two checks below; the update statement does not write
                // it back.
                if (DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString() == null
                    || DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString() == "")
                    Avarez = 0;
                else
                {
                    Avarez = Convert.ToDecimal(DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[5].Value.ToString());
                }
                if (DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[6].Value.ToString() == null
                    || DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[6].Value.ToString() == "")
                    Moavage = 0;
                else
                {
                    Moavage = Convert.ToDecimal(DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[6].Value.ToString());
                }
                if (DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString() == null
                    || DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString() == "")
                    Takhfif = 0;
                else
                {
                    Takhfif = Convert.ToDecimal(DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString());
                }
                // The discount may not exceed the sum of the other two amounts. For example,
                // Avarez 500 and Moavage 200 with Takhfif 800 gives 800 > 700, so the edit is
                // cancelled and nothing is stored.
                if (Takhfif > Moavage + Avarez)
                {
                    MsgBox.ShowMessage(0, "مبلغ تخفیف بزرگتر از جمع مبلغ عوارض و معوقه است", "خطا", "تائید", "خیر", "انصراف",
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    DgRiz.CancelCurrentEdit();
                    return;
                }

                // Because of the check above, the period amount is never negative at this point,
                // so the conversion to an unsigned whole number does not fail on sign. A value
                // such as 1,000,000,000,000 has 13 digits and is rejected, while 999,999,999,999
                // passes.
                if (Convert.ToString(Convert.ToUInt64(Moavage + Avarez - Takhfif)).Length > 12)
                {
                    MsgBox.ShowMessage(0, "مبلغ دوره بزرگتر از 12 رقم است", "خطا", "تائید", "خیر", "انصراف",
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    DgRiz.CancelCurrentEdit();
                    return;
                }
                // The date in cell 13 is validated only when it is non-empty; an empty date skips
                // the check and is stored as an empty string.
                if (DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[13].Value.ToString() != ""
                    && DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[13].Value.ToString() != null)
                {
                    if (!ClsFunction.SehatDate(DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[13].Value.ToString()))
                    {
                        MsgBox.ShowMessage(0, "تاریخ وارد شده صحیح نمی باشد", "خطا", "تائید", "خیر", "انصراف",
                            MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                        // On a bad date the cell is cleared, focus moves to column 13 and the grid
                        // commits. The method returns before anything is written to the database.
                        DgRiz.SetValue(13, "");
                        DgRiz.CurrentColumn = DgRiz.RootTable.Columns[13];
                        DgRiz.UpdateData();
                        return;
                    }
                }
                if (DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[13].Value.ToString() == null
                    || DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[13].Value.ToString() == "")
                    updateDateDryaft = "";
                else
                {
                    updateDateDryaft = DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[13].Value.ToString();
                }
                if (DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[15].Value.ToString() == null
                    || DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[15].Value.ToString() == "")
                    updateAddress = "";
                else
                {
                    updateAddress = DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[15].Value.ToString();
                }
                DataTable dt = new DataTable();
                // Stores the edited amounts, address and date for the row whose Id is in cell 0.
                // The values are built directly into the SQL text.
                ClsFunction.FunQry(false, " update Table_AR_Mohasebe_ZirList set Address='" + SqlText(updateAddress) + "'"
                    + " ,Moavaghe='" + Moavage + "'"
                    + " ,BedehiGabli='" + updateBedehi + "'"
                    + ",TalabGabli='" + updateTalab + "'"
                    + ",Takhfif='" + Takhfif + "'"
                    + ",DateDaryaft='" + SqlText(updateDateDryaft) + "'"
                    + " where code_dy='" + ClsFunction.code_dy + "' and  IdMohasebe='"
                    + ListMohasebe + "' and Id='" + SqlText(DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString()) + "'");
                // Arzesh stays 0 unless both lookups below find a row, which makes ArzeshAfzode 0
                // for every row.
                double Arzesh = 0;
                // The percentage applies only when the Table_AR_M_Avarez entry matching TName.Tag
                // has Arzesh set to '1'.
                dt = ClsFunction.FunQry(false, @" select Name from Table_AR_M_Avarez " +
                " where Arzesh='1' and  Id='" + SqlText(TName.Tag.ToString()) + "' and code_dy='" + ClsFunction.code_dy +
                "' ");
                if (dt.Rows.Count > 0)
                {
                    // Finds the arzesh_seting row whose date_as to date_ta range contains the
                    // calculation date. Its five code columns, trimmed and joined with '/', must
                    // equal ClsFunction.code_dy.
                    dt = ClsFunction.FunQry(false, @" SELECT malyat,avarez " +
                    " from arzesh_seting " +
                    " where  date_as <='" + SqlText(TDateMohasebe.Text) +
                    "' and   date_ta >='" + SqlText(TDateMohasebe.Text) +
                    "'  and   " + "rtrim( ltrim(code_a))+'/'+ rtrim(ltrim(code_sh))+'/'+ rtrim(ltrim(code_b))" +
                    " +'/'+ rtrim(ltrim(code_da)) +'/'+ rtrim(ltrim(code_dy))  ='" + ClsFunction.code_dy + "' ");
                    // Only the first matching row is used, and its two columns are added. For
                    // example, malyat 6 and avarez 3 give Arzesh 9.
                    if (dt.Rows.Count > 0)
                        Arzesh = ClsFunction.Val(dt.Rows[0][0].ToString()) + ClsFunction.Val(dt.Rows[0][1].ToString());

                }
                // Cell 14 is stored by a separate statement, after the percentage lookup.
                ClsFunction.FunQry(false, "update Table_AR_Mohasebe_ZirList set FishDaryaft='" +
                    SqlText(DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[14].Value.ToString()) + "'" +
                    "  where code_dy='" + ClsFunction.code_dy + "' and  IdMohasebe='"
                    + ListMohasebe + "' and Id='" + SqlText(DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString()) + "'");

                // Reloads the whole list. shomaregabz joins DateMohasebe without slashes with
                // CodeKhanevar, Id and IdGabz as text. In a worked case, MablaghAvarez 1000,
                // Moavaghe 200 and Takhfif 100 give a period amount of 1100. With Arzesh 9,
                // ArzeshAfzode is round(1100*9/100) = 99. With BedehiGabli 50 and TalabGabli 20,
                // SumMablagh is 1100+50-20+99 = 1229.
                dt = ClsFunction.FunQry(false, "select *,(cast(  REPLACE (DateMohasebe,'/','')"
                + " as nvarchar(10))+cast(CodeKhanevar as nvarchar(10))+cast(Id as nvarchar(10))+cast(IdGabz"
                + " as nvarchar(10))) as shomaregabz,(  MablaghAvarez  + Moavaghe - Takhfif ) as MablaghDoreRow ,"

            + " round((  MablaghAvarez  + Moavaghe - Takhfif )*" + Arzesh + "/100,0) as ArzeshAfzode ,"

            + "( MablaghAvarez  + Moavaghe -  Takhfif + BedehiGabli  - TalabGabli )"
            + "+round((  MablaghAvarez  + Moavaghe - Takhfif )*" + Arzesh + "/100,0) as SumMablagh,  Name "

            + " as NameTag ,LastName as LastNameTag from View_Khanevar_RizMohasebat where code_dy='" +
            ClsFunction.code_dy + "' and IdMohasebe='" + ListMohasebe + "' order by IdRiz");

                // Rebinding replaces the grid rows, so any later read of the current row sees the
                // reloaded data.
                DgRiz.DataSource = dt;

                if (dt.Rows.Count > 0)
                {
                    // Writes each row's ArzeshAfzode back by IdRiz. This keeps the stored column
                    // in step with the current percentage for the whole list, not only the edited
                    // row.
                    for (int i = 0; i <= dt.Rows.Count - 1; i++)
                    {
                        ClsFunction.FunQry(false,
                                           " update Table_AR_Mohasebe_ZirList set ArzeshAfzode='" +
                                           ClsFunction.Val(dt.Rows[i]["ArzeshAfzode"].ToString()) +
                                           "'  where code_dy='" + ClsFunction.code_dy + "' and  IdMohasebe='" +
                                           ListMohasebe + "' and Id='" + SqlText(dt.Rows[i]["IdRiz"].ToString()) + "'");
                    }
                }
            }
            catch (Exception ex)
            {
                // Cancelling the current edit drops the grid change that failed. Statements that
                // already ran before the exception are not undone here.
                MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف",
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                DgRiz.CancelCurrentEdit();
            }
        }
        /// <summary>
        /// Deletes the current row after a yes/no prompt. It then reloads the list and rewrites
        /// ArzeshAfzode for the rows that remain, using the same queries as UpdateRows.
        /// </summary>
        public void deleteRow()
        {
            try
            {
                // If cell 0 is empty, the method does nothing and shows no message.
                if (DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() != null
                    && DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() != "")
                {
                    // Any answer other than Yes returns focus to TName and leaves the data
                    // unchanged.
                    if (MsgBox.ShowMessage(0, " آیا می خواهید ردیف مورد نظر حذف شود؟", "پیغام", "تایید", "انصراف",
                            "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
                    {
                        this.TName.Focus();
                        return;
                    }

                    DataTable dt = new DataTable();
                    double Arzesh = 0;
                    // The percentage is looked up before the delete; it depends only on TName.Tag
                    // and the calculation date, not on the deleted row.
                    dt = ClsFunction.FunQry(false, @" select Name from Table_AR_M_Avarez " +
                    " where Arzesh='1' and  Id='" + SqlText(TName.Tag.ToString()) + "' and code_dy='" + ClsFunction.code_dy +
                    "' ");
                    if (dt.Rows.Count > 0)
                    {
                        dt = ClsFunction.FunQry(false, @" SELECT malyat,avarez " +
                        " from arzesh_seting " +
                        " where  date_as <='" + SqlText(TDateMohasebe.Text) +
                        "' and   date_ta >='" + SqlText(TDateMohasebe.Text) +
                        "'  and   " + "rtrim( ltrim(code_a))+'/'+ rtrim(ltrim(code_sh))+'/'+ rtrim(ltrim(code_b))" +
                        " +'/'+ rtrim(ltrim(code_da)) +'/'+ rtrim(ltrim(code_dy))  ='" + ClsFunction.code_dy + "' ");
                        if (dt.Rows.Count > 0)
                            Arzesh = ClsFunction.Val(dt.Rows[0][0].ToString()) + ClsFunction.Val(dt.Rows[0][1].ToString());

                    }
                    // The row is identified by code_dy, ListMohasebe and the Id in cell 0 of the
                    // current grid row.
                    ClsFunction.FunQry(false, " delete from  Table_AR_Mohasebe_ZirList " +
                    "  where code_dy='" + ClsFunction.code_dy + "'  and IdMohasebe='"
                    + ListMohasebe + "' and Id='" + SqlText(DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString()) + "'");

                    // Same reload and derived columns as in UpdateRows, so shomaregabz,
                    // MablaghDoreRow, ArzeshAfzode and SumMablagh are computed identically after a
                    // deletion.
                    dt = ClsFunction.FunQry(false, "select *,(cast(  REPLACE (DateMohasebe,'/','')"
                    + " as nvarchar(10))+cast(CodeKhanevar as nvarchar(10))+cast(Id as nvarchar(10))+cast(IdGabz"
                    + " as nvarchar(10))) as shomaregabz,(  MablaghAvarez  + Moavaghe - Takhfif ) as MablaghDoreRow ,"

                + " round((  MablaghAvarez  + Moavaghe - Takhfif )*" + Arzesh + "/100,0) as ArzeshAfzode ,"

                + "( MablaghAvarez  + Moavaghe -  Takhfif + BedehiGabli  - TalabGabli )"
                + "+round((  MablaghAvarez  + Moavaghe - Takhfif )*" + Arzesh + "/100,0) as SumMablagh,  Name "

                + " as NameTag ,LastName as LastNameTag from View_Khanevar_RizMohasebat where code_dy='" +
                ClsFunction.code_dy + "' and IdMohasebe='" + ListMohasebe + "' order by IdRiz");

                    DgRiz.DataSource = dt;

                    // When the last row was deleted, the table is empty and no write-back runs.
                    if (dt.Rows.Count > 0)
                    {
                        for (int i = 0; i <= dt.Rows.Count - 1; i++)
                        {
                            ClsFunction.FunQry(false,
                                               " update Table_AR_Mohasebe_ZirList set ArzeshAfzode='" +
                                               ClsFunction.Val(dt.Rows[i]["ArzeshAfzode"].ToString()) +
                                               "'  where code_dy='" + ClsFunction.code_dy + "' and  IdMohasebe='" +
                                               ListMohasebe + "' and Id='" + SqlText(dt.Rows[i]["IdRiz"].ToString()) + "'");
                        }
                    }
                }
            }
            catch
            {
                // Every exception, whether it comes from the row read or from a query, shows the
                // same message asking the user to select a row.
                MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف",
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        #region FormEvent

        /// <summary>
        /// Every committed cell edit in DgRiz runs the full validate, store and recompute cycle in
        /// UpdateRows.
        /// </summary>
        private void DgRiz_CellEdited(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            UpdateRows();
        }
        private void Frm_AR_Mohasebe_VisibleChanged(object sender, EventArgs e)
        {
            TName.Focus(); 
        }

        #endregion

        #region Botton Event
        /// <summary>
        /// Prints the group for the current ListMohasebe, with the fiscal year and code_dy held by
        /// ClsFunction.
        /// </summary>
        private void BPrintGroupgabz_Click(object sender, EventArgs e)
        {
            SFormRep.printGroup(ClsFunction.IdSalmali, ClsFunction.code_dy, ListMohasebe.ToString());
        }
        #endregion
        #region toolStripMenu1
        /// <summary>
        /// Exports the grid on the selected tab to an .xlsx file: DgList for tab 0 and DgRiz for
        /// tab 1. Any other tab index writes nothing.
        /// </summary>
        private void toolStripButton1_Click(object sender, EventArgs e)
        {
            String strFilePath = String.Empty;
            SaveFileDialog saveFileDialog = new SaveFileDialog();

            saveFileDialog.Filter = "Excel files |*.xlsx";
            saveFileDialog.FilterIndex = 2;
            saveFileDialog.RestoreDirectory = true;
            // The suggested file name is the form's title text.
            saveFileDialog.FileName = Text;

            if (saveFileDialog.ShowDialog() == DialogResult.OK)
            {
                strFilePath = saveFileDialog.FileName;
                try
                {
                    string FileName = strFilePath;
                    if (tab1.SelectedTabIndex == 0)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(DgList, ""), FileName);
                    if (tab1.SelectedTabIndex == 1)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(DgRiz, ""), FileName);
                }
                catch (Exception)
                {
                    // If the export throws, the method returns silently, and the file is not
                    // opened.
                    return;
                }
                try
                {
                    DataTable dt = new DataTable();
                    // The saved file is opened with its associated program only when a
                    // Table_TanZimat_deh row has ShowExcel set to '1'. Failures in this step are
                    // ignored.
                    dt = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dt.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(strFilePath);
                    }
                }
                catch { }
            }

        }
        /// <summary>
        /// Passes the current row's Id, the trimmed TName.Tag, the name text and TMohlat.Text to
        /// printSmsShow. Any failure, such as no current row, shows the select-a-row message.
        /// </summary>
        private void toolStripMenuItem3_Click(object sender, EventArgs e)
        {
            try
            {
                SFormRep.printSmsShow(ClsFunction.IdSalmali,
                    ClsFunction.code_dy, ListMohasebe.ToString(), DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString(), TName.Tag.ToString().Trim(), TName.Text, TMohlat.Text);
            }
            catch
            {
                MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف",
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }
        /// <summary>
        /// Same arguments and error handling as the previous handler, but it calls printSms.
        /// </summary>
        private void toolStripMenuItem4_Click(object sender, EventArgs e)
        {
            try
            {
                SFormRep.printSms(ClsFunction.IdSalmali,
                    ClsFunction.code_dy, ListMohasebe.ToString(), DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString(), TName.Tag.ToString().Trim(), TName.Text, TMohlat.Text);
            }
            catch
            {
                MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف",
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }

        }
        #endregion
        #region بانک
        /// <summary>
        /// F1 runs the same steps as ButtonX5_Click_1: it sets calriro's NoeMali and NoeBarname,
        /// calls Lode and then Reset. Other keys are ignored.
        /// </summary>
        private void TDeh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {

                calriro.set_narmafzar.NoeMali = 3;
                calriro.set_data.NoeBarname = "Dehyari";
                calriro.set_data.Lode();

                Reset();
                return;
            }
        }

        private void ButtonX5_Click_1(object sender, EventArgs e)
        {
            calriro.set_narmafzar.NoeMali = 3;
            calriro.set_data.NoeBarname = "Dehyari";
            calriro.set_data.Lode();

            Reset();
        }
        #endregion
        #region myevent
        /// <summary>
        /// Prints the current row through printFardBazobale, using its Id and the trimmed
        /// TName.Tag. Any failure shows the select-a-row message.
        /// </summary>
        private void چاپعوارضباعوارضزبالهToolStripMenuItem_Click(object sender, EventArgs e)
        {
            try
            {
                SFormRep.printFardBazobale(ClsFunction.IdSalmali,
                    ClsFunction.code_dy, ListMohasebe.ToString(), DgRiz.GetRow(this.DgRiz.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString(), TName.Tag.ToString().Trim());
            }
            catch
            {
                MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف",
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        private void ToolStripMenuItem2_Click(object sender, EventArgs e)
        {
        }

        private void چاپلیستعوارضToolStripMenuItem1_Click(object sender, EventArgs e)
        {
        }
        #endregion

        /// <summary>
        /// Disposes the designer components container only on an explicit dispose, not from a
        /// finalizer, and then lets the base form release its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

    }
}
