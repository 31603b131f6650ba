/*
 * Lets a user view, add, edit and delete the member rows of one household in
 * Table_ER_Khanevar_Afrad, keyed by CodeKhanevar together with ClsFunction.code_dy. Picking a grid
 * row writes its Id into TId, and TId_TextChanged loads that row into the editors and locks them,
 * while an unknown Id clears and unlocks them for a new entry. Whether TId is enabled acts as the
 * mode flag: Edit and CreateCodeForZamayem disable it, Save then updates instead of inserting, and
 * FormClosing will not close until it is enabled again. Relation, education and job boxes hold a
 * Table_EP_Tarif Id in Tag and show its Name as text, and Save stores the Tags.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_ER_Khanevar_Afrad : Form
    {
        #region inistilaize
        // متغیر تعیین افزوده یا به روز رسانی
        public int dgcount = 0;
        /// <summary>
        /// Household whose members are shown and saved. Dgshow loads nothing while it is 0, Save
        /// refuses to run, and FormClosing sets it back to 0.
        /// </summary>
        public int CodeKhanevar = 0;
        /// <summary>
        /// Holds the row that TId_TextChanged last loaded. On an update, Save compares the new
        /// editor values against it to build the change log, so it must still hold the row that was
        /// being edited.
        /// </summary>
        DataTable dtR = new DataTable();// این دیتاتیبل سند از بانک در روزسانی خوانده میشود
        /// <summary>
        /// Filled by Sharh_Save_Delete just before a log call. Each caller clears it right after
        /// logging, so a later log never carries an old description.
        /// </summary>
        string Sharh_Save_delete = "";

        public Frm_ER_Khanevar_Afrad()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Doubles each single quote so a typed value stays inside its quoted SQL literal, for
        /// example O'Hara becomes O''Hara. A null value becomes an empty string.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }
        #endregion

        #region  jensiat & tashahol& Tahsilat & Shoghl & nesbat
        /// <summary>
        /// F1 opens the shared picker form Classfrm.SForm_EP_F1 as a modal dialog. formtype selects
        /// the list it shows: 1 for relations, 2 for jobs and 3 for education. The picker writes
        /// its choice back outside this file.
        /// </summary>
        private void TNesbat_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                                    انتخاب انواع نسبت";
                Classfrm.SForm_EP_F1.Text = "انتخاب انواع نسبت";
                Classfrm.SForm_EP_F1.formtype = 1;
                Classfrm.SForm_EP_F1.ShowDialog();
            }
        }
        /// <summary>
        /// Enter or Down moves on to the first-name box, and Up goes back to the relation box. This
        /// gives keyboard navigation on a combo box where those keys would otherwise change the
        /// selection.
        /// </summary>
        private void CoJensiat_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return | e.KeyCode == Keys.Down)
            {
                TName.Focus();
            }
            if (e.KeyCode == Keys.Up)
            {
                TNesbat.Focus();
            }
        }

        /// <summary>
        /// The form has KeyPreview on, so Form_ER_Khanevar_Afrad_KeyDown sees F2 first, runs Reset
        /// and focuses tt1. This handler then moves focus on to the relation box, and Handled stops
        /// the text box from acting on the key itself.
        /// </summary>
        private void TName_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2 & NewButton.Enabled == true)
            {
                TNesbat.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Same F2 behaviour as TName_KeyDown. Focus lands on the relation box after the form-level
        /// F2 handler has reset the editors.
        /// </summary>
        private void TLastname_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2 & NewButton.Enabled == true)
            {
                TNesbat.Focus();
                e.Handled = true;
            }
        }
        /// <summary>
        /// Same F2 behaviour as TName_KeyDown, here for the national-code box.
        /// </summary>
        private void TCodemelli_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2 & NewButton.Enabled == true)
            {
                TNesbat.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Same F2 behaviour as TName_KeyDown, here for the birth-certificate number box.
        /// </summary>
        private void TShomareShenasname_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2 & NewButton.Enabled == true)
            {
                TNesbat.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// Same F2 behaviour as TName_KeyDown, here for the birth-date box.
        /// </summary>
        private void TDateTavallod_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2 & NewButton.Enabled == true)
            {
                TNesbat.Focus();
                e.Handled = true;
            }
        }

        /// <summary>
        /// F1 opens the shared picker with formtype 3, the list of education levels. The Leave
        /// handler resolves typed text instead when the picker is not used.
        /// </summary>
        private void TMizanetahsilat_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                                  انتخاب انواع مدارک تحصیلی";
                Classfrm.SForm_EP_F1.Text = "انتخاب انواع مدارک تحصیلی";
                Classfrm.SForm_EP_F1.formtype = 3;
                Classfrm.SForm_EP_F1.ShowDialog();
            }
        }

        /// <summary>
        /// F1 opens the shared picker with formtype 2, the list of jobs.
        /// </summary>
        private void tShoghl_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                                     انتخاب انواع شغل";
                Classfrm.SForm_EP_F1.Text = "انتخاب انواع شغل";
                Classfrm.SForm_EP_F1.formtype = 2;
                Classfrm.SForm_EP_F1.ShowDialog();
            }
        }

        /// <summary>
        /// Enter or Down moves from marital status to the mobile box, and Up goes back to the job
        /// box.
        /// </summary>
        private void CoVaziattahhol_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return | e.KeyCode == Keys.Down)
            {
                TMobile.Focus();
            }
            if (e.KeyCode == Keys.Up)
            {
                tShoghl.Focus();
            }
        }
        #endregion

        #region FormClosing  SHOWN RESET  Dgshow
        /// <summary>
        /// Runs when the form is first displayed. It logs a "view" action with the remote server
        /// date turned into a Shamsi date and an h:m:s time string, then clears the editors and
        /// loads the grid for the current CodeKhanevar.
        /// </summary>
        private void Form_ER_Khanevar_Afrad_Shown(object sender, EventArgs e)
        {
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
            Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", Text.Trim(), "", "");
            // 0 tells Dgshow not to jump to the last row, because nothing has just been inserted.
            dgcount = 0;
            Reset();
            Dgshow();


        }
        /// <summary>
        /// Returns the form to new-entry state. It clears the grid filter, empties the editors and
        /// lookup Tags, disables Edit and Delete, reloads the grid and puts focus on the
        /// relation-code box tt1.
        /// </summary>
        public void Reset()
        {
            // Dg.RootTable may not be ready yet, so a failure to clear the filter is ignored.
            try
            {
                Dg.RootTable.FilterCondition=null;
            }
            catch
            {
            }
            // Writing a space and then an empty string makes TId_TextChanged run even when TId was
            // already empty, because setting the same Text raises no TextChanged. That pass clears
            // and re-enables every editor and turns Save back on.
            TId.Text = " ";
            TId.Text = "";
            // An empty Tag means no lookup Id has been chosen. Save rejects an empty relation Tag,
            // and the Leave handlers only search when the Tag is empty.
            tShoghl.Tag = "";
            TNesbat.Tag = "";
            tt1.Text = "";
            TMizanetahsilat.Tag = "";
            ChSarparast.Checked = false;
            Chfot.Checked = false;
            // Index 0 is the first item of each combo box, so a new member defaults to the first
            // gender and the first marital status.
            CoJensiat.SelectedIndex = 0;
            tShoghl.Text = null;
            TMizanetahsilat.Text = null;
            CoVaziattahhol.SelectedIndex = 0;
            TNesbat.Text = null;
            Datefot.Text = "";
            TMobile.Text = "";
            // No row is selected after a reset, so Edit and Delete have nothing to act on.
            EditButton.Enabled = false;
            DeleteButton.Enabled = false;
            Dgshow();
            Dg.Enabled = true;
            tt1.Focus();
            // Relation text cannot be typed directly. It is filled from the code in tt1 through
            // tt1_TextChanged or from the F1 picker, so TNesbat.Tag always comes from a lookup.
            TNesbat.ReadOnly = true;
            // When the household has no members yet, the first one is marked as head by default.
            if (Dg.RowCount == 0) ChSarparast.Checked = true;

        }
        /// <summary>
        /// Reloads the household's members into the read-only grid. Nothing runs while CodeKhanevar
        /// is 0, so the grid keeps whatever it showed before.
        /// </summary>
        public void Dgshow()
        {
            if (CodeKhanevar != 0)
            {
                DataTable dt = new DataTable();
                // The three sub-selects add the display names NesbatTag, MadarekTag and ShoghlTag
                // from Table_EP_Tarif, matched by category name, stored Id and code_dy. The base
                // columns still hold the Ids.
                dt = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where (FormName=N'نسبت خانوادگی' and Id= Table_ER_Khanevar_Afrad.Nesbat and code_dy='" + ClsFunction.code_dy + "'))As NesbatTag" +
                    ",(select Name from Table_EP_Tarif where (FormName=N'مدارک تحصیلی' and Id= Table_ER_Khanevar_Afrad.Tahsilat and code_dy='" + ClsFunction.code_dy + "')) As MadarekTag" +
                    ",(select Name from Table_EP_Tarif where (FormName=N'انواع شغل' and Id= Table_ER_Khanevar_Afrad.Shoghl and code_dy='" + ClsFunction.code_dy + "'))As ShoghlTag from Table_ER_Khanevar_Afrad where CodeKhanevar ='" + CodeKhanevar.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy.Trim() + "' ");
                Dg.DataSource = dt;
                // Editing in the grid is turned off. All changes go through the editors and Save.
                Dg.RootTable.AllowEdit =Janus.Windows.GridEX.InheritableBoolean.False;
                // After an insert, Save sets dgcount to 1 so the new last row is selected. Errors
                // from setting Row are ignored.
                if (dgcount == 1)
                {
                    try
                    {
                        Dg.Row = Dg.RowCount - 1;
                    }
                    catch
                    { }
                }
                // With dgcount 0 the row is set to -3, and any error from that is ignored. Any
                // other dgcount value leaves the selection as it is.
                if (dgcount == 0)
                {
                    try
                    {
                        Dg.Row = -3;
                    }
                    catch
                    { }
                }
            }
        }
        #endregion

        #region New Save ,Edit ,Delete

        // ثبت ,اصلاح
        public void Save()
        {
            // Validates the editors, then inserts a new member when TId is enabled or updates the
            // member in TId when it is disabled. Checks run in a fixed order and the first failure
            // shows a message and stops. That order is: Id 999 already taken, no household,
            // required fields empty, national code not 10 characters, gender or marital status not
            // chosen, death ticked without a date, and national code already used by another
            // member.
            DataTable dts = new DataTable();
            dts = ClsFunction.FunQry(false, "select Id from Table_ER_Khanevar_Afrad where  Id ='999' and code_dy='" + ClsFunction.code_dy +
                                 "' and CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "'");
            // If this household already has a member with Id 999 and no Id was typed, saving is
            // refused with an error message.
            if (dts.Rows.Count > 0 && String.IsNullOrEmpty(TId.Text.Trim()))
            {

                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 3 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else if (CodeKhanevar == 0)
            { FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات خانوار وارد نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign); }
            else if (String.IsNullOrEmpty(TnameKol.Text.Trim()) || String.IsNullOrEmpty(TNesbat.Text.Trim()) || String.IsNullOrEmpty(TName.Text.Trim()) ||
                     String.IsNullOrEmpty(TLastname.Text.Trim()) || String.IsNullOrEmpty(TCodemelli.Text.Trim()) || String.IsNullOrEmpty(TShomareShenasname.Text.Trim()) ||
                     String.IsNullOrEmpty(TDateTavallod.Text.Trim()) || TNesbat.Tag.ToString() == "")
            {
                // After the message, focus goes to the first empty required box in this order:
                // relation, name, last name, national code, certificate number, birth date. An
                // empty full name or an empty relation Tag alone shows the message without moving
                // focus.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (String.IsNullOrEmpty(TNesbat.Text.Trim())) { TNesbat.Focus(); }
                else if (String.IsNullOrEmpty(TName.Text.Trim())) { TName.Focus(); }
                else if (String.IsNullOrEmpty(TLastname.Text.Trim())) { TLastname.Focus(); }
                else if (String.IsNullOrEmpty(TCodemelli.Text.Trim())) { TCodemelli.Focus(); }
                else if (String.IsNullOrEmpty(TShomareShenasname.Text.Trim())) { TShomareShenasname.Focus(); }
                else if (String.IsNullOrEmpty(TDateTavallod.Text.Trim())) { TDateTavallod.Focus(); }
            }
            else if (!(TCodemelli.Text.Trim().Length == 10))
            {
                // Only the length is checked. For example "123456789" has 9 characters and is
                // rejected, while any 10 characters pass.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا کد ملی را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TCodemelli.Focus();
            }
            else if (CoJensiat.SelectedIndex == -1)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا جنسیت را تعیین نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                CoJensiat.Focus();
            }
            else if (CoVaziattahhol.SelectedIndex == -1)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا وضعیت تاهل را تعیین نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                CoVaziattahhol.Focus();
            }
            else if (Chfot.Checked && Datefot.Text.Trim() == "")
            {
                // The death date is only required when the death box is ticked.
                // Chfot_CheckedChanged enables and colours the date box to match.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ فوت را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                Datefot.Focus();
            }

            else
            {

                // Looks for any row of this code_dy with the same national code, other than the
                // row with this Id in this household. The check covers every household, so the
                // same code cannot be entered twice across households.
                DataTable dtcode = new DataTable();
                dtcode = ClsFunction.FunQry(false, "select Id from Table_ER_Khanevar_Afrad where not (Id='" + SqlText(TId.Text.Trim()) + "' and CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "') and CodeMelli='" + SqlText(TCodemelli.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy.Trim() + "'");
                if (dtcode.Rows.Count > 0)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "کد ملی قبلا ثبت شده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    TCodemelli.Focus();

                }
                else
                {
                    // Only an explicit Yes continues. No, or closing the dialog, leaves the
                    // editors as they are and writes nothing.
                    DialogResult result4 = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (result4 != System.Windows.Forms.DialogResult.Yes)
                    {
                        return;
                    }

                    // When this member is being made head, other rows of the household that are
                    // already marked head are looked up first.
                    if (ChSarparast.Checked)
                    {//بررسی برای کسی تیک سرپرست خورده
                        DataTable dtSar = new DataTable();
                        // Id<>'' with the current Id leaves this member itself out, so re-saving
                        // the present head does not ask again.
                        dtSar = ClsFunction.FunQry(false, "select Id from Table_ER_Khanevar_Afrad where Id<>'" + SqlText(TId.Text.Trim()) + "' and Sarparast='1' and code_dy='" + ClsFunction.code_dy + "' and CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "'");
                        if (dtSar.Rows.Count > 0)
                        {
                            // Names the first other head found. A No returns focus to the head box
                            // and saves nothing, so the user can untick it and save again.
                            DialogResult rr3 = FarsiMessageBox.MsgBox.ShowMessage(0, "برای کد" + dtSar.Rows[0][0] + "قبلا تیک سرپرست فعال شده آیا می خواهیدسرپرست عوض شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            if (rr3 != System.Windows.Forms.DialogResult.Yes)
                            {
                                ChSarparast.Focus();
                                return;
                            }

                            //update delete و فقط یکی باقی بماند
                            ClsFunction.FunQry(false, "update Table_ER_Khanevar_Afrad set Sarparast='0' where Id<>'" + SqlText(TId.Text.Trim()) + "' and Sarparast='1' and code_dy='" + ClsFunction.code_dy + "' and CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "'");
                        }
                    }

                    if (TId.Enabled == true)
                    {
                        // A new member: the Id comes from ClsFunction.MaxId for this household,
                        // and the relation, education and job columns take the lookup Ids from the
                        // Tags, not the shown names. The booleans are written from Checked, and
                        // the gender and marital status from the selected combo items.
                        ClsFunction.FunQry(false, "insert into Table_ER_Khanevar_Afrad  (NameKol,Id,CodeMelli,CodeKhanevar,code_dy,DateTavallod,Mobile,Nesbat,ShShenasname,Tahsilat, Jensiat," +
                            "SerialShenasname,Reshteyetahsili,Name,NamePedar,Shoghl,LastName,NameMadar,VaziatTahol,Fot,DateFot,Sarparast) values(N'" + SqlText(TnameKol.Text.Trim()) + "','" +
                            ClsFunction.MaxId("Table_ER_Khanevar_Afrad", TId.Text.Trim(), "and CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "'") +
                            "',N'" + SqlText(TCodemelli.Text.Trim()) + "',N'" + CodeKhanevar + "',N'" + ClsFunction.code_dy + "','" + SqlText(TDateTavallod.Text.Trim()) + "','" + SqlText(TMobile.Text.Trim()) +
                            "',N'" + ClsFunction.toPersianSQL(TNesbat.Tag.ToString()) +
                            "','" + SqlText(TShomareShenasname.Text.Trim()) + "',N'" +
                            ClsFunction.toPersianSQL(TMizanetahsilat.Tag.ToString()) + "',N'" + CoJensiat.SelectedItem + "',N'" + SqlText(TSerialShenasname.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TReshteyeTahsili.Text.Trim()) +
                            "',N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TNamepedar.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(tShoghl.Tag.ToString()) +
                            "',N'" + ClsFunction.toPersianSQL(TLastname.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TNameMadar.Text.Trim()) + "',N'" + CoVaziattahhol.SelectedItem +
                            "','" + Chfot.Checked + "','" + SqlText(Datefot.Text.Trim()) + "','" + ChSarparast.Checked + "')");
                        // Builds the description from the editors before Reset clears them.
                        Sharh_Save_Delete();// شرح ثبت اطلاعات
                        // MaxId is asked again after the insert and one is subtracted, so the
                        // logged code is one below what MaxId returns at that moment.
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                            "ثبت", "دهیاری", Text.Trim(), "کد:" + (Convert.ToInt32(ClsFunction.MaxId("Table_ER_Khanevar_Afrad", TId.Text.Trim(), "and CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "'")) - 1) + "," + Sharh_Save_delete, "");
                        // Cleared so a later log call cannot carry this description.
                        Sharh_Save_delete = "";
                        //به روز رسانی فرم قبلی
                        if (Classfrm.F1Form_ER_Khanevar.Visible)
                        {
                            // Refreshes the household list of whichever of the two Classfrm
                            // household forms is in use, so that list reflects the new member.
                            Classfrm.F1Form_ER_Khanevar.dgShow();
                        }
                        else
                        {
                            Classfrm.SForm_ER_Khanevar.dgShow();
                        }

                        //----------------------------------
                        dgcount = 1;
                        // dgcount 1 makes Dgshow, called from Reset, select the last grid row.
                        Reset();

                    }
                    else if (TId.Enabled == false)
                    {

                        // Editing an existing member. The WHERE clause matches code_dy, Id and
                        // household. Setting Flag to 0 releases the mark that Edit set on this
                        // row.
                        ClsFunction.FunQry(false, "update Table_ER_Khanevar_Afrad set NameKol=N'" + SqlText(TnameKol.Text.Trim()) +
                            "' , CodeMelli = N'" + SqlText(TCodemelli.Text.Trim()) + "', DateTavallod = N'" + SqlText(TDateTavallod.Text.Trim()) +
                            "', Flag = '0', Mobile = '" + SqlText(TMobile.Text.Trim()) +
                            "', Nesbat=N'" + ClsFunction.toPersianSQL(TNesbat.Tag.ToString())
                            + "',ShShenasname=N'" + SqlText(TShomareShenasname.Text.Trim()) + "',Tahsilat=N'" +
                            ClsFunction.toPersianSQL(TMizanetahsilat.Tag.ToString()) + "',Jensiat=N'" + CoJensiat.SelectedItem + "',SerialShenasname=N'" + ClsFunction.toPersianSQL(TSerialShenasname.Text.Trim()) + "',Reshteyetahsili=N'" + ClsFunction.toPersianSQL(TReshteyeTahsili.Text.Trim()) +
                            "',Name=N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',NamePedar=N'" + ClsFunction.toPersianSQL(TNamepedar.Text.Trim()) + "',Shoghl=N'" + ClsFunction.toPersianSQL(tShoghl.Tag.ToString()) +
                            "',LastName=N'" + ClsFunction.toPersianSQL(TLastname.Text.Trim()) + "',NameMadar=N'" + ClsFunction.toPersianSQL(TNameMadar.Text.Trim()) + "',VaziatTahol=N'" + CoVaziattahhol.SelectedItem +
                            "',Fot='" + Chfot.Checked + "',DateFot='" + SqlText(Datefot.Text.Trim()) + "',Sarparast='" + ChSarparast.Checked +
                            "' where  code_dy='" + ClsFunction.code_dy + "' and Id='" + SqlText(TId.Text.Trim()) + "' and CodeKhanevar ='" + CodeKhanevar.ToString().Trim() + "'");
                        //مقایسه اطلاعاتی که اصلاح شده است یا خیر
                        String Save_Edit = "";
                        // Each field whose stored value in dtR differs from the editor adds a
                        // "label:new value," piece. Any error while reading dtR is ignored, and
                        // only the pieces built so far are logged.
                        try
                        {
                            // The last row of dtR is the one loaded by TId_TextChanged. For
                            // example, a stored name "Ali" with "Reza" in the box adds the name
                            // label followed by "Reza,".
                            if (dtR.Rows[dtR.Rows.Count - 1]["Name"].ToString() != TName.Text.Trim()) { Save_Edit = "نام:" + TName.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["LastName"].ToString() != TLastname.Text.Trim()) { Save_Edit = Save_Edit + "نام خانوادگی" + TLastname.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["NameMadar"].ToString() != TNameMadar.Text.Trim()) { Save_Edit = Save_Edit + "نام مادر:" + TNameMadar.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["NamePedar"].ToString() != TNamepedar.Text.Trim()) { Save_Edit = Save_Edit + "نام پدر:" + TNamepedar.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["Mobile"].ToString() != TMobile.Text.Trim()) { Save_Edit = Save_Edit + "موبایل:" + TMobile.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["CodeMelli"].ToString() != TCodemelli.Text.Trim()) { Save_Edit = Save_Edit + "کد ملی:" + TCodemelli.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["DateTavallod"].ToString() != TDateTavallod.Text.Trim()) { Save_Edit = Save_Edit + "تاریخ تولد:" + TDateTavallod.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["SerialShenasname"].ToString() != TSerialShenasname.Text.Trim()) { Save_Edit = Save_Edit + "سریال شناسنامه:" + TSerialShenasname.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["ShShenasname"].ToString() != TShomareShenasname.Text.Trim()) { Save_Edit = Save_Edit + "شماره شناسنامه:" + TShomareShenasname.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["Reshteyetahsili"].ToString() != TReshteyeTahsili.Text.Trim()) { Save_Edit = Save_Edit + "رشته تحصیلی:" + TReshteyeTahsili.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["Nesbat"].ToString() != TNesbat.Text.Trim()) { Save_Edit = Save_Edit + "نسبت:" + TNesbat.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["Shoghl"].ToString() != tShoghl.Text.Trim()) { Save_Edit = Save_Edit + "شغل:" + tShoghl.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["Tahsilat"].ToString() != TMizanetahsilat.Text.Trim()) { Save_Edit = Save_Edit + "میزان تحصیلات:" + TMizanetahsilat.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["VaziatTahol"].ToString() != CoVaziattahhol.Text.Trim()) { Save_Edit = Save_Edit + "وضعیت تاهل:" + CoVaziattahhol.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["DateFot"].ToString() != Datefot.Text.Trim()) { Save_Edit = Save_Edit + "تاریخ فوت:" + Datefot.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["Jensiat"].ToString() != CoJensiat.Text.Trim()) { Save_Edit = Save_Edit + "جنسیت:" + CoJensiat.Text.Trim() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["Fot"].ToString() != Chfot.Checked.ToString()) { Save_Edit = Save_Edit + "فوت:" + Chfot.Checked.ToString() + ","; }
                            if (dtR.Rows[dtR.Rows.Count - 1]["Sarparast"].ToString() != ChSarparast.Checked.ToString()) { Save_Edit = Save_Edit + "سرپرست:" + ChSarparast.Checked.ToString() + ","; }
                        }
                        catch { }
                        // An "edit" log line is written only when at least one field changed.
                        if (Save_Edit != "")
                        {
                            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                                      "اصلاح", "دهیاری", Text.Trim(), "", "کد:" + TId.Text + "," + Save_Edit);
                        }
                        Save_Edit = "";
                        //به روز رسانی فرم قبلی
                        if (Classfrm.F1Form_ER_Khanevar.Visible)
                        {
                            // Refreshes the household list of the visible Classfrm form, as after
                            // an insert.
                            Classfrm.F1Form_ER_Khanevar.dgShow();
                        }
                        else
                        {
                            Classfrm.SForm_ER_Khanevar.dgShow();
                        }

                        //----------------------------------
                        dgcount = 0;
                        // dgcount 0 keeps Dgshow from jumping to the last row after an update.
                        Reset();
                    }




                }
            }
        }

        // نمایش سطر انتخاب شده در فیلد هامان موقع که موس روی سطر سبز است چون فرم جنبه مشاهده دارد
        private void Dg_KeyUp(object sender, KeyEventArgs e)
        {
            // The first grid cell holds the row Id. Copying it into TId triggers TId_TextChanged,
            // which loads the row. The error is ignored when no row is current.
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            { }
        }
        /// <summary>
        /// Same as Dg_KeyUp, run on a mouse press so that clicking a row loads it.
        /// </summary>
        private void Dg_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            { }
        }


        /// <summary>
        /// Loads the member whose Id is in TId into the editors. A found row locks every editor and
        /// enables only Edit. An unknown or empty Id clears and unlocks the editors for a new
        /// entry.
        /// </summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {
            // "0" is turned into an empty box. Clearing the text raises this handler again and
            // runs the lookup with an empty Id.
            if (TId.Text.Trim() == "0")
            {
                TId.Text = "";
            }
            else
            {
                // Same query as Dgshow, limited to one Id, so that the display names of the
                // relation, education and job lookups come back with the row.
                dtR = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where (FormName=N'نسبت خانوادگی' and Id= Table_ER_Khanevar_Afrad.Nesbat and code_dy='" + ClsFunction.code_dy + "'))As NesbatTag" +
                    ",(select Name from Table_EP_Tarif where (FormName=N'مدارک تحصیلی' and Id= Table_ER_Khanevar_Afrad.Tahsilat and code_dy='" + ClsFunction.code_dy + "'))As MadarekTag" +
                    ",(select Name from Table_EP_Tarif where (FormName=N'انواع شغل' and Id= Table_ER_Khanevar_Afrad.Shoghl and code_dy='" + ClsFunction.code_dy + "'))As ShoghlTag from Table_ER_Khanevar_Afrad where  CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "' and Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                // Any matching row is loaded, and when there are several the last one is used.
                if (dtR.Rows.Count > 0)
                {
                      TName.Text = dtR.Rows[dtR.Rows.Count - 1]["Name"].ToString();
                      TLastname.Text = dtR.Rows[dtR.Rows.Count - 1]["LastName"].ToString();
                      TNameMadar.Text = dtR.Rows[dtR.Rows.Count - 1]["NameMadar"].ToString();
                      TNamepedar.Text = dtR.Rows[dtR.Rows.Count - 1]["NamePedar"].ToString();
                      TMobile.Text = dtR.Rows[dtR.Rows.Count - 1]["Mobile"].ToString();
                      TCodemelli.Text = dtR.Rows[dtR.Rows.Count - 1]["CodeMelli"].ToString();
                      TDateTavallod.Text = dtR.Rows[dtR.Rows.Count - 1]["DateTavallod"].ToString();
                      TSerialShenasname.Text = dtR.Rows[dtR.Rows.Count - 1]["SerialShenasname"].ToString();
                      TShomareShenasname.Text = dtR.Rows[dtR.Rows.Count - 1]["ShShenasname"].ToString();
                      // Fot and Sarparast are converted with Convert.ToBoolean, so they must hold
                      // values that method accepts.
                      ChSarparast.Checked = Convert.ToBoolean(dtR.Rows[dtR.Rows.Count - 1]["Sarparast"]);
                      Chfot.Checked = Convert.ToBoolean(dtR.Rows[dtR.Rows.Count - 1]["Fot"]);
                      CoJensiat.Text = dtR.Rows[dtR.Rows.Count - 1]["Jensiat"].ToString();
                      // The box shows the lookup name while its Tag keeps the stored Id, the same
                      // pair the Leave handlers and Save use.
                      tShoghl.Text = dtR.Rows[dtR.Rows.Count - 1]["ShoghlTag"].ToString();
                      tShoghl.Tag = dtR.Rows[dtR.Rows.Count - 1]["Shoghl"].ToString();
                      TMizanetahsilat.Text = dtR.Rows[dtR.Rows.Count - 1]["MadarekTag"].ToString();
                      TMizanetahsilat.Tag = dtR.Rows[dtR.Rows.Count - 1]["Tahsilat"].ToString();
                      CoVaziattahhol.Text = dtR.Rows[dtR.Rows.Count - 1]["VaziatTahol"].ToString();
                      // Clearing tt1 first makes tt1_TextChanged run even when the stored relation
                      // Id equals the current text. It then fills TNesbat's name and Tag from that
                      // Id.
                      tt1.Text = "";
                      // Only tt1 gets the relation Id here. TNesbat's text and Tag come from
                      // tt1_TextChanged, not from the row.
                      tt1.Text = dtR.Rows[dtR.Rows.Count - 1]["Nesbat"].ToString();
                    
                      Datefot.Text = dtR.Rows[dtR.Rows.Count - 1]["DateFot"].ToString();
                      TReshteyeTahsili.Text = dtR.Rows[dtR.Rows.Count - 1]["Reshteyetahsili"].ToString();

                    // Rebuilds the full name from the two parts, as the name KeyUp handlers do.
                    TnameKol.Text = TName.Text.Trim() + " " + TLastname.Text.Trim(); 
                    // TId stays enabled while viewing. This marks view or new mode, so the user
                    // can still type another Id and Save would insert rather than update.
                    TId.Enabled = true;
                    TnameKol.Enabled = false;
                    TName.Enabled = false;
                    TLastname.Enabled = false;
                    TNameMadar.Enabled = false;
                    TNamepedar.Enabled = false;
                    TMobile.Enabled = false;
                    TCodemelli.Enabled = false;
                    TReshteyeTahsili.Enabled = false;
                    TDateTavallod.Enabled = false;
                    TSerialShenasname.Enabled = false;
                    TShomareShenasname.Enabled = false;
                    ChSarparast.Enabled = false;
                    Chfot.Enabled = false;
                    CoJensiat.Enabled = false;
                    tShoghl.Enabled = false;
                    TMizanetahsilat.Enabled = false;
                    CoVaziattahhol.Enabled = false;
                    TNesbat.Enabled = false;
                    tt1.Enabled = false;
                    Datefot.Enabled = false;
                    TMobile.Enabled = false;
                    // A loaded row can only be opened for editing. Save stays off until Edit is
                    // confirmed, and Delete is enabled only by Edit.
                    EditButton.Enabled = true;
                    DeleteButton.Enabled = false;
                    NewButton.Enabled = true;
                    SaveButton.Enabled = false;

                }
                else
                {
                    // No row for this Id: every editor is emptied and enabled, and Save is turned
                    // on for a new member.
                    TnameKol.Text = "";
                    TName.Text = "";
                    TLastname.Text = "";
                    TNameMadar.Text = "";
                    TNamepedar.Text = "";
                    TMobile.Text = "";
                    TCodemelli.Text = "";
                    TDateTavallod.Text = "";
                    TSerialShenasname.Text = "";
                    TShomareShenasname.Text = "";
                    ChSarparast.Checked = false;
                    Chfot.Checked = false;
                    CoJensiat.SelectedIndex = 0;
                    tShoghl.Text = "";
                    TMizanetahsilat.Text = "";
                    CoVaziattahhol.SelectedIndex = 0;
                    TNesbat.Text = "";
                    tt1.Clear();
                    Datefot.Text = "";
                    TReshteyeTahsili.Text = "";
                    // TId stays enabled, so a later Save inserts a row. Datefot is not re-enabled
                    // here and stays controlled by Chfot_CheckedChanged.
                    TId.Enabled = true;
                    TnameKol.Enabled = true;
                    TName.Enabled = true;
                    TLastname.Enabled = true;
                    TNameMadar.Enabled = true;
                    TNamepedar.Enabled = true;
                    TMobile.Enabled = true;
                    TCodemelli.Enabled = true;
                    TReshteyeTahsili.Enabled = true;
                    TDateTavallod.Enabled = true;
                    TSerialShenasname.Enabled = true;
                    TShomareShenasname.Enabled = true;
                    ChSarparast.Enabled = true;
                    Chfot.Enabled = true;
                    CoJensiat.Enabled = true;
                    tShoghl.Enabled = true;
                    TMizanetahsilat.Enabled = true;
                    CoVaziattahhol.Enabled = true;
                    TNesbat.Enabled = true;
                    tt1.Enabled = true;
                    TMobile.Enabled = true;
                    EditButton.Enabled = false;
                    DeleteButton.Enabled = false;
                    NewButton.Enabled = true;
                    // Tags are cleared after the texts, so any lookup Tag set while the boxes were
                    // emptied is discarded.
                    SaveButton.Enabled = true;
                    tShoghl.Tag = "";
                    TNesbat.Tag = "";
                    tt1.Text = "";
                    TMizanetahsilat.Tag = "";
                }

            }
        }

        #endregion

        #region  Edit New Delete redio Button
        /// <summary>
        /// Starts a new entry. dgcount 0 keeps the grid from selecting its last row.
        /// </summary>
        private void NewButton_Click(object sender, EventArgs e)
        {
            dgcount = 0;
            Reset();
        }

        private void EditButton_Click(object sender, EventArgs e)
        {
            Edit();
        }
        /// <summary>
        /// Opens the loaded member for editing. A row already marked with Flag 1 is refused as
        /// opened by another user. Otherwise, after confirmation, the row is marked with Flag 1 and
        /// the form switches to edit mode.
        /// </summary>
        public void Edit()
        {
            DataTable dtedit = new DataTable();
            // Flag 1 is set by this method and cleared by the update in Save, so it marks a row
            // that is being edited.
            dtedit = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where   Id='" + SqlText(TId.Text.Trim()) + "' and CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "'");
            if (dtedit.Rows.Count > 0)
            {

                // Shows that the code is open elsewhere, and nothing is unlocked.
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد  " + TId.Text.Trim() + " توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }

            else
            {
                DialogResult result4 = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد " + TId.Text.Trim() + "اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result4 == System.Windows.Forms.DialogResult.Yes)
                {
                    // Marks the row before unlocking the editors, so other sessions running this
                    // check see it as taken.
                    ClsFunction.FunQry(false, "update Table_ER_Khanevar_Afrad set Flag='1' where Id='" + SqlText(TId.Text.Trim()) + "' and CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");
                    // A disabled TId is the edit-mode flag. Save then updates this Id, and
                    // FormClosing refuses to close until a save or reset re-enables it.
                    TId.Enabled = false;
                    TName.Enabled = true;
                    TLastname.Enabled = true;
                    TNameMadar.Enabled = true;
                    TNamepedar.Enabled = true;
                    TMobile.Enabled = true;
                    TCodemelli.Enabled = true;
                    TReshteyeTahsili.Enabled = true;
                    TDateTavallod.Enabled = true;
                    TSerialShenasname.Enabled = true;
                    TShomareShenasname.Enabled = true;
                    ChSarparast.Enabled = true;
                    Chfot.Enabled = true;
                    CoJensiat.Enabled = true;
                    tShoghl.Enabled = true;
                    TMizanetahsilat.Enabled = true;
                    CoVaziattahhol.Enabled = true;
                    TNesbat.Enabled = true;
                    tt1.Enabled = true;
                    Datefot.Enabled = true;
                    TMobile.Enabled = true;
                    EditButton.Enabled = false;
                    DeleteButton.Enabled = true;
                    NewButton.Enabled = false;
                    SaveButton.Enabled = true;
                    // The grid is locked so that clicking another row cannot load different data
                    // into TId during the edit.
                    Dg.Enabled = false;
                }
                // On No, the editors stay locked and focus goes to the name box.
                if (result4 != System.Windows.Forms.DialogResult.Yes)
                {
                    TName.Focus();
                }
            }
        }
        /// <summary>
        /// Deletes the current member only when no row in six other tables refers to it. It then
        /// removes the member's attachments, logs the deletion, refreshes the household list and
        /// resets the form.
        /// </summary>
        public void Delete()
        {
            DataTable dU = new DataTable();
            // In those tables a reference to a member is stored as its Id in a name-type column
            // together with the household code in a last-name-type column. A UNION of the six
            // lookups gives any such reference.
            dU = ClsFunction.FunQry(false, "select Id from Table_ER_Zamin where code_dy='" + ClsFunction.code_dy +
                "' and Name='" + SqlText(TId.Text.Trim()) + "' and LastName='" + CodeKhanevar.ToString().Trim() +
                "' UNION select Id from Table_ER_Amaken_Om where code_dy='" + ClsFunction.code_dy +
                "' and NameMasul='" + SqlText(TId.Text.Trim()) + "' and LastNameMasul='" + CodeKhanevar.ToString().Trim() +
                "' UNION select Id from Table_ER_Amaken_Kh where code_dy='" + ClsFunction.code_dy +
                "' and NameMalekM='" + SqlText(TId.Text.Trim()) + "' and LastNameMalekM='" + CodeKhanevar.ToString().Trim() +
                "' UNION select Id from Table_ER_Zamin_Sanad where code_dy='" + ClsFunction.code_dy +
                "' and LastName='" + CodeKhanevar.ToString().Trim() + "' and Name='" + SqlText(TId.Text.Trim()) +
                "' UNION select Id from Table_ER_Adavat where code_dy='" + ClsFunction.code_dy +
                "' and LastName='" + CodeKhanevar.ToString().Trim() + "' and Name='" + SqlText(TId.Text.Trim()) +
                "' UNION select Id from Table_ER_Parvane where code_dy='" + ClsFunction.code_dy +
                "' and LastName='" + CodeKhanevar.ToString().Trim() + "' and Name='" + SqlText(TId.Text.Trim()) + "' ");
            // Any referencing row blocks the delete and shows the member's code.
            if (dU.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " در فرم های دیگر استفاده شده است و قابل حذف نمیباشد ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {

                // Only an explicit Yes deletes the row.
                DialogResult result3 = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد " + TId.Text.Trim() + " حذف شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result3 != System.Windows.Forms.DialogResult.Yes)
                {
                    return;
                }
                // Table_ER_Khanevar_Afrad
                ClsFunction.FunQry(false, "delete from Table_ER_Khanevar_Afrad where Id='" + SqlText(TId.Text.Trim()) + "' and CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");

                // اگر برای فرد پيوستی از قبل وجود داشته باشد ، حذف پيوست
                ClsFunction.FunQry(false, "delete from Table_P_zamayem where code_dy='" + ClsFunction.code_dy + "' and FrmName=N'" +
                           ClsFunction.toPersianSQL(Text.Trim()) + "' and CodeRadif='" + CodeKhanevar + "/" + SqlText(TId.Text.Trim()) + "'");
                // The editors still hold the deleted member's values, so the log description
                // describes the removed row.
                Sharh_Save_Delete();// شرح درج اطلاعات
                // The log line combines the deleted code with the full description from
                // Sharh_Save_Delete.
                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                         "حذف", "دهیاری", Text.Trim(), "کد:" + TId.Text.Trim() + "," + Sharh_Save_delete, "");
                Sharh_Save_delete = "";
                //به روز رسانی فرم قبلی
                if (Classfrm.F1Form_ER_Khanevar.Visible)
                {
                    Classfrm.F1Form_ER_Khanevar.dgShow();
                }
                else
                {
                    Classfrm.SForm_ER_Khanevar.dgShow();
                }

                //----------------------------------
                dgcount = 0;
                Reset();
            }
        }

        private void deleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }

        #endregion

        #region Button Click

        private void button1_Click(object sender, EventArgs e)
        {
            try
            {
                Classfrm.SForm_EP_F1.Show();
            }
            catch
            {
            }
        }

        #endregion

        /// <summary>
        /// Decides whether the form may close. It asks before discarding a new entry that has any
        /// text, refuses to close while a row is in edit mode, and warns when the household has no
        /// head. It then clears the grid filters and resets the form with CodeKhanevar set to 0.
        /// </summary>
        private void Form_ER_Khanevar_Afrad_FormClosing(object sender, FormClosingEventArgs e)
        {
            // TId and Save both enabled means new-entry mode. While only viewing a loaded row,
            // Save is disabled and this prompt is skipped.
            if (TId.Enabled && SaveButton.Enabled)
            {
                // Only the text boxes are checked. A ticked box or a changed combo selection alone
                // does not trigger the prompt.
                if (TNesbat.Text.Trim() != "" || TName.Text.Trim() != "" || TLastname.Text.Trim() != "" || TShomareShenasname.Text.Trim() != "" ||
                    TCodemelli.Text.Trim() != "" || TDateTavallod.Text.Trim() != "" || TSerialShenasname.Text.Trim() != "" || TNamepedar.Text.Trim() != "" ||
                    TNameMadar.Text.Trim() != "" || TMizanetahsilat.Text.Trim() != "" ||
                    TReshteyeTahsili.Text.Trim() != "" || tShoghl.Text.Trim() != "" || TMobile.Text.Trim() != "")
                {
                    DialogResult rr3 = FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (rr3 != System.Windows.Forms.DialogResult.Yes)
                    {
                        e.Cancel = true;
                        return;
                    }
                }

            }
            // In edit mode the row still carries Flag 1, so closing is refused until the edit is
            // saved.
            if (TId.Enabled == false)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
            }
            else
            {//در صورتی که خانوار 1 نفر سرپرست نداشت
                // With no household set there is nothing to check for a head.
                if (CodeKhanevar != 0)
                {
                    DataTable dtURL = new DataTable();
                    // Finds any member of this household marked as head.
                    dtURL = ClsFunction.FunQry(false, "select Id from Table_ER_Khanevar_Afrad where CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "' and code_dy='" +
                        ClsFunction.code_dy + "' and Sarparast='1'");
                    // No head found: a No cancels the close so a head can be chosen, and a Yes
                    // closes anyway.
                    if (dtURL.Rows.Count < 1)
                    {
                        DialogResult rr4 = FarsiMessageBox.MsgBox.ShowMessage(0, "برای این خانوار سرپرست ثبت نشده است", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (rr4 != System.Windows.Forms.DialogResult.Yes)
                        {
                            e.Cancel = true;
                            return;
                        }
                    }

                }
                // Clears each filter-row cell and the filter condition, so the grid comes back
                // unfiltered. Errors from an unready grid are ignored.
                try
                {
                    for (int ii = 0; ii < Dg.RootTable.Columns.Count; ii++) Dg.FilterRow.Cells[ii].Value = null;
                    Dg.RootTable.FilterCondition = null;
                }
                catch { }
                // Visibility is checked on SForm_ER_Khanevar_F1, while the refresh goes to
                // F1Form_ER_Khanevar.
                if (Classfrm.SForm_ER_Khanevar_F1.Visible)
                {
                    Classfrm.F1Form_ER_Khanevar.dgShow();
                }

                // Reset runs after CodeKhanevar is 0, so its Dgshow call leaves the grid rows
                // alone while the editors are cleared.
                CodeKhanevar = 0;
                Reset();
            }
        }

        /// <summary>
        /// KeyPreview is on, so this runs before the focused control's own KeyDown. Escape closes
        /// through FormClosing, and F2, F8, F4 and F5 act like New, Edit, Save and Delete only
        /// while that toolbar button is enabled.
        /// </summary>
        private void Form_ER_Khanevar_Afrad_KeyDown(object sender, KeyEventArgs e)
        {
            // Closing goes through Form_ER_Khanevar_Afrad_FormClosing, so its prompts and refusals
            // still apply.
            if (e.KeyCode == Keys.Escape)
            {
                Close();
            }
            #region toolstrip botton

            // The field-level F2 handlers run after this one and move focus from tt1 to the
            // relation box.
            if (e.KeyCode == Keys.F2)
            {
                if (NewButton.Enabled == true)
                {
                    dgcount = 0;
                    Reset();
                }
                else { return; }
            }
            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled == true)
                {
                    Edit();
                }
                else { return; }
            }
            // Save is reached the same way as from SaveButton_Click, so both paths behave alike.
            if (e.KeyCode == Keys.F4)
            {
                if (SaveButton.Enabled == true)
                {
                    // Moving focus to the toolbar raises Leave on the box being edited before Save
                    // runs. The relation, education and job lookups therefore fill their Tags
                    // before Save reads them.
                    this.ActiveControl = BindingNavigator1;//برای آنکه باetnterاشتباه ثبت نشود
                    SaveButton.Select();
                    Save();
                }
                else { return; }
            }
            if (e.KeyCode == Keys.F5)
            {
                if (DeleteButton.Enabled == true)
                {
                    Delete();
                }
                else { return; }
            }
            #endregion
        }
        #region sarparast
        /// <summary>
        /// Enter or Down moves from the head box to the death box, and Up goes back to the mobile
        /// box.
        /// </summary>
        private void ChSarparast_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return | e.KeyCode == Keys.Down)
            {
                Chfot.Focus();
            }
            if (e.KeyCode == Keys.Up)
            {
                TMobile.Focus();
            }
        }
        #endregion

        #region ////////////////////////////////////////ButtonClick toolstrip//////////////////////////////////////
        /// <summary>
        /// The toolbar Save button. It takes focus away from the editor first, as the F4 path does.
        /// </summary>
        private void SaveButton_Click(object sender, EventArgs e)
        {
            // Taking focus from the current editor runs its Leave lookup before Save checks the
            // Tags.
            this.ActiveControl = BindingNavigator1;//برای آنکه باetnterاشتباه ثبت نشود
            SaveButton.Select();
            Save();
        }

        #endregion

        /// <summary>
        /// Keeps the death date in step with the death box. Ticking it enables the date and gives
        /// it the light yellow colour used for required boxes, and unticking it empties and
        /// disables the date.
        /// </summary>
        private void Chfot_CheckedChanged(object sender, EventArgs e)
        {
            // The colour set here matches the required boxes in the designer.
            if (Chfot.Checked)
            {
                Datefot.BackColor = System.Drawing.Color.LemonChiffon;
                Datefot.Enabled = true;

            }
            // Emptying the date on untick means Save never stores a death date for a living
            // member.
            if (Chfot.Checked == false)
            {
                Datefot.Text = "";
                Datefot.Enabled = false;
                Datefot.BackColor = System.Drawing.Color.White;

            }

        }

        /// <summary>
        /// Shows the national code in the required-field colour while it is empty, and in white
        /// once it has text.
        /// </summary>
        private void TCodemelli_TextChanged(object sender, EventArgs e)
        {
            if (String.IsNullOrEmpty(TCodemelli.Text.Trim()))
            {
                TCodemelli.BackColor = System.Drawing.Color.LemonChiffon;
            }
            else
            {
                TCodemelli.BackColor = System.Drawing.Color.White;
            }
        }

        #region ShSave_Delete
        /// <summary>
        /// Builds the free-text description that the insert and delete log lines carry, from the
        /// current editor values. The fixed part is always written, and optional fields are
        /// appended only when they are not empty.
        /// </summary>
        public void Sharh_Save_Delete()//شرح ذثبت و به روز رسانی
        {
            // Gender and marital status are written from the selected combo items, so the text
            // depends on how those items turn into strings.
            Sharh_Save_delete = " نام " + TName.Text.Trim() + ",نام خانوادگی" + TLastname.Text.Trim() + ",کد ملی:" + TCodemelli.Text.Trim() + ",تاریخ تولد:" + TDateTavallod.Text.Trim() + ", نسبت:" + TNesbat.Text.Trim() + ", شماره شناسنامه:" + TShomareShenasname.Text.Trim() + ",جنسیت:" + CoJensiat.SelectedItem + ",وضعیت تاهل:" + CoVaziattahhol.SelectedItem;
            // Each optional piece ends with a comma. For example, a mobile of 9121234567 adds the
            // mobile label, then 9121234567 and a comma.
            if (TMobile.Text.Trim() != "") Sharh_Save_delete = Sharh_Save_delete + "موبایل:" + TMobile.Text.Trim() + ",";
            if (TMizanetahsilat.Text.Trim() != "") Sharh_Save_delete = Sharh_Save_delete + "میزان تحصیلات:" + TMizanetahsilat.Text.Trim() + ",";
            if (TSerialShenasname.Text.Trim() != "") Sharh_Save_delete = Sharh_Save_delete + "سریال شناسنامه:" + TSerialShenasname.Text.Trim() + ",";
            if (TReshteyeTahsili.Text.Trim() != "") Sharh_Save_delete = Sharh_Save_delete + "رشته تحصیلی:" + TReshteyeTahsili.Text.Trim() + ",";
            if (TNamepedar.Text.Trim() != "") Sharh_Save_delete = Sharh_Save_delete + "نام پدر:" + TNamepedar.Text.Trim() + ",";
            if (tShoghl.Text.Trim() != "") Sharh_Save_delete = Sharh_Save_delete + "شغل:" + tShoghl.Text.Trim() + ",";
            if (TNameMadar.Text.Trim() != "") Sharh_Save_delete = Sharh_Save_delete + "نام مادر:" + TNameMadar.Text.Trim() + ",";
            // The head flag is added only when ticked, with no trailing comma.
            if (ChSarparast.Checked) Sharh_Save_delete += "سرپرست:بله";

        }
        #endregion

        #region LEAVE
        /// <summary>
        /// Turns typed relation text into a lookup Id when leaving the box without one. Exactly one
        /// active match fills the name and Tag. Several matches open the picker, and none shows an
        /// error and keeps focus here.
        /// </summary>
        private void TNesbat_Leave(object sender, EventArgs e)
        {
            // The lookup runs only when there is text but no Tag, so a value already chosen
            // through tt1 or the picker is not searched again.
            if (TNesbat.Text.Trim() != "" && TNesbat.Tag.ToString().Trim() == "")
            {
                DataTable dtGET = new DataTable();
                // LIKE with % on both sides matches the text anywhere in the name, among active
                // rows (Gheyrefaal 0) of the relation category.
                dtGET = ClsFunction.FunQry(false, " select Name,Id from Table_EP_Tarif where FormName =N'نسبت خانوادگی' and Gheyrefaal='0' and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(TNesbat.Text.Trim()) + "%' ");
                // One match fills TNesbat and its Tag, and also tt1. That write raises
                // tt1_TextChanged, which loads the same Id again.
                if (dtGET.Rows.Count == 1)
                {
                    TNesbat.Text = dtGET.Rows[dtGET.Rows.Count - 1]["Name"].ToString();
                    TNesbat.Tag = dtGET.Rows[dtGET.Rows.Count - 1]["Id"].ToString();
                    tt1.Text = dtGET.Rows[dtGET.Rows.Count - 1]["Id"].ToString();

                }
                // Several matches open the picker with formtype 16 for the user to choose, then
                // return focus to the relation box.
                if (dtGET.Rows.Count > 1)
                {
                    Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                                  انتخاب انواع نسبت";
                    Classfrm.SForm_EP_F1.Text = "انتخاب انواع نسبت";
                    // 16 selects the picker list used for relations. The handlers use 14 for
                    // education and 15 for jobs, and F1 uses 1, 2 and 3.
                    Classfrm.SForm_EP_F1.formtype = 16;//16اطلاعاتی که از جدول بیرون کشیده میشود
                    Classfrm.SForm_EP_F1.ShowDialog();
                    TNesbat.Focus();
                }
                // No match: error, focus stays here, and the method returns with the Tag still
                // empty, so Save refuses the record.
                if (dtGET.Rows.Count < 1)
                {
                    if (TNesbat.Text.Trim() != "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نسبت را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TNesbat.Focus();
                        return;
                    }
                }
                // A box left empty also has its Tag cleared.
                if (TNesbat.Text.Trim() == "")
                {
                    TNesbat.Tag = "";
                }

            }
        }

        /// <summary>
        /// Same resolve-on-leave flow as TNesbat_Leave for education levels. One match fills the
        /// name and Tag, several open picker list 14, and none shows an error and keeps focus.
        /// </summary>
        private void TMizanetahsilat_Leave(object sender, EventArgs e)
        {
            if (TMizanetahsilat.Text.Trim() != "" && TMizanetahsilat.Tag.ToString().Trim() == "")
            {
                DataTable dtGET = new DataTable();
                dtGET = ClsFunction.FunQry(false, " select Name,Id from Table_EP_Tarif where FormName =N'مدارک تحصیلی' and Gheyrefaal='0' and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(TMizanetahsilat.Text.Trim()) + "%' ");
                if (dtGET.Rows.Count == 1)
                {
                    TMizanetahsilat.Text = dtGET.Rows[dtGET.Rows.Count - 1]["Name"].ToString();
                    TMizanetahsilat.Tag = dtGET.Rows[dtGET.Rows.Count - 1]["Id"].ToString();

                }
                if (dtGET.Rows.Count > 1)
                {
                    Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                                         انتخاب انواع مدارک تحصیلی";
                    Classfrm.SForm_EP_F1.Text = "انتخاب انواع مدارک تحصیلی";
                    Classfrm.SForm_EP_F1.formtype = 14;//14اطلاعاتی که از جدول بیرون کشیده میشود
                    Classfrm.SForm_EP_F1.ShowDialog();
                    TMizanetahsilat.Focus();
                }
                if (dtGET.Rows.Count < 1)
                {
                    if (TMizanetahsilat.Text.Trim() != "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا میزان تحصیلات را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TMizanetahsilat.Focus();
                        return;
                    }
                }
                if (TMizanetahsilat.Text.Trim() == "")
                {
                    TMizanetahsilat.Tag = "";
                }

            }
        }

        /// <summary>
        /// Same resolve-on-leave flow as TNesbat_Leave for jobs. One match fills the name and Tag,
        /// several open picker list 15, and none shows an error and keeps focus.
        /// </summary>
        private void tShoghl_Leave(object sender, EventArgs e)
        {
            if (tShoghl.Text.Trim() != "" && tShoghl.Tag.ToString().Trim() == "")
            {
                DataTable dtGET = new DataTable();
                dtGET = ClsFunction.FunQry(false, " select Name,Id from Table_EP_Tarif where FormName =N'انواع شغل' and Gheyrefaal='0' and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(tShoghl.Text.Trim()) + "%' ");
                if (dtGET.Rows.Count == 1)
                {
                    tShoghl.Text = dtGET.Rows[dtGET.Rows.Count - 1]["Name"].ToString();
                    tShoghl.Tag = dtGET.Rows[dtGET.Rows.Count - 1]["Id"].ToString();

                }
                if (dtGET.Rows.Count > 1)
                {
                    Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                                     انتخاب انواع شغل";
                    Classfrm.SForm_EP_F1.Text = "انتخاب انواع شغل";
                    Classfrm.SForm_EP_F1.formtype = 15;//15اطلاعاتی که از جدول بیرون کشیده میشود
                    Classfrm.SForm_EP_F1.ShowDialog();
                    tShoghl.Focus();
                }
                if (dtGET.Rows.Count < 1)
                {
                    if (tShoghl.Text.Trim() != "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نوع شغل را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        tShoghl.Focus();
                        return;
                    }
                }
                if (tShoghl.Text.Trim() == "")
                {
                    tShoghl.Tag = "";
                }

            }
        }

        #endregion

        #region keyUP
        private void TNesbat_KeyUp(object sender, KeyEventArgs e)
        {

        }

        /// <summary>
        /// Any key that may change the text empties the Tag, so the Leave handler searches again
        /// and the stored Id matches the shown name.
        /// </summary>
        private void TMizanetahsilat_KeyUp(object sender, KeyEventArgs e)
        {
            // Enter, arrows, F12 and F2 are left out, so moving through the form does not drop a
            // chosen Id.
            if (e.KeyCode != Keys.Return && e.KeyCode != Keys.Down && e.KeyCode != Keys.Up && e.KeyCode != Keys.Right && e.KeyCode != Keys.Left && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2)
                TMizanetahsilat.Tag = "";
        }

        /// <summary>
        /// Same Tag reset as TMizanetahsilat_KeyUp, here for the job box.
        /// </summary>
        private void tShoghl_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return && e.KeyCode != Keys.Down && e.KeyCode != Keys.Up && e.KeyCode != Keys.Right && e.KeyCode != Keys.Left && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2)
                tShoghl.Tag = "";
        }
        #endregion

        #region
        /// <summary>
        /// Enter or Down moves to the death date when it is enabled. Otherwise focus goes to the
        /// toolbar, so the next key cannot act in an editor. Up goes back to the head box.
        /// </summary>
        private void Chfot_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return | e.KeyCode == Keys.Down)
            {
                // Datefot is enabled only while Chfot is ticked, so exactly one of the two
                // branches runs.
                if (Datefot.Enabled == true) Datefot.Focus();
                if (Datefot.Enabled == false)
                {
                    SaveButton.Select();
                    this.ActiveControl = BindingNavigator1;
                }


            }
            if (e.KeyCode == Keys.Up)
            {
                ChSarparast.Focus();
            }
        }

        /// <summary>
        /// Enter or Down from the death date moves focus to the toolbar. F2 behaves as in the other
        /// boxes and lands on the relation box after the form-level reset.
        /// </summary>
        private void Datefot_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return | e.KeyCode == Keys.Down)
            {
                this.ActiveControl = BindingNavigator1;
            }
            if (e.KeyCode == Keys.F2 & NewButton.Enabled == true)
            {
                TNesbat.Focus();
                e.Handled = true;
            }
        }

        #endregion

        /// <summary>
        /// Writes the grid's current contents to an .xlsx file the user chooses. If the export
        /// throws, the method returns without a message. It then opens the file only when a row in
        /// Table_TanZimat_deh has ShowExcel 1.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            string fileName = string.Empty;
            // The form title becomes the suggested file name, and the only file filter is .xlsx.
            System.Windows.Forms.SaveFileDialog sf = new System.Windows.Forms.SaveFileDialog();
            sf.Filter = "Excel files |*.xlsx";
            sf.FilterIndex = 2;
            sf.RestoreDirectory = true;
            sf.FileName = this.Text;
            if (sf.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                fileName = sf.FileName;

                // ClsFunction.GetDataSetFromJanusGridEx turns the grid into a data set for
                // CreateExcelFile.
                try
                {
                    CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""),fileName);

                }
                catch (Exception) { return; }

                // Errors from the settings query or from opening the file are ignored, and the
                // file stays saved.
                try
                {
                    DataTable dtEx = new DataTable();
                    // Any row with ShowExcel 1 opens the file with its default program.
                    dtEx = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dtEx.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(fileName);
                    }
                }
                catch { }
            }
        }


        //---------------------- پیوست مدارک ---------------------
        private void PrintToolStripButton_Click(object sender, EventArgs e)
        {
            // Prepares the shared Miritor.set_data for the attachment dialog and then shows it
            // modally. The dialog gets the dehyari code, this form's title, the "household/member"
            // key and flags for the current mode.
            Miritor.set_data.code_dy = ClsFunction.code_dy.Trim();
            Miritor.set_data.FrmName = this.Text.Trim();
            // With no Id there is no key, and HasId false passes that on to the dialog.
            if (TId.Text.Trim() == "")
            {
                Miritor.set_data.CodeRadif =  "" ;
                Miritor.set_data.HasId = false;
                Miritor.set_data.OnlyShow = false;
            }
            else
            {
                // The key is CodeKhanevar, a slash and the member Id, for example "12/3". Delete
                // uses the same key when it removes Table_P_zamayem rows.
                Miritor.set_data.CodeRadif = CodeKhanevar + "/" + TId.Text.Trim();
                Miritor.set_data.HasId = true;
                // An enabled Edit button means a stored row is only being viewed, so the dialog
                // opens in view-only mode.
                if (EditButton.Enabled)
                {
                    Miritor.set_data.OnlyShow = true;
                }
                else
                {
                    Miritor.set_data.OnlyShow = false;
                }
                // An enabled TId means view or new mode. HasRecordInDb is true only in edit mode,
                // when TId is disabled.
                if (TId.Enabled)
                {
                    Miritor.set_data.HasRecordInDb = false;
                }
                else
                {
                    Miritor.set_data.HasRecordInDb = true;
                }
            }
            //هیچ شرحی برای این فرم تعریف نشده است
            Miritor.set_data.sharh = "";
            // Shows the dialog modally, after every field of set_data has been set for this call.
            Miritor.set_data.SFormZamayem.ShowDialog();
        }
        //-----------اگر فید مربوط به ایجاد کد بود توسط تابع زیر خوانده شود
        string idafradForZamayem;
        /// <summary>
        /// Inserts the current editors as a new row under the next Id from MaxId and switches the
        /// form to edit mode for that row, as Edit does. It then passes the new key to
        /// Miritor.set_data so attachments can be stored against it.
        /// </summary>
        public void CreateCodeForZamayem()
        {
            // The Id is kept in idafradForZamayem so that the same value goes into the insert,
            // into TId and into the attachment key.
            idafradForZamayem = ClsFunction.MaxId(" Table_ER_Khanevar_Afrad ", TId.Text.Trim(), " and CodeKhanevar='" + CodeKhanevar.ToString().Trim() + "'");
            // Same column mapping as the insert in Save, with lookup Ids from the Tags, except
            // that NameKol is not written.
            ClsFunction.FunQry(false, "insert into Table_ER_Khanevar_Afrad  (Id,CodeMelli,CodeKhanevar,code_dy,DateTavallod,Mobile,Nesbat,ShShenasname,Tahsilat, Jensiat," +
                           "SerialShenasname,Reshteyetahsili,Name,NamePedar,Shoghl,LastName,NameMadar,VaziatTahol,Fot,DateFot,Sarparast) values('" + idafradForZamayem +
                           "',N'" + SqlText(TCodemelli.Text.Trim()) + "',N'" + CodeKhanevar + "',N'" + ClsFunction.code_dy + "','" + SqlText(TDateTavallod.Text.Trim()) + "','" + SqlText(TMobile.Text.Trim()) +
                           "',N'" + ClsFunction.toPersianSQL(TNesbat.Tag.ToString()) +
                           "','" + SqlText(TShomareShenasname.Text.Trim()) + "',N'" +
                           ClsFunction.toPersianSQL(TMizanetahsilat.Tag.ToString()) + "',N'" + CoJensiat.SelectedItem + "',N'" + SqlText(TSerialShenasname.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TReshteyeTahsili.Text.Trim()) +
                           "',N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TNamepedar.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(tShoghl.Tag.ToString()) +
                           "',N'" + ClsFunction.toPersianSQL(TLastname.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TNameMadar.Text.Trim()) + "',N'" + CoVaziattahhol.SelectedItem +
                           "','" + Chfot.Checked + "','" + SqlText(Datefot.Text.Trim()) + "','" + ChSarparast.Checked + "')");
            // TId is written first and then disabled. Its TextChanged lookup finds the new row and
            // locks the editors, and the lines below unlock them again for editing.
            TId.Text = idafradForZamayem;
            // A disabled TId makes the next Save update this row, and FormClosing refuses to close
            // until it is saved.
            TId.Enabled = false;
            TName.Enabled = true;
            TLastname.Enabled = true;
            TNameMadar.Enabled = true;
            TNamepedar.Enabled = true;
            TMobile.Enabled = true;
            TCodemelli.Enabled = true;
            TReshteyeTahsili.Enabled = true;
            TDateTavallod.Enabled = true;
            TSerialShenasname.Enabled = true;
            TShomareShenasname.Enabled = true;
            ChSarparast.Enabled = true;
            Chfot.Enabled = true;
            CoJensiat.Enabled = true;
            tShoghl.Enabled = true;
            TMizanetahsilat.Enabled = true;
            CoVaziattahhol.Enabled = true;
            TNesbat.Enabled = true;
            Datefot.Enabled = true;
            TMobile.Enabled = true;
            EditButton.Enabled = false;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            SaveButton.Enabled = true;
            Dg.Enabled = false;
            //---------------
            Miritor.set_data.CodeRadif = CodeKhanevar + "/" + TId.Text.Trim();
            Miritor.set_data.HasId = true;
            Miritor.set_data.HasRecordInDb = true;
        }
        //-----------------------------------
        #region TName_KeyUp
        private void TName_KeyUp(object sender, KeyEventArgs e)
        {
            // Rebuilds the full name as "first last" on every key release. An empty last name
            // leaves a trailing space.
            TnameKol.Text = TName.Text.Trim() + " " + TLastname.Text.Trim();
        }

        /// <summary>
        /// Same full-name rebuild as TName_KeyUp, run from the last-name box.
        /// </summary>
        private void TLastname_KeyUp(object sender, KeyEventArgs e)
        {
            TnameKol.Text = TName.Text.Trim() + " " + TLastname.Text.Trim();
        }

        #endregion

        #region jensiat
        /// <summary>
        /// Picks the gender from the relation name. Female kinship words select the second combo
        /// item (index 1), and male ones select the first (index 0). Any other relation leaves the
        /// gender as it is.
        /// </summary>
        private void TNesbat_TextChanged(object sender, EventArgs e)
        {
            // Only exact matches after trimming count, so a name with extra words selects nothing.
            if (TNesbat.Text.Trim() == "خواهر" | TNesbat.Text.Trim() == "مادر" | TNesbat.Text.Trim() == "دختر" | TNesbat.Text.Trim() == "مادر بزرگ" | TNesbat.Text.Trim() == "عمه" | TNesbat.Text.Trim() == "خاله" | TNesbat.Text.Trim() == "عروس") CoJensiat.SelectedIndex = 1;
            if (TNesbat.Text.Trim() == "برادر" | TNesbat.Text.Trim() == "پدر" | TNesbat.Text.Trim() == "پسر" | TNesbat.Text.Trim() == "پدر بزرگ" | TNesbat.Text.Trim() == "عمو" | TNesbat.Text.Trim() == "دایی" | TNesbat.Text.Trim() == "داماد") CoJensiat.SelectedIndex = 0;
        }

        /// <summary>
        /// F1 in the relation-code box opens picker list 1, the same relation list as F1 in the
        /// relation box.
        /// </summary>
        private void tt1_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "                                    انتخاب انواع نسبت";
                Classfrm.SForm_EP_F1.Text = "انتخاب انواع نسبت";
                Classfrm.SForm_EP_F1.formtype = 1;
                Classfrm.SForm_EP_F1.ShowDialog();
            }
        }

        /// <summary>
        /// Resolves the relation code typed in tt1. ClsFunction.Val of the text is looked up among
        /// the active relation rows, a match fills TNesbat's Tag with the Id and its text with the
        /// name, and no match empties both.
        /// </summary>
        private void tt1_TextChanged(object sender, EventArgs e)
        {
            DataTable dtt = new DataTable();
            // For example, typing 3 loads the active relation whose Id is 3. Its name then raises
            // TNesbat_TextChanged, which may set the gender.
            dtt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where  Id='" + ClsFunction.Val(tt1.Text).ToString() + "' and  FormName=N'" + ClsFunction.toPersianSQL("نسبت خانوادگی") + "' and Gheyrefaal='0' and code_dy='" + ClsFunction.code_dy + "' ");
            if (dtt.Rows.Count > 0)
            {
                TNesbat.Tag = dtt.Rows[0][0].ToString().Trim();
                TNesbat.Text = dtt.Rows[0][1].ToString().Trim();
            }
            else
            {
                // Clearing both keeps the text and Tag of the relation box in agreement, so Save's
                // empty-Tag check catches a code that is wrong.
                TNesbat.Text = "";
                TNesbat.Tag = "";
            }
        }
        #endregion

       
    }
}
