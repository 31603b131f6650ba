/*
 * Runs the entry tab (tab 0) and the sub-list tab (tab 1) of Frm_AR_Mohasebea. On tab 0 it enables
 * the select button, resolves the levy typed in TName into an Id held in TName.Tag, and validates
 * and saves the header row in Table_AR_Mohasebe. Choosing a row in DgList, or switching to tab 1,
 * sets ListMohasebe. dgshowRiz then uses ListMohasebe to load View_Khanevar_RizMohasebat with
 * derived amounts and writes each row's ArzeshAfzode back. State shared across calls is
 * ListMohasebe, dgcount and TName.Tag, and switching tabs resets or reloads it through
 * tab1_SelectedTabChanged.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using FarsiMessageBox;
using Bravara.Form_Deh;

namespace Bravara
{
    public partial class Frm_AR_Mohasebea : Form
    {

        /// <summary>
        /// The three TextChanged handlers apply one rule: BSelect is enabled only while TName,
        /// TAzDate and TTaDate all hold text that is non-blank after trimming. A change in any of
        /// the three re-evaluates the rule.
        /// </summary>
        private void TName_TextChanged(object sender, EventArgs e)
        {
            if (TName.Text.Trim() != "" && TTaDate.Text.Trim() != "" && TAzDate.Text.Trim() != "")
            {
                BSelect.Enabled = true;
            }
            else
            {
                BSelect.Enabled = false;
            }
        }

        /// <summary>
        /// Same rule as TName_TextChanged, re-evaluated when the start date changes.
        /// </summary>
        private void TAzDate_TextChanged(object sender, EventArgs e)
        {
            if (TName.Text.Trim() != "" && TTaDate.Text.Trim() != "" && TAzDate.Text.Trim() != "")
            {
                BSelect.Enabled = true;
            }
            else
            {
                BSelect.Enabled = false;
            }
        }

        /// <summary>
        /// Same rule as TName_TextChanged, re-evaluated when the end date changes.
        /// </summary>
        private void TTaDate_TextChanged(object sender, EventArgs e)
        {
            if (TName.Text.Trim() != "" && TTaDate.Text.Trim() != "" && TAzDate.Text.Trim() != "")
            {
                BSelect.Enabled = true;
            }
            else
            {
                BSelect.Enabled = false;
            }
        }

        private void SaveButton_Click(object sender, EventArgs e)
        {
            // Tab 0 saves the header through Save and tab 1 commits the sub-list through
            // SaveZirlist. Any other tab index does nothing.
            if (tab1.SelectedTabIndex == 0) Save();
            if (tab1.SelectedTabIndex == 1) SaveZirlist();
        }
        public void SaveZirlist()
        {
            // Pushes any pending cell edit in DgRiz into its data source before the confirmation
            // dialog opens.
            this.DgRiz.UpdateData();
            DialogResult result = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            // Declining only returns focus to TName, and nothing is written.
            if (result != DialogResult.Yes)
            {
                TName.Focus();
            }
            else
            {
                // Sets Flag='0' on every sub-list row of the calculation in ListMohasebe for this
                // village code. This query writes no grid values.
                ClsFunction.FunQry(false, " update Table_AR_Mohasebe_ZirList set Flag='0'  where  IdMohasebe='" + ListMohasebe + "' and  code_dy='" + ClsFunction.code_dy + "'");

                // After committing, Edit is offered again, tab 0 is shown and the sub-list grid is
                // reloaded.
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
               tab1.Tabs[0].Visible=true;
                ResetRizMohasebat();
            }
            
        }
        public void Save()
        {
            // Save checks its rules in order and stops at the first failure, showing a message.
            // First, all five of TName, TDateMohasebe, TMohlat, TAzDate and TTaDate must be
            // non-blank.
            if (string.IsNullOrEmpty(TName.Text.Trim()) || string.IsNullOrEmpty(TDateMohasebe.Text.Trim()) || string.IsNullOrEmpty(TMohlat.Text.Trim()) || string.IsNullOrEmpty(TAzDate.Text.Trim()) || string.IsNullOrEmpty(TTaDate.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            else if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TAzDate.Text.Trim())) > Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTaDate.Text.Trim())))
            {
                // Both dates are converted by ShamsiTomiladi and compared as DateTime. Only a
                // start later than the end is refused, so equal dates pass.
                MsgBox.ShowMessage(0, "تاریخ پایان کوچکتر از تاریخ شروع است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TTaDate.Focus();
                return;
            }
            else if (TName.Enabled == true)
            {
                // A TName that is still enabled is taken to mean no persons have been chosen yet
                // for this record.
                MsgBox.ShowMessage(0, "لطفا اشخاص را انتخاب نمائید  ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                BSelect.Focus();
                return;
            }
            if (TName.Enabled == false)
            {
                DataTable dt = new DataTable();
                // With TName disabled, at least one Table_AR_Mohasebe_ZirList row must exist for
                // TId and this village code.
                dt = ClsFunction.FunQry(false, "select Id from Table_AR_Mohasebe_ZirList where IdMohasebe='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dt.Rows.Count < 1)
                {
                    MsgBox.ShowMessage(0, "لطفا اشخاص را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    BSelect.Focus();
                    return;
                }
            }
            DataTable t = new DataTable();
            // Finds any other calculation of the same levy (IdAvarez = TName.Tag) that breaks date
            // order by Id: either a lower Id dated on or after this date, or a higher Id dated on
            // or before it. Example: Ids 3 and 5 exist, and Id 5 is dated earlier than the date
            // being saved on Id 4; Id 5 matches, so the save is refused.
            t = ClsFunction.FunQry(false, "select DateMohasebe from Table_AR_Mohasebe where code_dy='" + ClsFunction.code_dy + "' and IdAvarez='" + SqlText(TName.Tag.ToString().Trim()) + "'  and ((Id<'" + SqlText(TId.Text.Trim()) + "'  and DateMohasebe>='" + SqlText(TDateMohasebe.Text.Trim()) + "') or (Id>'" + SqlText(TId.Text.Trim()) + "'  and DateMohasebe<='" + SqlText(TDateMohasebe.Text.Trim()) + "')) and Id<>'" + SqlText(TId.Text.Trim()) + "'");
            if (t.Rows.Count > 0)
            {
                MsgBox.ShowMessage(0, "تاریخ محاسبه باید بزرگتر از تاریخ محاسبه قبلی این عوارض باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TDateMohasebe.Focus();
                return;
            }
            // The row is written only after this explicit confirmation.
            DialogResult result = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result != DialogResult.Yes)
            {
                TName.Focus();
                return;
            }
			
            // Updates the existing header row (Id = TId) from the boxes and sets Flag='0'. TMsg
            // has its quotes doubled by Replace rather than passing through SqlText.
            ClsFunction.FunQry(false, " update Table_AR_Mohasebe set IdAvarez='" + SqlText(TName.Tag.ToString()) + "',DateMohasebe='" + SqlText(TDateMohasebe.Text.Trim()) + "',Mohlat='" + SqlText(TMohlat.Text.Trim()) + "',AzDate='" + SqlText(TAzDate.Text.Trim()) + "',TaDate='" + SqlText(TTaDate.Text.Trim()) + "',Message='" + TMsg.Text.Trim().Replace("'", "''") + "' , Flag='0' where Id='" + SqlText(TId.Text.Trim()) + "'  and code_dy='" + ClsFunction.code_dy + "'");

            // The log entry appends the text in Sharh_save_deleteAvarez. That text is emptied
            // right after logging so it does not carry into a later entry.
            Sharh_Save_DeleteAvarez();
            // The time is built as H:M:S without zero padding, for example 9:5:3. The logged code
            // is one below MaxId of Table_AR_M_Avarez.
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), "کد:" + (Convert.ToInt32(ClsFunction.MaxId("Table_AR_M_Avarez", "", "")) - 1) + "," + Sharh_save_deleteAvarez, "");
            Sharh_save_deleteAvarez = "";

            
            // A successful save opens the sub-list tab. dgcount=1 makes the next dgshowRiz move to
            // the grid's last row.
            tab1.Tabs[1].Visible = true;
            dgcount = 1;
            Reset();

        }

        private void TName_KeyUp(object sender, KeyEventArgs e)
        {
            // Any key other than Return, the arrow keys, F12 and F2 clears TName.Tag. Hand-typed
            // text then counts as unresolved until TName_Leave resolves it again.
            if (e.KeyCode != Keys.Return && e.KeyCode != Keys.Down && e.KeyCode != Keys.Up && e.KeyCode != Keys.Right && e.KeyCode != Keys.Left && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2)
                TName.Tag = "";
        }

        private void TName_Leave(object sender, EventArgs e)
        {
            // Runs only for text without a resolved Id. It searches levies with Khosusiat='1'
            // whose Name contains the text. One match fills both Name and Id, several open the
            // levy picker in mode 2, and none shows an error and empties the box.
            if (TName.Text.Trim() != "" && TName.Tag.ToString().Trim() == "")
            {
                DataTable tbl = new DataTable();
                tbl = ClsFunction.FunQry(false, " select Id,Name from Table_AR_M_Avarez where Name like N'%" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "%' and  code_dy='" + ClsFunction.code_dy + "' and Khosusiat='1' order by Id");
                if (tbl.Rows.Count == 1)
                {
                    TName.Text = tbl.Rows[0]["Name"].ToString();
                    TName.Tag = tbl.Rows[0]["Id"].ToString();
                }
                if (tbl.Rows.Count > 1)
                {
                    Classfrm.SFrm_AR_M_Avarez_F1.formtype = 2;
                    Classfrm.SFrm_AR_M_Avarez_F1.ShowDialog();

                    TName.Focus();
                }

                if (tbl.Rows.Count < 1)
                {
                    if (TName.Text.Trim() != "")
                    {
                        MsgBox.ShowMessage(0, "لطفا نوع عوارض را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TName.Text = "";
                        TName.Tag = "";
                        TName.Focus();
                        return;
                    }
                }
                if (TName.Text.Trim() == "")
                {
                    TName.Tag = "";
                }
            }
        }

        private void DgList_DoubleClick(object sender, EventArgs e)
        {
            try
            {
                // Cell 0 of the current DgList row becomes ListMohasebe. A missing row or a
                // non-numeric value is swallowed, and the reload below still runs.
                ListMohasebe = Convert.ToInt32(DgList.CurrentRow.Cells[0].Value.ToString());
               

                tab1.SelectedTabIndex = 1;
            }
            catch { }
            try
            {
                ResetRizMohasebat();
            }
            catch { }

            

        }
       
        /// <summary>
        /// Clears any grid filter and makes the cells of columns 6, 7, 9, 10, 12, 13 and 14
        /// unselectable. These indexes assume the grid's current column order. It then reloads
        /// through dgshowRiz, shows tab 0 and disables ToolStripMenuItem1.
        /// </summary>
        public void ResetRizMohasebat()
        {
            try
            {
                DgRiz.RootTable.FilterCondition = null;
            }
            catch { }
            DgRiz.Enabled = true;
            DgRiz.RootTable.Columns[6].SelectableCells = SelectableCells.None;
            DgRiz.RootTable.Columns[7].SelectableCells = SelectableCells.None;
            DgRiz.RootTable.Columns[12].SelectableCells = SelectableCells.None;
            DgRiz.RootTable.Columns[13].SelectableCells = SelectableCells.None;
            DgRiz.RootTable.Columns[9].SelectableCells = SelectableCells.None;
            DgRiz.RootTable.Columns[10].SelectableCells = SelectableCells.None;
            DgRiz.RootTable.Columns[14].SelectableCells = SelectableCells.None;

            dgshowRiz();

            tab1.Tabs[0].Visible = true;




            ToolStripMenuItem1.Enabled=false;
            
        }
        public void dgshowRiz()
        {
            DataTable tbl = new DataTable();
            double Arzesh = 0;
            // The Arzesh percentage applies only when the levy (TName.Tag) has Arzesh='1'. It is
            // malyat + avarez from the arzesh_seting row whose date range contains TDateMohasebe
            // and whose joined code parts equal code_dy. Example: 6 and 3 give 9, and no matching
            // row leaves 0.
            if (ClsFunction.FunQry(false, " select Name from Table_AR_M_Avarez  where Arzesh='1' and  Id='"+TName.Tag.ToString()+"' and code_dy='"+ClsFunction.code_dy+"' ").Rows.Count>0)
            {
                tbl = ClsFunction.FunQry(false, " SELECT malyat,avarez  from arzesh_seting  where  date_as <='" + SqlText(TDateMohasebe.Text) + "' and   date_ta >='" + SqlText(TDateMohasebe.Text) + "'  and    rtrim( ltrim(code_a))+'/'+ rtrim(ltrim(code_sh))+'/'+ rtrim(ltrim(code_b)) +'/'+ rtrim(ltrim(code_da)) +'/'+ rtrim(ltrim(code_dy))  ='" + ClsFunction.code_dy + "' ");
                if (tbl.Rows.Count > 0) Arzesh = ClsFunction.Val(tbl.Rows[0][0].ToString()) + ClsFunction.Val(tbl.Rows[0][1].ToString());
            }

            // Derived per row: MablaghDoreRow = MablaghAvarez + Moavaghe − Takhfif, and
            // ArzeshAfzode = that × Arzesh / 100, rounded to a whole number. SumMablagh =
            // MablaghDoreRow + BedehiGabli − TalabGabli + ArzeshAfzode. Example: 1000 + 200 − 100
            // = 1100; at 9% that gives 99; with BedehiGabli 50 the sum is 1249. shomaregabz joins
            // the date without slashes, CodeKhanevar, Id and IdGabz.
            tbl = ClsFunction.FunQry(false, "select *,(cast(  REPLACE (DateMohasebe,'/','') as nvarchar(10))+cast(CodeKhanevar as nvarchar(10))+cast(Id as nvarchar(10))+cast(IdGabz as nvarchar(10))) as shomaregabz,(  MablaghAvarez  + Moavaghe - Takhfif ) as MablaghDoreRow , round((  MablaghAvarez  + Moavaghe - Takhfif )*" + Arzesh + "/100,0) as ArzeshAfzode ,( MablaghAvarez  + Moavaghe -  Takhfif + BedehiGabli  - TalabGabli )+round((  MablaghAvarez  + Moavaghe - Takhfif )*" + Arzesh + "/100,0) as SumMablagh,  Name  as NameTag ,LastName as LastNameTag from View_Khanevar_RizMohasebat where code_dy='" + ClsFunction.code_dy + "' and IdMohasebe='" + ListMohasebe + "' order by IdRiz");
            {

               
                int i;
                if (tbl.Rows.Count > 0)
                {
                    EditButton.Enabled = true;
                    PrintToolStripButton.Enabled = true;
                    toolStripSplitButton1.Enabled = true;

                    PrintToolStripButton.Visible = true;
                    
                    // Writes each row's computed ArzeshAfzode into its Table_AR_Mohasebe_ZirList
                    // row, matched on IdRiz, one query per row. Loading the grid therefore also
                    // changes stored data.
                    for (i = 0; i <= tbl.Rows.Count - 1; ++i)
                    {
                        ClsFunction.FunQry(false, " update Table_AR_Mohasebe_ZirList set ArzeshAfzode='" + ClsFunction.Val(tbl.Rows[i]["ArzeshAfzode"].ToString()) + "'  where code_dy='" + ClsFunction.code_dy + "' and  IdMohasebe='" + ListMohasebe + "' and Id='" + tbl.Rows[i]["IdRiz"].ToString() + "'");    
                    }
                     
                }
                else
                {
                    // With no rows, edit, print and the split button are disabled.
                    EditButton.Enabled = false;
                    PrintToolStripButton.Enabled = false;
                    toolStripSplitButton1.Enabled = false;
                    
                }
               

                SaveButton.Enabled = false;
            }
            try
            {
                DgRiz.DataSource = null;
            }
            catch { }
            DgRiz.DataSource = tbl;

            // The grid is editable only when rows were found, because EditButton's state was set
            // from the row count above.
            if (EditButton.Enabled == true) DgRiz.RootTable.AllowEdit = InheritableBoolean.True;
            else
            {
                DgRiz.RootTable.AllowEdit = InheritableBoolean.False;
            }
            if (dgcount==1)
            {
                try
                {
                    DgRiz.Row = DgRiz.RowCount - 1;
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgRiz.Row = -3;
                }
                catch { }
            }
        }

        private void tab1_SelectedTabChanged(object sender, DevComponents.DotNetBar.TabStripTabChangedEventArgs e)
        {
            // Tab 0 forgets the chosen calculation, swaps in the list-side buttons, clears the
            // title and the grid, and resets the form.
            if (tab1.SelectedTabIndex == 0)
            {
                ListMohasebe = 0;
                NewButton.Visible = true;
                DeleteButton.Visible = true;

                PrintToolStripButton.Visible = false;
                toolStripSplitButton1.Visible = false;
                MohasebeButton.Visible = true;
                try
                {
                    TitleLabel.Text = "";
                }
                catch { }
                try
                {
                    DgRiz.DataSource = null;
                }
                catch { }

                Reset();
                
            }
            if (tab1.SelectedTabIndex == 1)
            {
                try
                {
                    // The title shows only when a calculation is chosen. Text longer than 50
                    // characters is cut to its first 50 after trimming; Math.Min keeps Substring
                    // within range.
                    if (ListMohasebe != 0)
                    {
                        lengh = TName.Text.Length;
                        if (lengh > 50) TitleLabel.Text = "نام عوارض:" + TName.Text.Trim().Substring(0, Math.Min(50, TName.Text.Trim().Length)); else
                        {
                            TitleLabel.Text = "نام عوارض:" + TName.Text.Trim();
                        }
                    }
                }
                catch
                {

                }
                NewButton.Visible = false;
                DeleteButton.Visible = false;

                PrintToolStripButton.Visible = true;
                toolStripSplitButton1.Visible = true;
                
                MohasebeButton.Visible = false;

                // The sub-list is reloaded on every entry to tab 1.
                ResetRizMohasebat();
                
            }
        }

        public void mohasebe()
        {
            // MabalegheZiad is emptied first, so the warning below reflects only this run.
            MabalegheZiad = "";
            // Runs only with a resolved levy Id and a non-blank TId.
            if (TName.Tag.ToString() != "" && TId.Text.Trim() != "")
            {
                DataTable tbl =new DataTable();
                tbl =ClsFunction.FunQry(false, " select NoeMablagh from Table_AR_M_Avarez where code_dy='" + ClsFunction.code_dy + "' and Id='" + TName.Tag.ToString().Trim() + "'");
                // The NoeMablagh text chooses between the fixed-amount and the formula
                // calculation. Any other value computes nothing.
                if (tbl.Rows[0]["NoeMablagh"].ToString().Trim() == "مبلغ ثابت دارد")
                    MohasebeMabLaghSabet("", "", "");
                else
                    if (tbl.Rows[0]["NoeMablagh"].ToString().Trim() == "محاسبه با فرمول")
                        MohasebeFormul("", "", "", "", "","");


                ListMohasebe = Convert.ToInt32(DgList.CurrentRow.Cells[0].Value.ToString());

                // If the calculation left text in MabalegheZiad, the user is told which amounts
                // exceed 12 digits.
                if (MabalegheZiad.Trim() != "")
                FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض " + MabalegheZiad + "بیشتر از 12 رقم میباشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            
            }
        }
        
        private void MohasebeButton_Click(object sender, EventArgs e)
        {
            // Shows SplashScreen modally with Noe=1. It then reloads the sub-list and switches to
            // tab 1, and errors from either step are swallowed. Changing the tab also raises
            // tab1_SelectedTabChanged, which reloads again.
            SplashScreen frm = new SplashScreen();
            frm.Noe = 1;

            try
            {
                frm.ShowDialog();
            }
            catch { }

            try
            {
                ResetRizMohasebat();
                tab1.SelectedTabIndex = 1;
            }
            catch { }
            return;
            
            
        }



    }
}
