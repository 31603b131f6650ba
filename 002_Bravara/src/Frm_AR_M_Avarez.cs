/*
 * Manages two linked sets of records for the current ClsFunction.code_dy: rows of
 * Table_AR_M_Avarez on the first tab of tab1 and, for the row picked there, rows of
 * Table_AR_M_Avarez_nahvemohasebe on the second tab. Picking a grid row copies its first cell into
 * the hidden TId or TIdD box, and that box's TextChanged handler loads the record into the editors
 * and decides which toolbar buttons work. Double-clicking a first-tab row stores its id in
 * CodeAvarez and moves to the second tab, whose queries all filter on CodeAvarez. New, Edit, Save
 * and Delete, from the toolbar or F2/F8/F4/F5, dispatch on tab1.SelectedTabIndex, and
 * NewButton.Enabled tells Save whether to insert or update. Inserts, deletes and updates that
 * change a field are each passed to ClsFunction.Amalkard, and closing only hides and resets the
 * form.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using FarsiMessageBox;
using fensaro;
using DevComponents.DotNetBar;
using System.Drawing.Imaging;
using System.Drawing.Printing;

namespace Bravara
{
    public partial class Frm_AR_M_Avarez : Form
    {
        /// <summary>
        /// Only builds the controls; no data is loaded here, because the Shown handler does the
        /// first load.
        /// </summary>
        public Frm_AR_M_Avarez()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Runs when the form is first shown; after that, closing only hides the form, so later
        /// reopenings depend on the reset done in FormClosing instead.
        /// </summary>
        private void Frm_AR_M_Avarez_Shown(object sender, EventArgs e)
        {
            #region amalkard
            // The time argument is built from unpadded parts, so 9 hours, 5 minutes and 7 seconds
            // gives "9:5:7"; the date is the Shamsi form of Classfrm.dRemoteDate from
            // ClsFunction.MiladiToShamsi.
            ClsFunction.Amalkard(ClsFunction.IdKarbar,
                         ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                         Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری",
                         this.Text.Trim(), "", "");
            #endregion
            // dgcount 0 makes both grid refreshes take the branch that does not jump to the last
            // row.
            dgcount = 0;
            tab1.SelectedTabIndex = 0;


            // Both lists are reset here; CodeAvarez is still 0 at this point, so the second grid
            // is queried for CodeAvarez '0'.
            ResetAvarez();
            ResetNahve();

        }

        /// <summary>
        /// Puts the first tab into its "new record" state: clears the grid filter, empties the
        /// editors through TId, rebinds the grid and enables New and Save while disabling Edit and
        /// Delete.
        /// </summary>
        public void ResetAvarez()
        {
            try
            {
                // Wrapped in try so that a failure in clearing the filter does not stop the rest
                // of the reset.
                Dg.RootTable.FilterCondition = null;
            }
            catch { }

            // Setting " " and then "" makes TId.Text change twice, so TId_TextChanged runs even
            // when TId was already empty; with an empty id its query finds no row and the editors
            // are cleared and enabled.
            TId.Text = " ";
            TId.Text = "";
            TId.Enabled = true;
            DgshowAvarez();
            Dg.Enabled = true;
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveButton.Enabled = true;
            // Shows the second tab again; EditAvarez hides it while a record is being edited, and
            // FormClosing refuses to close while either tab is hidden.
            tab1.Tabs[1].Visible = true;
            TName.Focus();

        }
        /// <summary>
        /// Loads the first tab's grid with every Table_AR_M_Avarez row of the current code_dy,
        /// ordered by Id, and then picks the grid's current row from dgcount.
        /// </summary>
        public void DgshowAvarez()
        {
            string sqltxt = "";
            
            // ClsFunction.code_dy needs at least two characters here, or Substring throws; with
            // the prefix "04" only rows whose Active column is 'true' are listed.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                sqltxt = "  and  Active='true'  ";
            }
            // For the same "04" prefix a fixed list of names is set to Active='0' on every
            // refresh, which the filter built above then leaves out of the grid.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
                ClsFunction.FunQry(false, "update Table_AR_M_Avarez set Active='0' where (Name=N'عوارض صدور پروانه ساختمانی المثنی' or Name=N'عوارض ایجاد درب اضافی' or Name=N'عوارض الحاق به محدوده روستا' or Name=N'عوارض تغییر کاربری اراضی' or Name=N'عوارض فعالیت های فصلی و دائم' or Name=N'عوارض سطح روستا' or Name=N'جریمه تخلیه نخاله' or Name=N'عوارض خدمات مدیریت پسماندها غیر مسکونی' or Name=N'پلاک کوبی مسکونی' or Name=N'پلاک کوبی غیر مسکونی' or Name=N'عوارض اخذ مجوز تاکسی تلفنی' or Name=N'خدمات تصاویر دوربین های مداربسته' or Name=N'عوارض بازدید و کارشناسی خارج از حریم طرح هادی'  or Name=N'عوارض توسعه فضای سبز') ");
            DataTable dt = new DataTable();
            // Ordering by Id puts a row inserted with a new MaxId value at the end, which is what
            // the dgcount == 1 branch below selects.
            dt = ClsFunction.FunQry(false, "select *  from Table_AR_M_Avarez where code_dy='" + ClsFunction.code_dy + "' " + sqltxt + " order by Id");
            try
            {
                // Clearing the source is attempted inside try; any failure is ignored and the new
                // table is bound anyway.
                Dg.DataSource = null;
            }
            catch (Exception) { }
            Dg.DataSource = dt;
            // The grid is read-only; all edits go through the boxes below it and reach the table
            // by SQL.
            Dg.RootTable.AllowEdit = InheritableBoolean.False;
            // To Get Last Row 
            if (dgcount == 1)
            {
                try
                {
                    // dgcount 1 is set by SaveAvarez after an insert or update, so the grid lands
                    // on its last row, RowCount - 1; an empty grid throws and is ignored.
                    Dg.Row = Dg.RowCount - 1;
                }
                catch (Exception) { }
            }
            // dgcount 0 comes from the Shown handler, F2, delete and close.
            if (dgcount == 0)
            {
                try
                {
                    Dg.Row = -3;
                }
                catch (Exception) { }
            }

        }


        /// <summary>
        /// Puts the second tab into its "new record" state, the same way ResetAvarez does for the
        /// first tab, and re-shows the first tab that EditNahve or BFormol_Click may have hidden.
        /// </summary>
        public void ResetNahve()
        {
            try
            {
                DgNahve.RootTable.FilterCondition = null;
            }
            catch { }

            // The " " then "" pair forces TIdD_TextChanged to run, so the date, amount and text
            // boxes are cleared and enabled even if TIdD was already empty.
            TIdD.Text = " ";
            TIdD.Text = "";
            TIdD.Enabled = true;
            DgNahve.Enabled = true;
            dgshowNahve();
            NewButton.Enabled = true;
            EditButton.Enabled = false;
            DeleteButton.Enabled = false;
            tab1.Tabs[0].Visible = true;

            TDateSodur.Focus();

        }
        /// <summary>
        /// Lists the Table_AR_M_Avarez_nahvemohasebe rows of the current code_dy that belong to
        /// CodeAvarez, ordered by DateSodur; with CodeAvarez 0 the query asks for CodeAvarez '0'.
        /// </summary>
        public void dgshowNahve()
        {
            
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select * from Table_AR_M_Avarez_nahvemohasebe where code_dy='" + ClsFunction.code_dy + "' and CodeAvarez='" + CodeAvarez + "' order by DateSodur");
            try
            {
                DgNahve.DataSource = null;
            }
            catch (Exception) { }
            DgNahve.DataSource = dt;
            DgNahve.RootTable.AllowEdit = InheritableBoolean.False;
            // To Get Last Row 
            if (dgcount == 1)
            {
                try
                {
                    // The same dgcount flag as the first grid is read here, so a save on either
                    // tab also decides where this grid lands.
                    DgNahve.Row = DgNahve.RowCount - 1;
                }
                catch (Exception) { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgNahve.Row = -3;
                }
                catch (Exception) { }
            }

        }
        /// <summary>
        /// Unlike F2, this button does not set dgcount, so the next grid refresh keeps whatever
        /// dgcount the last save or delete left.
        /// </summary>
        private void NewButton_Click(object sender, EventArgs e)
        {
            if (tab1.SelectedTabIndex == 0)
                ResetAvarez();
            if (tab1.SelectedTabIndex == 1)
                ResetNahve();
        }

        private void SaveButton_Click(object sender, EventArgs e)
        {
            // Focus is moved to the toolbar before any field is read, so the box being typed in
            // loses focus and its Leave and Validating handling runs first.
            this.ActiveControl = BindingNavigator1;
            SaveButton.Select();
            if (tab1.SelectedTabIndex == 0)
                SaveAvarez();
            if (tab1.SelectedTabIndex == 1)
                SaveNahve();
            

        }
        #region save
        /// <summary>
        /// Validates the first-tab fields, asks for confirmation, and then inserts or updates one
        /// Table_AR_M_Avarez row depending on NewButton.Enabled, ending in ResetAvarez with dgcount
        /// 1.
        /// </summary>
        public void SaveAvarez()
        {
            // TName is the only required text box; an empty or all-space name stops the save
            // before any query runs.
            if (string.IsNullOrEmpty(TName.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا");
                TName.Focus();
            }
           
            else if (CoMablagh.SelectedIndex == -1)
            {
                // CoMablagh must have an item selected, because both the insert and the update
                // below call SelectedItem.ToString().
                MsgBox.ShowMessage(0, "لطفا مبلغ عوارض را انتخاب نمائید", "خطا");
                CoMablagh.Focus();
            }
                 
            else
            {
                #region کنترل های ورشی
                //کنترل نام تکراری
                DataTable dt = new DataTable();
                // The duplicate-name check skips the row whose Id equals TId, so editing a record
                // without renaming it passes; for a new record TId is empty and every row with the
                // same name in this code_dy counts.
                dt = ClsFunction.FunQry(false, "select Id from Table_AR_M_Avarez where  Name = N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "' and Id <>'" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dt.Rows.Count > 0)
                {
                    MsgBox.ShowMessage(0, "نام فوق قبلا ثبت شده است", "خطا");
                    TName.Focus();
                }
                #endregion
                #region کنترلهای قبل از ثبت
                else
                {
                    DialogResult dlgresult;
                    dlgresult = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (dlgresult == DialogResult.Yes)
                    {
                        // The checkbox is stored as the text "0" or "1" in the Arzesh column,
                        // which TId_TextChanged later reads back with Convert.ToBoolean.
                        string arzesh = "0";
                        if (ChSaken.Checked)
                            arzesh = "1";

                        // Insert path: NewButton is enabled except while a record is being edited,
                        // and ResetAvarez at the end turns it back on, so the update block below
                        // is skipped after an insert.
                        if (NewButton.Enabled == true)
                        {
                            #region insert
                            // The new Id is whatever ClsFunction.MaxId returns for the table, and
                            // the row is stored with Flag '0' so that EditAvarez will accept it.
                            ClsFunction.FunQry(false, " insert into Table_AR_M_Avarez(Id,code_dy,Name,Sharh,IdHesab,NoeMablagh,Flag,Arzesh)values('" + ClsFunction.MaxId("Table_AR_M_Avarez", "", "") + "','" + ClsFunction.code_dy + "',N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TIdhesab.Text.Trim()) + "','" + ClsFunction.toPersianSQL(CoMablagh.SelectedItem.ToString()) + "','0','" + arzesh + "')  ");
                            // The log text must be built just before the log call and cleared
                            // right after, because the builder appends to the field with +=.
                            Sharh_Save_DeleteAvarez();
                            // The logged code is MaxId minus one, taken after the insert, which
                            // the code treats as the Id of the row just inserted.
                            ClsFunction.Amalkard(ClsFunction.IdKarbar,
                                      ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                                      Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری",
                                      this.Text.Trim(), "کد:" + (Convert.ToInt32(ClsFunction.MaxId("Table_AR_M_Avarez", "", "")) -1) + "," + Sharh_save_deleteAvarez, "");
                            Sharh_save_deleteAvarez = "";
                            dgcount = 1;  // for go to last row in datagrid
                            ResetAvarez();
                            #endregion
                        }

                        //Edit
                        if (NewButton.Enabled == false)
                        {
                            #region update
                            // Update path, reached after EditAvarez: writes every field back and
                            // sets Flag back to '0', releasing the mark EditAvarez set on this Id.
                            ClsFunction.FunQry(false, "update Table_AR_M_Avarez set Arzesh='" + arzesh + "', Name=N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',Sharh=N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',IdHesab='" + SqlText(TIdhesab.Text.Trim()) + "',NoeMablagh='" + SqlText(CoMablagh.SelectedItem.ToString()) + "',Flag='0' where Id = '" + SqlText(TId.Text.Trim()) + "'  and code_dy='" + ClsFunction.code_dy + "' ");
                            try
                            {
                                string sh = "";
                                // dtr still holds the row TId_TextChanged read before editing, so
                                // comparing each box with it finds which fields changed; only
                                // those are appended to sh, and nothing is logged if none changed.
                                if (TName.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Name"].ToString())
                                {
                                    sh += "نام:" + TName.Text.Trim() + ",";
                                }
                                if (TSharh.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Sharh"].ToString())
                                {
                                    sh += "شرح:" + TSharh.Text.Trim() + ",";
                                }
                                if (TIdhesab.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["IdHesab"].ToString())
                                {
                                    sh += "کد حساب:" + TIdhesab.Text.Trim() + ",";
                                }
                                if (CoMablagh.SelectedItem.ToString() != dtr.Rows[dtr.Rows.Count - 1]["NoeMablagh"].ToString())
                                {
                                    sh += "مبلغ عوارض:" + CoMablagh.Text.Trim() + ",";
                                }
                                if (sh != "")
                                {
                                    ClsFunction.Amalkard(ClsFunction.IdKarbar,
                                      ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                                      Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری",
                                      this.Text.Trim(), "",
                                      "کد:" + TId.Text + "," + sh);
                                }
                                // Any failure while building or sending this change text is
                                // swallowed, so the update above stays and the form still resets.
                                sh = "";
                            }
                            catch { }
                            dgcount = 1;  // for go to last row in datagrid
                            ResetAvarez();
                            #endregion
                        }
                    }
                    else
                        TName.Focus();
                }
                #endregion
            }
        }
        /// <summary>
        /// Appends one "label:value," pair to Sharh_save_deleteAvarez for each non-empty first-tab
        /// field; empty fields and an unselected CoMablagh add nothing.
        /// </summary>
        public void Sharh_Save_DeleteAvarez()
        {
            if (TName.Text.Trim() != "")
                Sharh_save_deleteAvarez += "نام:" + TName.Text.Trim() + ",";
            if (CoMablagh.SelectedIndex != -1)
                Sharh_save_deleteAvarez += "مبلغ:" + CoMablagh.SelectedItem.ToString() + ",";
            if (TIdhesab.Text.Trim() != "")
                Sharh_save_deleteAvarez += "کد حساب:" + TIdhesab.Text.Trim() + ",";
            if (TSharh.Text.Trim() != "")
                Sharh_save_deleteAvarez += "شرح:" + TSharh.Text.Trim() + ",";
        }
        /// <summary>
        /// Validates the second-tab fields, checks date order and the formula requirement, then
        /// inserts or updates one Table_AR_M_Avarez_nahvemohasebe row of CodeAvarez, and ends in
        /// ResetNahve.
        /// </summary>
        public void SaveNahve()
        {
            // CodeAvarez stays 0 until a first-tab row is double-clicked, and returns to 0
            // whenever the first tab is selected.
            if (CodeAvarez == 0)
            {
                MsgBox.ShowMessage(0, "لطفا لیست عوارض را انتخاب  نمائید", "خطا");
            }

            else if (string.IsNullOrEmpty(TDateSodur.Text.Trim()) || string.IsNullOrEmpty(TDateEjra.Text.Trim()))
            {
                // TDateSodur and TDateEjra are both required; TDateEtebar may stay empty.
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا");
            }

            else if (CoMabnayemohasebe.SelectedIndex == -1)
            {
                MsgBox.ShowMessage(0, "لطفا مبنای محاسبه را انتخاب نمائید", "خطا");
                CoMabnayemohasebe.Focus();
            }
            else if (CoMablagh.SelectedIndex == 0 && TmablaghSabet.Text.Trim() == "")
            {
                // CoMablagh still holds the parent's value loaded by TId_TextChanged; index 0 is
                // the choice that shows TmablaghSabet, which is then required.
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا");
            }
            else
            {
                #region کنترل های ورشی
                // Index 1 is the choice that shows BFormol, so at least one
                // Table_AR_M_Avarez_Formul row for this CodeAvarez and TIdD must already exist
                // before saving.
                if (CoMablagh.SelectedIndex == 1)
                {
                    DataTable dt1 = new DataTable();
                    dt1 = ClsFunction.FunQry(false, "select Id from Table_AR_M_Avarez_Formul  where code_dy='" + ClsFunction.code_dy + "' and CodeAvarez='" + CodeAvarez + "' and CodeAvarezNahve='" + SqlText(TIdD.Text.Trim()) + "'");
                    if (dt1.Rows.Count < 1)
                    {
                        MsgBox.ShowMessage(0, "لطفا عبارت محاسباتی را وارد نمائید", "خطا");
                        BFormol.Focus();
                        return;
                    }
                }

                // Insert path; ResetNahve at the end turns NewButton back on, so the update block
                // below is skipped after an insert.
                if (NewButton.Enabled == true)
                {
                    DataTable dt = new DataTable();
                    // Any other row of this CodeAvarez whose DateSodur is on or after the new one
                    // blocks the insert, so each new row must be issued later than all the earlier
                    // ones.
                    dt = ClsFunction.FunQry(false, "select DateSodur from Table_AR_M_Avarez_nahvemohasebe where code_dy='" + ClsFunction.code_dy + "' and Id<'" + ClsFunction.MaxId("Table_AR_M_Avarez_nahvemohasebe", "", "") + "'  and DateSodur>='" + SqlText(TDateSodur.Text.Trim()) + "' and CodeAvarez='" + CodeAvarez + "' and Id<>'" + SqlText(TIdD.Text.Trim()) + "'");
                    if (dt.Rows.Count > 0)
                    {
                        MsgBox.ShowMessage(0, "تاریخ صدور باید بزرگتر از تاریخ صدور قبلی باشد", "خطا");
                        TDateSodur.Focus();
                        return;
                    }

                    if (TDateEtebar.Text.Trim() != "")
                    {
                        int j = 0;
                        // Both dates are turned into Miladi text with ClsFunction.ShamsiTomiladi
                        // and parsed; Compare returns zero or less when TDateEtebar is on or
                        // before TDateEjra, and both cases are rejected, so the same day fails
                        // too.
                        j = DateTime.Compare(Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TDateEtebar.Text)), Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TDateEjra.Text)));
                        if (j < 0 || j == 0)
                        {
                            MsgBox.ShowMessage(0, "تاریخ اعتبار باید بزرگتر از تاریخ اجرا باشد", "خطا");
                            TDateEtebar.Focus();
                            return;
                        }
                    }


                    DialogResult dlgresult;
                    // Answering anything other than Yes leaves the fields as they are and returns
                    // focus to TDateSodur.
                    dlgresult = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (dlgresult != DialogResult.Yes)
                    {
                        TDateSodur.Focus();
                        return;
                    }

                    #region insert
                    // The amount is stored with its group separators removed, so "1,250,000" is
                    // saved as "1250000"; the new Id comes from MaxId with an extra CodeAvarez
                    // condition.
                    ClsFunction.FunQry(false, " insert into Table_AR_M_Avarez_nahvemohasebe(Id,code_dy,CodeAvarez,Sharh,DateSodur,DateEjra,DateEtebar,MabnayeMohasebe,Mablagh,Flag)values('" + ClsFunction.MaxId("Table_AR_M_Avarez_nahvemohasebe", "", "  and CodeAvarez='" + CodeAvarez + "'") + "','" + ClsFunction.code_dy + "',N'" + CodeAvarez + "',N'" + ClsFunction.toPersianSQL(TSharhNahve.Text.Trim()) + "',N'" + SqlText(TDateSodur.Text.Trim()) + "','" + SqlText(TDateEjra.Text.Trim()) + "','" + SqlText(TDateEtebar.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(CoMabnayemohasebe.SelectedItem.ToString()) + "','" + SqlText(TmablaghSabet.Text.Replace(",", "")) + "','0')  ");
                    // The parent row is marked with Khosusiat='1' once it has a row on this tab;
                    // DeleteNahve sets it back to '0' when the last such row is removed.
                    ClsFunction.FunQry(false, " update Table_AR_M_Avarez set Khosusiat='1' where Id='" + CodeAvarez +  "' and code_dy='" + ClsFunction.code_dy + "'");
                    Sharh_Save_deleteNahve();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar,
                                   ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                                   Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری",
                                   this.Text.Trim(),"کد عوارض:"+CodeAvarez + "," + Sharh_save_deleteNahve, "");
                    // Cleared after the log call, since Sharh_Save_deleteNahve only ever appends.
                    Sharh_save_deleteNahve = "";

                    dgcount = 1;  // for go to last row in datagrid
                    ResetNahve();
                    #endregion

                }

                //Edit
                if (NewButton.Enabled == false)
                {
                    DataTable dt = new DataTable();
                    // Keeps DateSodur strictly increasing with Id within this CodeAvarez: any row
                    // with a smaller Id and a DateSodur on or after the new date, or a larger Id
                    // and a DateSodur on or before it, blocks the edit. With rows 1, 2 and 3,
                    // editing row 2 needs a date after row 1's and before row 3's.
                    dt = ClsFunction.FunQry(false, "select DateSodur from Table_AR_M_Avarez_nahvemohasebe where code_dy='" + ClsFunction.code_dy + "' and CodeAvarez='" + CodeAvarez + "' and ((Id<'" + SqlText(TIdD.Text.Trim()) + "'  and DateSodur>='" + SqlText(TDateSodur.Text.Trim()) + "') or (Id>'" + SqlText(TIdD.Text.Trim()) + "'  and DateSodur<='" + SqlText(TDateSodur.Text.Trim()) + "')) and Id<>'" + SqlText(TIdD.Text.Trim()) + "'");                  
                    if (dt.Rows.Count > 0)
                    {
                        MsgBox.ShowMessage(0, "تاریخ صدور باید بزرگتر از تاریخ صدور قبلی باشد", "خطا");
                        TDateSodur.Focus();
                    }
                    else
                    {
                        if (TDateEtebar.Text.Trim() != "")
                        {
                            int j = 0;
                            j = DateTime.Compare(Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TDateEtebar.Text)), Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TDateEjra.Text)));
                            if (j < 0 || j == 0)
                            {
                                MsgBox.ShowMessage(0, "تاریخ اعتبار باید بزرگتر از تاریخ اجرا باشد", "خطا");
                                TDateEtebar.Focus();
                                return;
                            }
                        }
                        // For an edit, a non-empty TDateEtebar must also fall after the
                        // calculation dates recorded for this CodeAvarez in Table_AR_Mohasebe.
                        if (TDateEtebar.Text.Trim() != "")
                        {
                            DataTable dtmoh = new DataTable();
                            dtmoh = ClsFunction.FunQry(false, "select DateMohasebe from Table_AR_Mohasebe where IdAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "' ");
                            if (dtmoh.Rows.Count > 0)
                            {
                                int j = 0;
                                // Only the last row the query returns is compared; a TDateEtebar
                                // on or before its DateMohasebe is rejected.
                                j = DateTime.Compare(Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TDateEtebar.Text)), Convert.ToDateTime(dtmoh.Rows[dtmoh.Rows.Count -1]["DateMohasebe"]));
                                if (j < 0 || j == 0)
                                {
                                    MsgBox.ShowMessage(0, "تاریخ اعتبار باید ازآخرین تاریخ محاسبه برای این کد بزرگتر باشد", "خطا");
                                    TDateEtebar.Focus();
                                    return;
                                }
                            }
                        }

                        DialogResult dlgresult;
                        dlgresult = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (dlgresult != DialogResult.Yes)
                        {                  
                                TDateSodur.Focus();
                        }
                        else
                        {
                            #region update
                            // Writes every field and sets Flag back to '0', releasing the mark
                            // EditNahve set on this row.
                            ClsFunction.FunQry(false, "update Table_AR_M_Avarez_nahvemohasebe set Sharh=N'" + ClsFunction.toPersianSQL(TSharhNahve.Text.Trim()) + "',DateSodur='" + SqlText(TDateSodur.Text.Trim()) + "',DateEjra='" + SqlText(TDateEjra.Text.Trim()) + "',DateEtebar='" + SqlText(TDateEtebar.Text.Trim()) + "',MabnayeMohasebe=N'" + SqlText(CoMabnayemohasebe.SelectedItem.ToString()) + "',Mablagh='" + SqlText(TmablaghSabet.Text.Replace(",", "")) + "',Flag='0' where Id = '" + SqlText(TIdD.Text.Trim()) + "' and  CodeAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "' ");
                            ClsFunction.FunQry(false, " update Table_AR_M_Avarez set Khosusiat='1' where Id='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "'");
                            try
                            {                             
                            string sh = "";
                         // dtr2 holds the row TIdD_TextChanged read before editing; each changed
                         // field adds one "label:value," pair to sh and nothing is logged if sh
                         // stays empty.
                         if (TDateSodur.Text.Trim() != dtr2.Rows[0]["DateSodur"].ToString())
                                {
                                    sh += "تاریخ صدور:" + TDateSodur.Text.Trim() + ",";
                                }
                         if (TDateEjra.Text.Trim() != dtr2.Rows[0]["DateEjra"].ToString())
                                {
                                    sh += "تاریخ اجرا:" + TDateEjra.Text.Trim() + ",";
                                }
                                if (TDateEtebar.Text.Trim() != dtr2.Rows[0]["DateEtebar"].ToString())
                                {
                                    sh += "تاریخ اعتبار:" + TDateEtebar.Text.Trim() + ",";
                                }
                                if (TSharhNahve.Text.Trim() != dtr2.Rows[0]["Sharh"].ToString())
                                {
                                    sh += "شرح:" + TSharhNahve.Text.Trim() + ",";
                                }
                                if (TmablaghSabet.Text.Trim() != dtr2.Rows[0]["Mablagh"].ToString())
                                {
                                    sh += "مبلغ ثابت:" + TmablaghSabet.Text.Trim() + ",";
                                }
                                if (CoMabnayemohasebe.SelectedItem.ToString() != dtr2.Rows[0]["MabnayeMohasebe"].ToString())
                                {
                                    sh += "مبنای محاسبه:" + CoMabnayemohasebe.SelectedItem.ToString() + ",";
                                }
                                if (sh != "")
                                {
                                    ClsFunction.Amalkard(ClsFunction.IdKarbar,
                                     ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                                     Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری",
                                     this.Text.Trim(), "", "کد عوارض:" + CodeAvarez + "," + sh);
                                }
                                sh = "";
                            }
                            catch { }
                        dgcount = 1;  // for go to last row in datagrid
                            ResetNahve();

                            #endregion
                        }

                    }
                }
                #endregion
            }

        }
        /// <summary>
        /// Appends one "label:value," pair to Sharh_save_deleteNahve for each non-empty second-tab
        /// field, plus the selected CoMabnayemohasebe item.
        /// </summary>
        public void Sharh_Save_deleteNahve()
        {
            if (TDateSodur.Text.Trim() != "")
                Sharh_save_deleteNahve += "تاریخ صدور:" + TDateSodur.Text.Trim() + ",";
            if (TDateEjra.Text.Trim() != "")
                Sharh_save_deleteNahve += "تاریخ اجرا:" + TDateEjra.Text.Trim() + ",";
            if (TDateEtebar.Text.Trim() != "")
                Sharh_save_deleteNahve += "تاریخ اعتبار:" + TDateEtebar.Text.Trim() + ",";
            if (TmablaghSabet.Text.Trim() != "")
                Sharh_save_deleteNahve += "مبلغ:" + TmablaghSabet.Text.Trim() + ",";
            if (TSharhNahve.Text.Trim() != "")
                Sharh_save_deleteNahve += "شرح:" + TSharhNahve.Text.Trim() + ",";
            if (CoMabnayemohasebe.SelectedIndex != -1)
                Sharh_save_deleteNahve += "مبنای محاسبه:" + CoMabnayemohasebe.SelectedItem.ToString() + ",";
        }
        #endregion
        /// <summary>
        /// The form has KeyPreview on, so these keys reach this handler whatever control has focus;
        /// F2, F8, F4 and F5 only act when the matching toolbar button is enabled.
        /// </summary>
        private void Frm_AR_M_Avarez_KeyDown(object sender, KeyEventArgs e)
        {
            #region برای بستن فرم به وسیله ESC
            if (e.KeyCode == Keys.Escape)
            {
                // Close raises FormClosing, which cancels and hides the form when its checks pass,
                // or leaves it visible when they fail.
                Close();
                try
                {
                    if (this.Visible == false)
                    {
                        // Only when the form really ended up hidden is its page, found by the
                        // form's title, removed from the main form's uiTab1 and its entry dropped
                        // from Articles; failures are ignored.
                        Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]);
                        Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == this.Text.Trim());
                    }
                }
                catch { }
            }
            #endregion
            #region new-save-edit-delet-kidtfocus
            if (e.KeyCode == Keys.F2)
            {
                if (NewButton.Enabled == true)
                {
                    // Unlike the New button, F2 also sets dgcount to 0 before resetting.
                    dgcount = 0;
                    if (tab1.SelectedTabIndex == 0)
                        ResetAvarez();
                    if (tab1.SelectedTabIndex == 1)
                        ResetNahve();
                }
                else return;
            }


            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled == true)
                {
                    if (tab1.SelectedTabIndex == 0)
                        EditAvarez();
                    if (tab1.SelectedTabIndex == 1)
                        EditNahve();
                }
                else return;
            }
            if (e.KeyCode == Keys.F4)
            {
                if (SaveButton.Enabled == true)
                {

                    // Same focus move as in SaveButton_Click, so the field being typed in finishes
                    // its own input handling before it is read.
                    this.ActiveControl = BindingNavigator1;
                    SaveButton.Select();
                    if (tab1.SelectedTabIndex == 0)
                        SaveAvarez();
                    if (tab1.SelectedTabIndex == 1)
                        SaveNahve();

                }
                else return;
            }
            if (e.KeyCode == Keys.F5)
            {
                if (DeleteButton.Enabled == true)
                {
                    if (tab1.SelectedTabIndex == 0)
                        DeleteAvarez();
                    if (tab1.SelectedTabIndex == 1)
                        DeleteNahve();
                }
                else return;
            }

            #endregion
        }
        private void EditButton_Click(object sender, EventArgs e)
        {
            if (tab1.SelectedTabIndex == 0)
                EditAvarez();
            if (tab1.SelectedTabIndex == 1)
                EditNahve();
        }
        /// <summary>
        /// Starts editing the first-tab record in TId after a lock check and a confirmation,
        /// switching the form into update mode by disabling NewButton.
        /// </summary>
        public void EditAvarez()
        {

            //کنترل کد
            DataTable dt = new DataTable();
            // A row whose Flag is '1' is treated as already open for editing, and the edit is
            // refused; SaveAvarez's update sets Flag back to '0'.
            dt = ClsFunction.FunQry(false, "select * from Table_AR_M_Avarez where  Id='" + SqlText(TId.Text.Trim()) + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا");
            }
            else
            {

                DialogResult dlgresult;
                dlgresult = MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dlgresult != DialogResult.Yes)
                {
                    TName.Focus();
                }
                else
                {
                    // Marks the row with Flag '1' for as long as it is being edited.
                    ClsFunction.FunQry(false, "update Table_AR_M_Avarez set Flag='1' where Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");

                    DataTable dtkhosusiat = new DataTable();
                    // The subquery gives the Khosusiat value found in
                    // Table_AR_M_Avarez_nahvemohasebe for rows of this record; when it is
                    // non-empty and true, CoMablagh stays disabled so the amount type cannot be
                    // changed.
                    dtkhosusiat = ClsFunction.FunQry(false, "select *,(select DISTINCT  Khosusiat  from Table_AR_M_Avarez_nahvemohasebe where CodeAvarez=Table_AR_M_Avarez.Id  and code_dy='" + ClsFunction.code_dy + "' ) as khosusiattag  from Table_AR_M_Avarez where  Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                    if (dtkhosusiat.Rows[0]["khosusiattag"].ToString() != "" && Convert.ToBoolean(dtkhosusiat.Rows[0]["khosusiattag"].ToString()))
                        CoMablagh.Enabled = false;
                    else
                    {
                        CoMablagh.Enabled = true;
                    }

                    TName.Enabled = true;
                    TSharh.Enabled = true;
                    // NewButton off is the flag SaveAvarez reads to choose the update path.
                    NewButton.Enabled = false;
                    SaveButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    EditButton.Enabled = false;
                    Dg.Enabled = false;
                    ChSaken.Enabled = true;
                    // Hiding the second tab keeps the user on this record until Save or New resets
                    // it; FormClosing refuses to close while it is hidden.
                    tab1.Tabs[1].Visible = false;
                    TName.Focus();
                }
            }

        }
        /// <summary>
        /// Starts editing the second-tab row in TIdD with the same Flag lock as EditAvarez, then
        /// decides which fields stay editable depending on use in Table_AR_Mohasebe.
        /// </summary>
        public void EditNahve()
        {

            //کنترل کد
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select * from Table_AR_M_Avarez_nahvemohasebe where  Id='" + SqlText(TIdD.Text.Trim()) + "' and Flag = '1' and CodeAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا");
            }
            else
            {

                DialogResult dlgresult;
                dlgresult = MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dlgresult != DialogResult.Yes)
                {
                    TName.Focus();
                }
                else
                {
                    ClsFunction.FunQry(false, "update Table_AR_M_Avarez_nahvemohasebe set Flag='1' where Id='" + SqlText(TIdD.Text.Trim()) + "' and CodeAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "'");

                    DataTable dtcode = new DataTable();
                    // If no calculation row exists for this CodeAvarez, all the date, amount and
                    // basis fields are opened for editing.
                    dtcode = ClsFunction.FunQry(false, "select Id from Table_AR_Mohasebe where IdAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "'");
                    if (dtcode.Rows.Count > 0)
                    {

                        DataTable dtused = new DataTable();
                        // When the row is marked UsingInMohasebe='1', TDateSodur, TDateEjra,
                        // TmablaghSabet and CoMabnayemohasebe stay locked, while TDateEtebar and
                        // TSharhNahve remain editable.
                        dtused = ClsFunction.FunQry(false, "select Id from Table_AR_M_Avarez_nahvemohasebe  where Id='" + SqlText(TIdD.Text.Trim()) + "' and CodeAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "' and UsingInMohasebe='1'");
                        if (dtused.Rows.Count > 0)
                        {
                            TDateSodur.Enabled = false;
                            TDateEjra.Enabled = false;
                            TmablaghSabet.Enabled = false;
                            CoMabnayemohasebe.Enabled = false;
                        }
                        else
                        {
                            TDateSodur.Enabled = true;
                            TDateEjra.Enabled = true;
                            TmablaghSabet.Enabled = true;
                            CoMabnayemohasebe.Enabled = true;
                        }

                    }
                    else 
                    {
                        TDateSodur.Enabled = true;
                        TDateEjra.Enabled = true;
                        TmablaghSabet.Enabled = true;
                        CoMabnayemohasebe.Enabled = true;
                    }

                    DeleteButton.Enabled = true;
                    TDateEtebar.Enabled = true;
                    TSharhNahve.Enabled = true;
                    BFormol.Enabled = true;
                    NewButton.Enabled = false;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    DgNahve.Enabled = false;

                    // The first tab is hidden until Save or New calls ResetNahve, which shows it
                    // again.
                    tab1.Tabs[0].Visible = false;
                    TDateSodur.Focus();
                }
            }

        }
        private void DeleteButton_Click(object sender, EventArgs e)
        {
            if (tab1.SelectedTabIndex == 0)
                DeleteAvarez();
            if (tab1.SelectedTabIndex == 1)
                DeleteNahve();
        }
        /// <summary>
        /// Deletes the first-tab record in TId only when no other table refers to it and it has no
        /// rows on the second tab.
        /// </summary>
        public void DeleteAvarez()
        {
            #region جستجوی استفاده در فرم های دیگر
            DataTable dt = new DataTable();
            // Either a Table_AR_Mohasebe row with this IdAvarez or a Table_AR_Avaledore row with
            // this Avarez blocks the delete; the union lets one query check both tables.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_Mohasebe where IdAvarez='" + SqlText(TId.Text) + "' and code_dy='" + ClsFunction.code_dy + "' union select Id  from Table_AR_Avaledore where Avarez='" + SqlText(TId.Text) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                MsgBox.ShowMessage(0, "کد مورد نظر در فرم های دیگر استفاده شده و قابل حذف نمیباشد", "خطا");
            }
            
            else
            {
                DataTable dt2 = new DataTable();
                // Any row on the second tab for this record also blocks the delete, so those rows
                // must be deleted first.
                dt2 = ClsFunction.FunQry(false, "select Id from Table_AR_M_Avarez_nahvemohasebe where code_dy='" + ClsFunction.code_dy + "' and CodeAvarez='" + SqlText(TId.Text.Trim()) + "'");
                if (dt2.Rows.Count > 0)
                {
                    MsgBox.ShowMessage(0, "برای کد مورد نظر اطلاعات وارد شده و قابل حذف نمیباشد ", "خطا");
                }
                #endregion
                else
                {
                    DialogResult dlgresult;
                    dlgresult = MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (dlgresult != DialogResult.Yes)
                    {
                        TName.Focus();
                    }
                    else
                    {
                        ClsFunction.FunQry(false, "delete from Table_AR_M_Avarez  where Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                        // The log text is built from the boxes, which still show the deleted
                        // record because the reset comes after the log call.
                        Sharh_Save_DeleteAvarez();
                        ClsFunction.Amalkard(ClsFunction.IdKarbar,
                                         ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                                         Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری",
                                         this.Text.Trim(), Sharh_save_deleteAvarez, "");
                        Sharh_save_deleteAvarez = "";
                        dgcount = 0;
                        ResetAvarez();
                    }

                }
            }

        }
        /// <summary>
        /// Deletes the second-tab row in TIdD together with its formula rows, after checking that
        /// the parent and the row are not in use elsewhere.
        /// </summary>
        public void DeleteNahve()
        {
            DataTable dt = new DataTable();
            // A Table_AR_Avaledore row for the parent CodeAvarez blocks deleting any of its
            // second-tab rows.
            dt = ClsFunction.FunQry(false, " select Id  from Table_AR_Avaledore where Avarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                MsgBox.ShowMessage(0, "کد مورد نظر در فرم های دیگر استفاده شده و قابل حذف نمیباشد", "خطا");
            }
            else
            {
                DataTable dtcode = new DataTable();
                dtcode = ClsFunction.FunQry(false, "select Id from Table_AR_Mohasebe where IdAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "' ");
                if (dtcode.Rows.Count > 0)
                {

                    DataTable dtused = new DataTable();
                    // With calculations recorded for the parent, only rows marked
                    // UsingInMohasebe='1' are blocked; other rows of the same parent may still be
                    // deleted.
                    dtused = ClsFunction.FunQry(false, "select Id from Table_AR_M_Avarez_nahvemohasebe  where Id='" + SqlText(TIdD.Text.Trim()) + "' and CodeAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "' and UsingInMohasebe='1'");
                    if (dtused.Rows.Count > 0)
                    {
                        MsgBox.ShowMessage(0, "کد مورد نظر در فرم های دیگر استفاده شده و قابل حذف نمیباشد", "خطا");
                        return;
                    }

                }


                DialogResult dlgresult;
                dlgresult = MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (dlgresult != DialogResult.Yes)
                {
                    TDateSodur.Focus();
                }
                else
                {
                    #region حذف فورمول محاسباتی
                    ClsFunction.FunQry(false, "delete from Table_AR_M_Avarez_nahvemohasebe  where Id='" + SqlText(TIdD.Text.Trim()) + "' and CodeAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "'");
                    // Formula rows are keyed by CodeAvarez and CodeAvarezNahve, the same pair
                    // BFormol_Click passes to the formula form.
                    ClsFunction.FunQry(false, "delete from Table_AR_M_Avarez_Formul where  CodeAvarez='" + CodeAvarez + "' and CodeAvarezNahve='" + SqlText(TIdD.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");

                    DataTable dthasnahveh = new DataTable();
                    dthasnahveh = ClsFunction.FunQry(false, "select Id from Table_AR_M_Avarez_nahvemohasebe where CodeAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "'");
                    // When no second-tab rows remain, the parent's Khosusiat is set back to '0',
                    // undoing the mark SaveNahve sets.
                    if (dthasnahveh.Rows.Count == 0)
                    {
                        ClsFunction.FunQry(false, " update Table_AR_M_Avarez set Khosusiat='0' where Id='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "'");
                    }


                    #endregion
                    Sharh_Save_deleteNahve();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar,
                                       ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                                       Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری",
                                   this.Text.Trim(),"کد عوارض:"+CodeAvarez +"," + Sharh_save_deleteNahve, "");
                    Sharh_save_deleteNahve = "";
                    dgcount = 0;
                    ResetNahve();

                }
            }

        }

        #region
        /// <summary>
        /// Both key and mouse events copy the current row's first cell into TId, which loads that
        /// record through TId_TextChanged; with no current row the exception is ignored.
        /// </summary>
        private void Dg_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }

        private void Dg_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }


        /// <summary>
        /// Same as for Dg, but fills TIdD so TIdD_TextChanged loads the second-tab row.
        /// </summary>
        private void DgNahve_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TIdD.Text = DgNahve.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }

        private void DgNahve_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TIdD.Text = DgNahve.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        #endregion

        /// <summary>
        /// The last row read by TId_TextChanged; SaveAvarez compares the edited boxes against it to
        /// find which fields changed.
        /// </summary>
        DataTable dtr = new DataTable();
        /// <summary>
        /// Log text built by Sharh_Save_DeleteAvarez and cleared after each log call.
        /// </summary>
        public string Sharh_save_deleteAvarez = "";
        /// <summary>
        /// Looks up the typed or copied Id in Table_AR_M_Avarez for this code_dy; a match fills the
        /// boxes read-only and enables Edit, and no match clears and enables them for a new entry.
        /// </summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {
            dtr = ClsFunction.FunQry(false, "select * from Table_AR_M_Avarez where  Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dtr.Rows.Count > 0)
            {
                TName.Text = dtr.Rows[0]["Name"].ToString();
                TSharh.Text = dtr.Rows[0]["Sharh"].ToString();
                TIdhesab.Text = dtr.Rows[0]["IdHesab"].ToString();
                // Setting the combo's Text selects the item whose text equals the stored
                // NoeMablagh value, which also runs CoMablagh_SelectedIndexChanged.
                CoMablagh.Text = dtr.Rows[0]["NoeMablagh"].ToString();
                TName.Enabled = false;
                CoMablagh.Enabled = false;
                TSharh.Enabled = false;
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
                ChSaken.Enabled = false;
                // The Arzesh column holds the "0" or "1" written by SaveAvarez, which
                // Convert.ToBoolean reads back into the checkbox.
                ChSaken.Checked = Convert.ToBoolean(dtr.Rows[0]["Arzesh"]);

            }
            // An empty Id, as set by ResetAvarez, always reaches this branch.
            if (dtr.Rows.Count < 1)
            {
                ChSaken.Enabled = true;
                ChSaken.Checked = false;
                TName.Text = "";
                TSharh.Text = "";
                // Selecting -1 leaves the combo empty, which SaveAvarez reports as a missing
                // amount type.
                CoMablagh.SelectedIndex = -1;
                TName.Enabled = true;
                TSharh.Enabled = true;
                CoMablagh.Enabled = true;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
            }

        }
        /// <summary>
        /// The row read by TIdD_TextChanged; SaveNahve's update compares the edited boxes against
        /// its first row.
        /// </summary>
        DataTable dtr2 = new DataTable();
        public string Sharh_save_deleteNahve = "";
        /// <summary>
        /// Same lookup as TId_TextChanged, for the second tab; the query also filters on
        /// CodeAvarez, so only rows of the record picked on the first tab are found.
        /// </summary>
        private void TIdD_TextChanged(object sender, EventArgs e)
        {
            dtr2 = ClsFunction.FunQry(false, "select * from Table_AR_M_Avarez_nahvemohasebe where  Id='" + SqlText(TIdD.Text.Trim()) + "' and CodeAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dtr2.Rows.Count > 0)
            {
                TDateSodur.Text = dtr2.Rows[0]["DateSodur"].ToString();
                TDateEtebar.Text = dtr2.Rows[0]["DateEtebar"].ToString();
                TDateEjra.Text = dtr2.Rows[0]["DateEjra"].ToString();
                TSharhNahve.Text = dtr2.Rows[0]["Sharh"].ToString();
                TmablaghSabet.Text = dtr2.Rows[0]["Mablagh"].ToString();
                int x = 0;
                // Each stored text is matched to the position of the same text among
                // CoMabnayemohasebe's five items; a value that matches none leaves x at 0, so the
                // first item is selected.
                if (dtr2.Rows[0]["MabnayeMohasebe"].ToString() == "روزانه")
                    x = 0;
                if (dtr2.Rows[0]["MabnayeMohasebe"].ToString() == "ماهانه")
                    x = 1;
                if (dtr2.Rows[0]["MabnayeMohasebe"].ToString() == "سالانه")
                    x = 2;
                if (dtr2.Rows[0]["MabnayeMohasebe"].ToString() == "موردی")
                    x = 3;
                if (dtr2.Rows[0]["MabnayeMohasebe"].ToString() == "فصلی")
                    x = 4;
                CoMabnayemohasebe.SelectedIndex = x;
                TDateSodur.Enabled = false;
                TDateEtebar.Enabled = false;
                TDateEjra.Enabled = false;
                TSharhNahve.Enabled = false;
                TmablaghSabet.Enabled = false;
                CoMabnayemohasebe.Enabled = false;
                // BFormol stays enabled for a loaded row so its formula can be opened while the
                // other fields are read-only.
                BFormol.Enabled = true;
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
            }


            // With no match, BFormol is disabled; the TDateSodur and TDateEjra handlers enable it
            // again once a date is typed or a record is picked.
            if (dtr2.Rows.Count < 1)
            {
                TDateSodur.Text = "";
                TDateEtebar.Text = "";
                TDateEjra.Text = "";
                TSharhNahve.Text = "";
                TmablaghSabet.Text = "";
                CoMabnayemohasebe.SelectedIndex = -1;
                TDateSodur.Enabled = true;
                TDateEtebar.Enabled = true;
                TDateEjra.Enabled = true;
                TSharhNahve.Enabled = true;
                TmablaghSabet.Enabled = true;
                CoMabnayemohasebe.Enabled = true;
                BFormol.Enabled = false;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
            }

        }
        /// <summary>
        /// Doubles each single quote for use inside a quoted SQL literal, so O'Neil becomes
        /// O''Neil; null gives an empty string.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }
        /// <summary>
        /// Shared by both grids: 1 selects the last row after the next refresh, 0 takes the other
        /// branch; it stays set until something assigns it again.
        /// </summary>
        public int dgcount = 0;
        /// <summary>
        /// Id of the first-tab record whose rows the second tab shows; 0 means none has been
        /// picked.
        /// </summary>
        public int CodeAvarez = 0;
        /// <summary>
        /// Reads the id from the first cell, selects the second tab (which raises
        /// tab1_SelectedTabChanged) and reloads the second grid for it; a missing row or a
        /// non-numeric cell is ignored.
        /// </summary>
        private void Dg_DoubleClick(object sender, EventArgs e)
        {
            try
            {
                CodeAvarez = Convert.ToInt32(Dg.CurrentRow.Cells[0].Value.ToString());
                tab1.SelectedTabIndex = 1;
                ResetNahve();
            }
            catch { }
        }

        /// <summary>
        /// Selecting the first tab forgets CodeAvarez and empties the second grid; selecting the
        /// second tab shows TName in TitleLabel.
        /// </summary>
        private void tab1_SelectedTabChanged(object sender, TabStripTabChangedEventArgs e)
        {
            if (tab1.SelectedTabIndex == 0)
            {
                CodeAvarez = 0;
                
                TitleLabel.Text = "";
                try
                {
                    DgNahve.DataSource = null;
                }
                catch (Exception) { }
                ResetAvarez();
            }
            if (tab1.SelectedTabIndex == 1 && CodeAvarez != 0)
            {
                lengh = TName.Text.Length;
                if (lengh > 50)
                    TitleLabel.Text = "نام عوارض:" + TName.Text.Trim();
                else
                {
                    TitleLabel.Text = "نام عوارض:" + TName.Text.Trim();
                }
            }
            // Without a chosen record a message is shown first, but both branches end in
            // ResetNahve, so it also runs when the first tab is selected.
            if (tab1.SelectedTabIndex == 1 && CodeAvarez == 0)
            {
                MsgBox.ShowMessage(0, "لطفا لیست را انتخاب نمائید", "خطا");
                ResetNahve();
            }
            else
                ResetNahve();
        }

        /// <summary>
        /// Refuses to close while an edit is in progress, asks before dropping unsaved new
        /// first-tab data, and otherwise resets everything and hides the form instead of closing
        /// it.
        /// </summary>
        private void Frm_AR_M_Avarez_FormClosing(object sender, FormClosingEventArgs e)
        {
            // A hidden tab means EditAvarez, EditNahve or BFormol_Click left a record open, so
            // closing is cancelled.
            if (tab1.Tabs[0].Visible == false || tab1.Tabs[1].Visible == false)
            {
                MsgBox.ShowMessage(0, "کد مورد نظر ثبت نشده است", "خطا");
                e.Cancel = true;
                return;
            }
            // On the second tab an enabled Delete button marks a row opened for editing.
            if (tab1.SelectedTabIndex == 1 && DeleteButton.Enabled == true)
            {
                MsgBox.ShowMessage(0, "کد مورد نظر ثبت نشده است", "خطا");
                e.Cancel = true;
                return;
            }
            // Only for a new first-tab entry with TName or TSharh filled does the user get a
            // Yes/No choice to leave.
            if (tab1.SelectedTabIndex == 0 && tab1.Tabs[1].Visible == true && SaveButton.Enabled == true)
            {
                if (TName.Text.Trim() != "" || TSharh.Text.Trim() != "")
                {
                    DialogResult dlgResult;
                    dlgResult = MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (dlgResult != DialogResult.Yes)
                    {
                        e.Cancel = true;
                        return;
                    }
                }

            }
            #region repeat start
           

            // Each filter-row cell is cleared as well as the filter condition, so the next showing
            // starts unfiltered; grids without a filter row just skip this.
            try
            {
                for (int v = 0; v < Dg.RootTable.Columns.Count; v++)
                    Dg.FilterRow.Cells[v].Value = null;
                Dg.RootTable.FilterCondition = null;
            }
            catch { }

            try
            {
                for (int v = 0; v < DgNahve.RootTable.Columns.Count; v++)
                    DgNahve.FilterRow.Cells[v].Value = null;
                DgNahve.RootTable.FilterCondition = null;
            }
            catch { }

            dgcount = 0;

            ResetAvarez();
            ResetNahve();

            // If SFrm_AR_M_Avarez_F1 is on screen, its DgShow is called so it reflects changes
            // made here.
            if (Classfrm.SFrm_AR_M_Avarez_F1.Visible == true)
            {
                Classfrm.SFrm_AR_M_Avarez_F1.DgShow();
            }
            // Cancelling and hiding keeps this instance alive for reuse; the Shown event does not
            // run again on later showings.
            e.Cancel = true;
            this.Hide();
            #endregion




        }

        /// <summary>
        /// Index 0 shows TmablaghSabet and its label and hides BFormol; index 1 does the reverse;
        /// -1 changes nothing.
        /// </summary>
        private void CoMablagh_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (CoMablagh.SelectedIndex == 0)
            {
                BFormol.Visible = false;
                TmablaghSabet.Visible = true;
                lMablagh.Visible = true;
            }

            if (CoMablagh.SelectedIndex == 1)
            {
                TmablaghSabet.Visible = false;
                lMablagh.Visible = false;
                BFormol.Visible = true;
            }
        }

        /// <summary>
        /// Opens the formula form for the current second-tab row, first inserting that row if it
        /// does not exist yet, so the formula always has a row to belong to.
        /// </summary>
        private void BFormol_Click(object sender, EventArgs e)
        {
            #region ایجاد فورمول محاسباتی
            try
            {

                // CoMabnayemohasebe must be selected, since the insert below stores its
                // SelectedItem.
                if (CoMabnayemohasebe.SelectedIndex == -1)
                {
                    MsgBox.ShowMessage(0, "لطفا مبنای محاسبه را انتخاب نمائید", "خطا");
                    CoMabnayemohasebe.Focus();
                    return;
                }
                // An id that names an existing row of this CodeAvarez opens the formula form for
                // it directly; an id that names none is cleared so the insert path runs.
                if (TIdD.Text.Trim() != "")
                {

                    DataTable dt = new DataTable();
                    dt = ClsFunction.FunQry(false, "select Id from Table_AR_M_Avarez_nahvemohasebe where Id='" + SqlText(TIdD.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "' and CodeAvarez='" + CodeAvarez + "'");
                    if (dt.Rows.Count > 0)
                    {
                        Classfrm.SFrm_AR_M_Avarez_Formol.CodeAvarezNahve = Convert.ToInt32(TIdD.Text.Trim());
                        Classfrm.SFrm_AR_M_Avarez_Formol.CodeAvarez = Convert.ToInt32(CodeAvarez.ToString().Trim());
                        Classfrm.SFrm_AR_M_Avarez_Formol.ShowDialog();
                        return;
                    }
                    else
                        TIdD.Text = "";
                }

                // Insert path: the row is stored with whatever the boxes hold now, then opened in
                // edit mode so the next Save goes through SaveNahve's update path.
                if (TIdD.Text.Trim() == "")//ai all insert mishe
                {
                    ClsFunction.FunQry(false, " insert into Table_AR_M_Avarez_nahvemohasebe(Id,code_dy,CodeAvarez,Sharh,DateSodur,DateEjra,DateEtebar,MabnayeMohasebe,Mablagh,Flag)values('" + ClsFunction.MaxId("Table_AR_M_Avarez_nahvemohasebe", "", "  and CodeAvarez='" + CodeAvarez + "'") + "','" + ClsFunction.code_dy + "',N'" + CodeAvarez + "',N'" + ClsFunction.toPersianSQL(TSharhNahve.Text.Trim()) + "',N'" + SqlText(TDateSodur.Text.Trim()) + "','" + SqlText(TDateEjra.Text.Trim()) + "','" + SqlText(TDateEtebar.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(CoMabnayemohasebe.SelectedItem.ToString()) + "','" + SqlText(TmablaghSabet.Text.Trim()) + "','0')  ");
                    Sharh_Save_deleteNahve();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar,
                     ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                     Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری",
                     this.Text.Trim(), Sharh_save_deleteNahve, "");
                    Sharh_save_deleteNahve = "";

                    // MaxId minus one, taken after the insert, is used as the new row's Id;
                    // assigning it to TIdD runs TIdD_TextChanged, which loads the row and disables
                    // the boxes.
                    TIdD.Text = (Convert.ToInt32(ClsFunction.MaxId("Table_AR_M_Avarez_nahvemohasebe", TIdD.Text.Trim(), " and code_dy='" + ClsFunction.code_dy + "' and CodeAvarez='" + CodeAvarez + "'")) - 1).ToString();
                    Classfrm.SFrm_AR_M_Avarez_Formol.CodeAvarezNahve = Convert.ToInt32(TIdD.Text.Trim());
                    Classfrm.SFrm_AR_M_Avarez_Formol.CodeAvarez = Convert.ToInt32(CodeAvarez.ToString().Trim());
                    Classfrm.SFrm_AR_M_Avarez_Formol.ShowDialog();

                    // These lines run after the formula dialog closes and reopen the boxes that
                    // TIdD_TextChanged disabled; with NewButton off and the first tab hidden, the
                    // form is in the same state as after EditNahve.
                    DgNahve.Enabled = false;
                    TDateSodur.Enabled = true;
                    TDateEjra.Enabled = true;
                    TDateEtebar.Enabled = true;
                    TSharhNahve.Enabled = true;
                    CoMabnayemohasebe.Enabled = true;
                    EditButton.Enabled = false;
                    NewButton.Enabled = false;
                    DeleteButton.Enabled = true;
                    SaveButton.Enabled = true;
                    tab1.Tabs[0].Visible = false;
                    return;
                }
            }
            catch { }
            #endregion



        }

        /// <summary>
        /// Enter or Down moves to TmablaghSabet when it is shown, otherwise to TSharhNahve; Up
        /// moves back to TDateEtebar.
        /// </summary>
        private void CoMabnayemohasebe_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
            {
                if (TmablaghSabet.Visible == true)
                    TmablaghSabet.Focus();
                else
                {
                    TSharhNahve.Focus();
                }
            }
            if (e.KeyCode == Keys.Up)
                TDateEtebar.Focus();
        }

        /// <summary>
        /// Enter or Down moves to TSharh and Up moves back to TName.
        /// </summary>
        private void CoMablagh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
                TSharh.Focus();
            if (e.KeyCode == Keys.Up)
                TName.Focus();
        }
        /// <summary>
        /// Holds the length of TName when the second tab is selected.
        /// </summary>
        public int lengh = 0;

        /// <summary>
        /// BFormol is disabled only when both dates are empty and no first-tab record is chosen;
        /// typing either date, or having a CodeAvarez, enables it.
        /// </summary>
        private void TDateSodur_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(TDateSodur.Text.Trim()) && string.IsNullOrEmpty(TDateEjra.Text.Trim()) && CodeAvarez == 0)
                BFormol.Enabled = false;
            else
            {
                BFormol.Enabled = true;

            }
        }

        private void TDateEjra_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(TDateSodur.Text.Trim()) && string.IsNullOrEmpty(TDateEjra.Text.Trim()) && CodeAvarez == 0)
                BFormol.Enabled = false;
            else
            {
                BFormol.Enabled = true;

            }
        }

        /// <summary>
        /// Runs on both showing and hiding, and puts focus on TName each time.
        /// </summary>
        private void Frm_AR_M_Avarez_VisibleChanged(object sender, EventArgs e)
        {
            TName.Focus();
        }

        /// <summary>
        /// Enter or Down on the last box moves focus to the toolbar, where Save can then be used.
        /// </summary>
        private void TSharh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }

        private void TSharhNahve_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }

        /// <summary>
        /// Writes the grid of the selected tab to an .xlsx file chosen by the user, then opens it
        /// if the settings table asks for that.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            string path = string.Empty;
            SaveFileDialog saveDialog = new SaveFileDialog();
            saveDialog.Filter = "Excel files |*.xlsx";
            saveDialog.FilterIndex = 2;
            saveDialog.RestoreDirectory = true;
            saveDialog.FileName = this.Text;
            if (saveDialog.ShowDialog() == DialogResult.OK)
            {
                path = saveDialog.FileName;

                try
                {
                    string excelFile = path;
                    // ClsFunction.GetDataSetFromJanusGridEx converts the grid of the current tab
                    // into a DataSet for CreateExcelFile.CreateExcelDocument.
                    if (tab1.SelectedTabIndex == 0)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), excelFile);
                    if (tab1.SelectedTabIndex == 1)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(DgNahve, ""), excelFile);
                }
                catch (Exception)
                {
                    // Any failure while writing ends the handler silently, so the file is not
                    // opened.
                    return;
                }

                try
                {
                    DataTable dt = new DataTable();
                    // The file is opened with its associated program only when Table_TanZimat_deh
                    // has a row with ShowExcel='1'.
                    dt = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dt.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(path);

                    }

                }
                catch { }
            }

        }
    }
}
