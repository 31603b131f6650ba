/*
 * Windows form that keeps per-village records of building-permit forms. The combo box picks a form
 * name from a list chosen by Noe, the grid shows the matching rows of H_Table_ParvaneForm for that
 * Noe and village code, and the lower panel edits one row. Picking a grid row writes its Id into
 * TId, and TId_TextChanged then loads that row and switches the buttons between view and new-entry
 * states. Edit disables TId, and Save, FormClosing and the shortcuts read that as the edit-mode
 * flag. Word files pass through a per-user temporary folder: buttonX2_Click creates or restores a
 * .docx there, buttonX1_Click prints it to PDF, Save uploads the .docx into FileWord, and Reset
 * empties the folder. Closing only hides the form, so one instance is reused and reset each time.
 */
using System;
using System.Collections.Generic;
using System.Data;

using System.Windows.Forms;
using fensaro; 
using FarsiMessageBox;
using DevComponents.Editors;
using DevComponents.Editors.DateTimeAdv;
using System.IO;
using Fensaro; 
using calriro;

using Janus.Windows.GridEX;
using Miritor;
using System.Reflection;
using System.Xml.Linq;
using Bravara.Properties;
using System.Diagnostics;

namespace Bravara
{
	public partial class Frm_parvaneForm1 : Form
	{ 
          


        public Frm_parvaneForm1()
		{
			InitializeComponent();
            // The grid's columns in the order its readers take them: the Id second, the Word, PDF and attachment links fifth to seventh.
            foreach (string column in new[] { "Date", "Id", "Name", "CodeMeli", "a", "b", "c" })
                Dg.RootTable.Columns.Add(column).DataMember = column;


		}
        
		/// <summary>
		/// Enter or Down in the description box, the last input field, moves focus to the toolbar
		/// so the user can go straight to Save.
		/// </summary>
		private void TSharh_KeyDown(object sender, KeyEventArgs e)
		{
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
			{
				ActiveControl = BindingNavigator1;
			}
		}

        
        /// <summary>
        /// Chooses which list of form names Reset loads. It is also part of every query filter and
        /// of the choice of template folder. Only the values 0, 1 and 2 fill the combo box; any
        /// other value leaves it empty.
        /// </summary>
        public short Noe = 0;
		private void Form_EP_Adavat_Load(object sender, EventArgs e)
		{
		
             
		}


        /// <summary>
        /// Tells dgshow where to put the grid selection after a reload. Save sets it to 1 so the
        /// last row is selected. New, Delete, closing and showing the form set it to 0.
        /// </summary>
        public int  dgcount = 0;
		/// <summary>
		/// Brings the form back to its new-entry state. It refills the form list while the form is
		/// hidden, clears the grid filter, empties the user's temporary Word folder, reloads the
		/// grid and clears the fields. Save, Delete, New, a change of form name, a village pick,
		/// showing the form and closing it all call this.
		/// </summary>
		public void Reset()
		{
			
            // The list is rebuilt only while the form is hidden. The combo box's own change
            // handler calls Reset while the form is visible, and rebuilding the list at that point
            // would throw away the user's choice.
            if (!Visible)
            {
                comboBox1.Items.Clear();
                // Noe 0 loads 19 form names. A name's position in this list, SelectedIndex, later
                // picks the Word template and the temporary file name, so reordering these entries
                // changes which files each form uses.
                if (Noe == 0)
                {
                    comboBox1.Items.Add("استعلام در خصوص ضوابط ساخت و ساز قبل از تشکیل پرونده");
                    comboBox1.Items.Add("تقاضای صدور پروانه روستایی");
                    comboBox1.Items.Add("گواهی مالکیت زمین");
                    comboBox1.Items.Add("دستور تهیه نقشه");
                    comboBox1.Items.Add("برگ تعهد معماری");
                    comboBox1.Items.Add("برگ تعهد محاسبات سازه");
                    comboBox1.Items.Add("تعهد نظارت");
                    comboBox1.Items.Add("اعلام شروع به کار عملیات ساختمانی");
                    comboBox1.Items.Add("گزارش مرحله اول(بعد از بتن ریزی پی)");
                    comboBox1.Items.Add("گزارش مرحله دوم (اجرای اسکلت و عملیات سازه ها)");
                    comboBox1.Items.Add("گزارش مرحله سوم (اجرای عملیات سفت کاری و نازک کاری )");
                    comboBox1.Items.Add("گزارش مرحله چهارم (گزارش نهایی کار)");
                    comboBox1.Items.Add("گزارش پیشرفت عملیات ساختمانی + درخواست صدور گواهی پایان کار");
                    comboBox1.Items.Add("اخطاریه به مالک");
                    comboBox1.Items.Add("گزارش تخلف به مراجع انتظامی");
                    comboBox1.Items.Add("گزارش تخلف به کمیسیون ماده 99");
                    comboBox1.Items.Add("درخواست تمدید پروانه");
                    comboBox1.Items.Add("درخواست صدور مجوز زیر حد تراکم");
                    comboBox1.Items.Add("مجوز موقت زیر حد تراکم");
                                


                }
                // Noe 1 loads 12 form names. Templates for this list are looked up under
                // ParvaneDoc\1 using the one-based position.
                if (Noe == 1)
                {
                    comboBox1.Items.Add("مدارک مورد نیاز براى تشکیل یرونده جهت ارسال به کار کروه");
                    comboBox1.Items.Add("مدارک جهت تکمیل پرونده بعد از موافقت کار گروه");
                    comboBox1.Items.Add("استعلام ادارات");
                    comboBox1.Items.Add("دستور توقف عملیات اجرایی");
                    comboBox1.Items.Add("تایید راه و شهرسازی");
                    comboBox1.Items.Add("تایید اداره محیط زیست");
                    comboBox1.Items.Add("عرفی به بانک");
                    comboBox1.Items.Add("برگ تأیید نقشه هاى محاسباتى ساختمان");
                    comboBox1.Items.Add("تعهد نامه املاک فاقد سند رسمی");
                    comboBox1.Items.Add("گواهى ادامه کار ساختمان براى ساختمانهاى نیمه تمامى که در کمیسیون ماده ٩٩  جریمه شده اند");
                    comboBox1.Items.Add("برگ کنترل نهایى پرونده");
                    comboBox1.Items.Add("برگ کنترل نهایى پرونده صدور یروانه ساختمان در خارج از محدوده ى قانونى وحریم شهرها");

                }

                // Noe 2 loads two form names, with templates under ParvaneDoc\2.
                if (Noe == 2)
                {
                    comboBox1.Items.Add("اخطاریه");
                    comboBox1.Items.Add("کمیسیون ماده 99");
                 

                }

                

                
            }
             




            try
            {
                // Removes any filter-row condition so the reloaded grid shows every row for the
                // chosen form.
                Dg.RootTable.FilterCondition = null;
            }
            catch { }

            try
            {
                // Each user gets a folder under Temporary\MatnName named by IdKarbar. This is
                // where the Word and PDF copies are built.
                System.IO.Directory.CreateDirectory(System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar);
            }
            catch
            {
            }

            try
            {
                // Deletes every file in that folder. Any .docx that was not uploaded by Save
                // before this runs is lost.
                string[] files = System.IO.Directory.GetFiles(System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar);

                foreach (string s in files)
                {
                    System.IO.File.Delete(s);

                }
            }
            catch { }

             


            dgshow(); 

			TName.Text ="";
			TSharh.Text ="";
			 DeleteButton.Enabled = false;
			EditButton.Enabled = false;
			SaveToolStripButton.Enabled = true;
			TName.Enabled = true;
            TSharh.Enabled = true;
			// The space is assigned first so that setting the empty string is always a real
			// change. TextChanged therefore fires and TId_TextChanged clears the remaining fields
			// and sets today's date, even when TId was already empty.
			TId.Text = " " ;
			TId.Text ="";
			Dg.Enabled = true;
            TDate.Focus(); 
            // Shows the name of the currently selected village next to its picker.
            TDeh.Text = ClsFunction.Name_dy;
             
		}


        /// <summary>
        /// Reloads the grid from the database for the current Noe, form name and village code, then
        /// places the selection according to dgcount.
        /// </summary>
        public void dgshow()
        {
            DataTable dt = new DataTable();
             



            // The extra column Name joins the person's first and last name. Columns a, b and c
            // carry fixed link text for the Word, PDF and attachment cells that Dg_Click reacts
            // to. Rows come back sorted by Id.
            dt = ClsFunction.FunQry(false, "select *,NameShakhs+ ' ' + FamiliShakhs as Name,N'نمایش' as a,N'نمایش' as b,N'نمایش' as c from H_Table_ParvaneForm where   Noe = N'" + Noe + "' and  NameForm = N'" + ClsFunction.toPersianSQL(comboBox1.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  order by Id");
            
            try
            {
                // The old source is detached before the new table is bound, so the grid rebuilds
                // its rows from scratch.
                Dg.DataSource =null ;
            }
            catch { }

            
            Dg.DataSource = dt; 
            // Grid cells are never edited in place. All changes go through the panel fields and
            // Save.
            Dg.RootTable.AllowEdit= Janus.Windows.GridEX.InheritableBoolean.False;
            if (dgcount == 1)
            {
                try
                {
                    // After a save, dgcount is 1 and the selection moves to the last row.
                    Dg.Row = Dg.RowCount - 1; 
                }
                catch { }
            }
            if ( dgcount == 0)
            {
                try
                {
                    // With dgcount 0 the row index is set to this fixed value instead. Any
                    // exception from either placement is ignored.
                    Dg.Row =-3;
                }
                catch { }
            }

            TDate.Focus();
        }
 

 
		private void SaveToolStripButton_Click(object sender, EventArgs e)
		{
			Save();
		}

        /// <summary>
        /// Validates the panel, asks for confirmation, then inserts or updates the row and uploads
        /// the user's temporary .docx into FileWord. It finishes with Reset.
        /// </summary>
        public void Save()
        {
            DataTable dt = new DataTable();

            
            

            

            // Looks for a row whose Id is ten nines for this form and village. Ten digits is also
            // TId's MaxLength.
            dt = ClsFunction.FunQry(false, "select Id from H_Table_ParvaneForm where   Noe = N'" + Noe + "' and  NameForm = N'" + ClsFunction.toPersianSQL(comboBox1.Text.Trim()) + "' and Id ='9999999999' and code_dy='" + ClsFunction.code_dy + "' ");


            // That check only blocks the save when no Id was typed. The remaining checks run in
            // order and stop at the first missing value: name, family name, then national code.
            if (dt.Rows.Count > 0 && string.IsNullOrEmpty(TId.Text.Trim()))
            {
                MsgBox.ShowMessage(MsgBox.MsgBoxOption.Error, "کد بزرگتر از 10 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else if (string.IsNullOrEmpty(TName.Text.Trim()))
            {
                MsgBox.ShowMessage(MsgBox.MsgBoxOption.Error, "لطفا نام را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TName.Focus();
            }
            else if (string.IsNullOrEmpty(TFamili.Text.Trim()))
            {
                MsgBox.ShowMessage(MsgBox.MsgBoxOption.Error, "لطفا نام خانوادگی را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TFamili.Focus();
            }
            else if (TCodeMeli.Text.Trim().Length < 10)
            {
                // TCodeMeli allows at most 10 characters, so after trimming this accepts exactly
                // 10. For example, "123456789" is rejected and "0123456789" passes.
                MsgBox.ShowMessage(MsgBox.MsgBoxOption.Error, "لطفا کد ملی را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TCodeMeli.Focus();
            }
  
            else
            {
                var result = MsgBox.ShowMessage(MsgBox.MsgBoxOption.Error, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result == DialogResult.Yes)
                {

                    string id = TId.Text.Trim();
                    // TId stays enabled in view and new states and is disabled only by Edit.
                    // Enabled therefore means insert, and disabled means update the row being
                    // edited.
                    if ( TId.Enabled == true)
                    {
                        // For a new row the Id actually stored comes from ClsFunction.MaxId. It
                        // gets the table, the typed Id and an extra NameForm condition, so the
                        // stored id can differ from TId.Text.
                        id =          ClsFunction.MaxId("H_Table_ParvaneForm",
                        TId.Text.Trim(), "and NameForm = N'" + ClsFunction.toPersianSQL(comboBox1.Text.Trim()) + "'");
                        // Idkhanevar, IdShakh and IdZamin are always written as '0'. Text values
                        // go through toPersianSQL or SqlText before they are spliced into the SQL.
                        ClsFunction.FunQry(false,
                           @" insert into H_Table_ParvaneForm(code_dy, NameForm, CodeMeli, Id, Date, Idkhanevar, IdShakh, IdZamin, NameShakhs, FamiliShakhs, sharh,Noe )" +
                                       @"values('" + ClsFunction.code_dy + "',N'" + ClsFunction.toPersianSQL(comboBox1.Text.Trim()) + "','" +
                                           SqlText(TCodeMeli.Text) + "','" + SqlText(id) +
                           "','" + SqlText(TDate.Text) + "','0','0','0',N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TFamili.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "' ,N'" + Noe + "' )  ");
                        dgcount = 1;
                    }
                    else if (TId.Enabled == false)
                    {
                        // The update finds the row by the Id shown in TId together with Noe, form
                        // name and village code. TId is disabled during an edit, so that Id cannot
                        // change.
                        ClsFunction.FunQry(false, "update H_Table_ParvaneForm set Date='" + SqlText(TDate.Text) + "', CodeMeli='" + SqlText(TCodeMeli.Text) + "',  FamiliShakhs = N'" + ClsFunction.toPersianSQL(TFamili.Text.Trim()) + "',  NameShakhs = N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "', Sharh = N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "'  where   Noe = N'" + Noe + "' and  Id = '" + SqlText(TId.Text.Trim()) + "' and  NameForm = N'" + ClsFunction.toPersianSQL(comboBox1.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' ");
                        dgcount = 1;
                    }
                    try
                    {
                        // SqlCommand.ExecuteNonQuery needs an open connection. The shared
                        // connection is opened here if it is closed, and a failure to open is
                        // ignored.
                        if (ClsFunction.con.State == ConnectionState.Closed)
                            ClsFunction.con.Open();
                    }
                    catch
                    {
                    }
                    // The file name is built from the one-based form position and the typed Id.
                    // For example, the third form with Id 25 gives
                    // ...\MatnName\<user>\a3aa25.docx. buttonX1_Click and buttonX2_Click build the
                    // same name.
                    string path = System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx";

                    try
                    {

                        // If no .docx exists at that path, ReadAllBytes throws. The catch below
                        // then skips the upload and FileWord keeps its previous value.
                        byte[] bytes = File.ReadAllBytes(path);
                        var cmd =
                            new System.Data.SqlClient.SqlCommand(
                                "update H_Table_ParvaneForm  set  FileWord=@FileWord   where   Noe = @Noe and   Id = @Id and  NameForm = @NameForm and code_dy=@code_dy ", ClsFunction.con);
                        cmd.Parameters.AddWithValue("@FileWord", bytes);
                        cmd.Parameters.AddWithValue("@Noe", Noe.ToString());
                        // The stored id is used here rather than TId.Text, so for a new row the
                        // file is attached to the Id that MaxId returned.
                        cmd.Parameters.AddWithValue("@Id", id.Trim());
                        cmd.Parameters.AddWithValue("@NameForm", ClsFunction.toPersianSQL(comboBox1.Text.Trim()));
                        cmd.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.ToString());
                        cmd.ExecuteNonQuery();
                    }
                    catch
                    {
                    }

                    // This must come after the upload, because Reset deletes the temporary folder
                    // the file was read from.
                    Reset();
                }
                else
                {
                    // On "No" nothing is written and the fields stay as they are.
                    TName.Focus();
                }
            }
        }

		/// <summary>
		/// Copies the Id cell (column 1) of the clicked row into TId. TId_TextChanged then loads
		/// the record. If there is no current row, the exception is swallowed.
		/// </summary>
		private void Dg_MouseDown(object sender, MouseEventArgs e)
		{
            try
            {
                TId.Text = Dg.CurrentRow.Cells[1].Value.ToString();
            }
            catch
            {
            }
        }

		/// <summary>
		/// Does the same after keyboard navigation, so moving with the arrow keys also loads the
		/// highlighted record.
		/// </summary>
		private void Dg_KeyUp(object sender, KeyEventArgs e)
		{
            try
            {
                TId.Text = Dg.CurrentRow.Cells[1].Value.ToString();
            }
            catch { }
		}

        /// <summary>
        /// Runs on every change to TId and looks the Id up for the current Noe, form name and
        /// village. A match puts the panel into view state; no match puts it into new-entry state
        /// with today's date.
        /// </summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {

            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select *  from H_Table_ParvaneForm where   Noe = N'" + Noe + "' and  NameForm=N'" + ClsFunction.toPersianSQL(comboBox1.Text.Trim()) + "' and Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                // If several rows share the Id, the fields are filled from the last row returned.
                TName.Text = dt.Rows[dt.Rows.Count - 1]["NameShakhs"].ToString(); 
                TSharh.Text = dt.Rows[dt.Rows.Count - 1]["sharh"].ToString(); 
                TFamili.Text = dt.Rows[dt.Rows.Count - 1]["FamiliShakhs"].ToString();
                TDate.Text = dt.Rows[dt.Rows.Count - 1]["Date"].ToString();
                TCodeMeli.Text = dt.Rows[dt.Rows.Count - 1]["CodeMeli"].ToString();
                // View state: the inputs and Save are off, Edit and the attachment button are on,
                // and TId stays enabled so another row can still be picked.
                TName.Enabled = false ;
                TId.Enabled = true ;
                TSharh.Enabled = false;
                TFamili.Enabled = false; 
                TDate.Enabled = false;
                TCodeMeli.Enabled = false; 
                SaveToolStripButton.Enabled = false ;
               EditButton.Enabled =true ;
                NewButton.Enabled = true;
                BtnMohasebe.Enabled = true;
            }
        
             
            if (dt.Rows.Count < 1)
            {

                // New-entry state: the fields are cleared and enabled, the date is set to today's
                // date from set_data, Save is on, and Edit and attachments are off until a saved
                // row exists.
                TId.Enabled = true; 
                TName.Text = ""; 
                TFamili.Clear();
                TDate.Text = Fensaro.set_data.date_roze;
                TCodeMeli.Text = "";
                TSharh.Text = "";
             
               TCodeMeli.Enabled = true; 
                TFamili.Enabled = true;
                TDate.Enabled = true; 
                TName.Enabled = true;
                TSharh.Enabled = true;
               SaveToolStripButton.Enabled = true;
                NewButton.Enabled = true;
               EditButton.Enabled = false;
                BtnMohasebe.Enabled = false;
            }
        }
        /// <summary>
        /// Starts a new entry with the grid selection in its default place.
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
        /// After confirmation, this marks the current row with Flag='1' and switches the panel into
        /// edit mode for Save to finish.
        /// </summary>
        public void Edit()
        {
            DataTable dt = new DataTable();
           
            if (dt.Rows.Count > 0)
            {
                MsgBox.ShowMessage(MsgBox.MsgBoxOption.Error, "کد  "+TId.Text.Trim()+ " توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    
            }
            else
            {
                var result = MsgBox.ShowMessage(MsgBox.MsgBoxOption.Error, "آیا می خواهید کد "+TId.Text.Trim()+"اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result == DialogResult.Yes)
                {
                    GabliName = TName.Text.Trim();
                    GabliSharh = TSharh.Text.Trim();
                    ClsFunction.FunQry(false, "update H_Table_ParvaneForm set Flag='1' where   Noe = N'" + Noe + "' and  Id='" + SqlText(TId.Text.Trim()) + "' and  NameForm=N'" + ClsFunction.toPersianSQL(comboBox1.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                    // Disabling TId is what Save reads as "update", what FormClosing reads as "an
                    // edit is still open", and what stops TId_TextChanged from being driven by new
                    // input.
                    TId.Enabled = false;
                    TName.Enabled = true;
                    TSharh.Enabled = true;
                    TFamili.Enabled = true;  
                    TDate.Enabled = true;
                    TCodeMeli.Enabled = true; 
                    // New is off and Delete is on only in edit mode, so the F2 and F5 shortcuts
                    // follow the same rule.
                    NewButton.Enabled = false;
                    SaveToolStripButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    EditButton.Enabled = false;
                    // With the grid disabled, clicks and keys cannot copy another Id into TId in
                    // the middle of an edit.
                    Dg.Enabled = false;
                    TDate.Focus();
                }
                else
                {
                    TName.Focus();
                }
            }
          
        }

		/// <summary>
		/// KeyPreview is set on the form, so these shortcuts work whichever control has focus.
		/// </summary>
		private void Form_EP_Adavat_KeyDown(object sender, KeyEventArgs e)
		{
            if (e.KeyCode == Keys.Escape)
            {
                // Escape first closes the lookup form if it is open. Otherwise it tries to close
                // this form.
                if (Classfrm.F1Form_EP_Adavat.Visible)
                {
                    Classfrm.F1Form_EP_Adavat.Close();
                }
                else
                {
                    // FormClosing always cancels the close. It hides the form, unless an edit is
                    // open, in which case the form stays visible.
                    Close();

                    try
                    {
                        // Only when the form actually became hidden are its tab page and Articles
                        // entries, keyed by the form name, removed from the main window.
                        if (!Visible)
                        {
                            Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[comboBox1.Text.Trim()]);
                            Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == comboBox1.Text.Trim());
                        }
                    }
                    catch {}
                }
            }
            // F2, F8, F4 and F5 run New, Edit, Save and Delete only while the matching toolbar
            // button is enabled, so the shortcuts obey the same state rules as the buttons.
            if (e.KeyCode == Keys.F2)
			{
                
                if (NewButton.Enabled == true)
				{
                    dgcount = 0;
					Reset();
				}
				else
				{
					return ;
				}
			}
            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled == true)
                {
                    Edit();
                }
                else
                {
                    return;
                }
            }
            if (e.KeyCode == Keys.F4)
			{
                if (SaveToolStripButton.Enabled == true)
				{
					Save();
				}
				else
				{
					return ;
				}
			}
			if (e.KeyCode == Keys.F5)
			{
                if (DeleteButton.Enabled == true)
				{
					Delete();
				}
				else
				{
					return ;
				}
			}

        
        }

		/// <summary>
		/// Turns every close into a hide so the same instance can be shown again. Closing is
		/// refused outright while an edit is open.
		/// </summary>
		private void Form_EP_Adavat_FormClosing(object sender, FormClosingEventArgs e)
		{

            if (TId.Enabled == false )
            {

                MsgBox.ShowMessage(MsgBox.MsgBoxOption.Error, "کد " + TId.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
            }
            else
            {
                // If the lookup form is open, its grid is refreshed before this form hides.
                if (Classfrm.F1Form_EP_Adavat.Visible)
                {
                    Classfrm.SForm_EP_F1.DgShowNesbat ();
                }
           

                // The close is cancelled and the form hidden. Reset then runs while Visible is
                // false, so it also rebuilds the form-name list for the next showing.
                e.Cancel = true ;
                Visible = false;
                dgcount = 0 ;
                Reset();
            }
		}


		private void DeleteButton_Click(object sender, EventArgs e)
		{
			Delete();
		}

        /// <summary>
        /// After confirmation, deletes the current row and then the attachment rows that the
        /// attachment dialog stores under the same Id and form name.
        /// </summary>
        public void Delete()
        {
            DataTable dt = new DataTable();
           

            var result = MsgBox.ShowMessage(MsgBox.MsgBoxOption.Error, " آیا می خواهید کد" + TId.Text.Trim() + "حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result == DialogResult.Yes)
            {

                
                   ClsFunction.FunQry(false, "delete from H_Table_ParvaneForm  where   Noe = N'" + Noe + "' and  Id='" + SqlText(TId.Text.Trim()) + "' and   Noe = N'" + Noe + "' and  NameForm = N'" + ClsFunction.toPersianSQL(comboBox1.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
             
                // Table_P_zamayem rows are matched by CodeRadif and FrmName, the same values
                // BtnMohasebe_Click hands to the attachment dialog.
                ClsFunction.FunQry(false, "delete from Table_P_zamayem  where CodeRadif='" + SqlText(TId.Text.Trim()) + "' and  FrmName = N'" + SqlText(comboBox1.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                
                dgcount = 0 ;
                Reset();
            }
            else
            {
                TName.Focus();
            }
           
		}

		/// <summary>
		/// Runs each time the hidden form is shown again. It records a view entry, selects the
		/// first form name and resets the panel.
		/// </summary>
		private void Form_EP_Adavat_Shown(object sender, EventArgs e)
		{
            // The time is joined without zero padding. For example, 09:05:03 becomes "9:5:3".
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour + ":" + Classfrm.dRemoteDate.Minute + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", comboBox1.Text.Trim(), "", "");
             dgcount = 0;
             // Setting the index fires comboBox1_SelectedIndexChanged, which already runs Reset
             // and reloads the grid for the first form. The explicit Reset that follows runs it a
             // second time.
             comboBox1.SelectedIndex = 0; 
            Reset();
            TDate.Focus();
		}

		private void Frm_EP_Adavat_VisibleChanged(object sender, EventArgs e)
		{
            TDate.Focus(); 
		}

		/// <summary>
		/// Saves the grid's current contents as an .xlsx file. The file is opened afterwards only
		/// when the settings table has ShowExcel='1'.
		/// </summary>
		private void ExportExcelButton_Click(object sender, EventArgs e)
		{
			string strFilePath = string.Empty;
			System.Windows.Forms.SaveFileDialog saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
			saveFileDialog1.Filter = "Excel files |*.xlsx";
			saveFileDialog1.FilterIndex = 2;
			saveFileDialog1.RestoreDirectory = true;
			// The form's caption is offered as the default file name.
			saveFileDialog1.FileName = this.Text;


			if (saveFileDialog1.ShowDialog() == System.Windows.Forms.DialogResult.OK)
			{
				strFilePath = saveFileDialog1.FileName;
				try
				{
					System.Data.DataSet dataSet = ClsFunction.GetDataSetFromJanusGridEx(Dg, "");
					string excelFilePath = strFilePath;
					// Any failure while building or writing the workbook ends the method silently,
					// so the file is neither opened nor reported.
					CreateExcelFile.CreateExcelDocument(dataSet, excelFilePath);
				}
				catch (System.Exception)
				{
					return;
				}
				try
				{
					DataTable dt = new DataTable();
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
        /// Changing the form name reloads the grid and clears the panel for that form.
        /// </summary>
        private void comboBox1_SelectedIndexChanged(object sender, EventArgs e)
        {
            Reset();
        }

        /// <summary>
        /// Produces a PDF of the current form in the user's temporary folder using a hidden Word
        /// instance, then opens it. Any exception is swallowed.
        /// </summary>
        private void buttonX1_Click(object sender, EventArgs e)
        {

            try
            {

                Microsoft.Office.Interop.Word.Application wordApplication1 = new Microsoft.Office.Interop.Word.ApplicationClass();
                Microsoft.Office.Interop.Word.Document wordDocument = new Microsoft.Office.Interop.Word.DocumentClass();
                 
 
                

                // For Noe 0 the template is named by the zero-based position, so the third name
                // uses ParvaneDoc\2.docx. For Noe 1 and 2 it is one-based inside the subfolder, so
                // the third name uses ParvaneDoc\1\3.docx or ParvaneDoc\2\3.docx.
                Object templatePathObj1 = System.Environment.CurrentDirectory + "\\ParvaneDoc\\" + comboBox1.SelectedIndex + ".docx";
                if (Noe  == 1)
                    templatePathObj1 = System.Environment.CurrentDirectory + "\\ParvaneDoc\\1\\" + (comboBox1.SelectedIndex + 1) + ".docx";
                  if (Noe  == 2)
                    templatePathObj1 = System.Environment.CurrentDirectory + "\\ParvaneDoc\\2\\" + (comboBox1.SelectedIndex + 1) + ".docx";

                


                // If a working copy of this form and Id already exists in the temporary folder, it
                // is used instead of the blank template, so the PDF shows the user's edits.
                if (System.IO.File.Exists(System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx"))
                    templatePathObj1 = System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx";

                object falseValue = false;
                object trueValue = true;
                object missingObj = System.Reflection.Missing.Value;

                wordApplication1.Visible = false;
                // The third argument opens the file with ReadOnly false, and the twelfth opens it
                // with Visible true. All other options keep Word's defaults.
                wordDocument = wordApplication1.Documents.Open(ref templatePathObj1,
                     ref missingObj, ref falseValue, ref missingObj, ref missingObj,
                     ref missingObj, ref missingObj, ref missingObj, ref missingObj, ref missingObj,
                     ref missingObj, ref trueValue, ref missingObj, ref missingObj, ref missingObj,
                     ref missingObj);

                wordDocument.Activate();
                // Adds a paragraph mark at the current selection before printing. This change
                // appears only in the PDF.
                wordApplication1.Selection.TypeParagraph();

                object fileNameObj = (System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".pdf");

                object fileformat = Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatPDF;

                // Saves as PDF next to the .docx with the same base name, for example a3aa25.pdf.
                wordDocument.SaveAs(ref fileNameObj,
                        ref fileformat, ref missingObj, ref missingObj, ref missingObj, ref missingObj,
                        ref missingObj, ref missingObj, ref missingObj, ref missingObj, ref missingObj,
                        ref missingObj, ref missingObj, ref missingObj, ref missingObj, ref missingObj);


                object missing = System.Reflection.Missing.Value;
                object doNotSave = Microsoft.Office.Interop.Word.WdSaveOptions.wdDoNotSaveChanges;
                object originalFormat = Microsoft.Office.Interop.Word.WdOriginalFormat.wdWordDocument;
                object roote = false;
                // The document is closed without saving, so the template or working .docx on disk
                // is left untouched. Word is then quit.
                wordDocument.Close(ref doNotSave, ref originalFormat, ref roote);
                doNotSave = Microsoft.Office.Interop.Word.WdSaveOptions.wdDoNotSaveChanges;
                originalFormat = Microsoft.Office.Interop.Word.WdOriginalFormat.wdWordDocument;
                roote = false;
                wordApplication1.Quit(ref doNotSave, ref originalFormat, ref roote);


                Process.Start(System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".pdf");
                


            }
            catch { }
        }

   
        
        private string GabliName = "";
        private string GabliSharh = "";

        /// <summary>
        /// Doubles single quotes so the value can sit inside a quoted SQL literal. Null becomes "".
        /// For example, O'Brien becomes O''Brien.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }
        /// <summary>
        /// Passes the current form and Id to the attachment dialog through the shared
        /// Miritor.set_data fields, then shows that dialog modally.
        /// </summary>
        private void BtnMohasebe_Click(object sender, EventArgs e)
        {
            Miritor.set_data.code_dy = ClsFunction.code_dy.Trim();
            Miritor.set_data.FrmName = comboBox1.Text.Trim();

            // An empty Id opens the dialog with HasId false. Otherwise CodeRadif carries the Id.
            // OnlyShow and HasRecordInDb are set to false on every path.
            if (TId.Text.Trim() == "")
            {
                Miritor.set_data.CodeRadif = "";
                Miritor.set_data.HasId = false;
                Miritor.set_data.OnlyShow = false;
            }
            else
            {
                Miritor.set_data.CodeRadif = TId.Text.Trim();
                Miritor.set_data.HasId = true;
                if (EditButton.Enabled == true)
                {
                    Miritor.set_data.OnlyShow = false;
                }
                else
                {
                    Miritor.set_data.OnlyShow = false;
                }
                if (TId.Enabled == true)
                {
                    Miritor.set_data.HasRecordInDb = false;
                }
                else
                {
                    Miritor.set_data.HasRecordInDb = false;
                }

            }


            Miritor.set_data.SFormZamayem.ShowDialog();


        }

        /// <summary>
        /// Opens the form's Word file for editing. It uses the temporary copy if one exists,
        /// otherwise the file stored in FileWord, otherwise a new copy made from the template. The
        /// result is always the temporary .docx that Save later uploads. This method has no
        /// exception handler of its own.
        /// </summary>
        private void buttonX2_Click(object sender, EventArgs e)
        {
                    if (System.IO.File.Exists(System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx"))


                        Process.Start(System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx");
                    else
                    {
                        Microsoft.Office.Interop.Word.Application wordApplication1 = new Microsoft.Office.Interop.Word.ApplicationClass();
                        Microsoft.Office.Interop.Word.Document wordDocument = new Microsoft.Office.Interop.Word.DocumentClass();

                        DataTable dt = new DataTable();
                        // This looks for a stored Word file only when the temporary copy is
                        // missing.
                        dt = ClsFunction.FunQry(false,
                            "select FileWord  from H_Table_ParvaneForm where   Noe = N'" + Noe +
                            "' and   FileWord is not null and  NameForm=N'" + ClsFunction.toPersianSQL(comboBox1.Text.Trim()) +
                            "' and Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                        if (dt.Rows.Count > 0)
                        {
                            Object path = System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx";

                            string path2 = System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx";

                            // File.Delete does not throw when the file is absent. The stored bytes
                            // are then written out as the working copy and opened.
                            File.Delete(path2);
                            File.WriteAllBytes(path2, (byte[])(dt.Rows[0][0]));
                              Process.Start(System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx");
                        }
                        else
                        {
                      // No stored file exists, so the working copy is built from the template
                      // chosen by Noe and position, following the same rules as buttonX1_Click.
                      Object templatePathObj1 = System.Environment.CurrentDirectory + "\\ParvaneDoc\\" + comboBox1.SelectedIndex + ".docx";
                if (Noe  == 1)
                    templatePathObj1 = System.Environment.CurrentDirectory + "\\ParvaneDoc\\1\\" + (comboBox1.SelectedIndex + 1) + ".docx";
                  if (Noe  == 2)
                    templatePathObj1 = System.Environment.CurrentDirectory + "\\ParvaneDoc\\2\\" + (comboBox1.SelectedIndex + 1) + ".docx";

                


                if (System.IO.File.Exists(System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx"))
                    templatePathObj1 = System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx";

                object falseValue = false;
                object trueValue = true;
                object missingObj = System.Reflection.Missing.Value;

                wordApplication1.Visible = false;
                wordDocument = wordApplication1.Documents.Open(ref templatePathObj1,
                     ref missingObj, ref falseValue, ref missingObj, ref missingObj,
                     ref missingObj, ref missingObj, ref missingObj, ref missingObj, ref missingObj,
                     ref missingObj, ref trueValue, ref missingObj, ref missingObj, ref missingObj,
                     ref missingObj);

                wordDocument.Activate();
                wordApplication1.Selection.TypeParagraph();

                object fileNameObj = (System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx");

                
                // With no format argument, Word's default format is used and the template is
                // written out as the working .docx, which is then opened for the user.
                wordDocument.SaveAs(ref fileNameObj, ref missingObj, ref missingObj, ref missingObj, ref missingObj, ref missingObj,
                        ref missingObj, ref missingObj, ref missingObj, ref missingObj, ref missingObj,
                        ref missingObj, ref missingObj, ref missingObj, ref missingObj, ref missingObj);


                object missing = System.Reflection.Missing.Value;
                object doNotSave = Microsoft.Office.Interop.Word.WdSaveOptions.wdDoNotSaveChanges;
                object originalFormat = Microsoft.Office.Interop.Word.WdOriginalFormat.wdWordDocument;
                object roote = false;
                wordDocument.Close(ref doNotSave, ref originalFormat, ref roote);
                doNotSave = Microsoft.Office.Interop.Word.WdSaveOptions.wdDoNotSaveChanges;
                originalFormat = Microsoft.Office.Interop.Word.WdOriginalFormat.wdWordDocument;
                roote = false;
                wordApplication1.Quit(ref doNotSave, ref originalFormat, ref roote);

                   Process.Start(System.Environment.CurrentDirectory + "\\Temporary\\MatnName\\" + Fensaro.set_data.IdKarbar + "\\a" + (comboBox1.SelectedIndex + 1) + "aa" + TId.Text + ".docx");


                        }
                    }
        }

        /// <summary>
        /// F1 in the village box runs the village picker and then resets so the grid and the
        /// village name reflect the new choice.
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
        /// Loads the clicked row first, so the file actions below use its Id. A click in column 4,
        /// 5 or 6 (the a, b and c link cells) then opens the Word file, the PDF or the attachments,
        /// and any error is swallowed.
        /// </summary>
        private void Dg_Click(object sender, EventArgs e)
        {
                try
                {
                    TId.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                    if (Dg.CurrentColumn.Index == 4) buttonX2_Click(null, null);
                    if (Dg.CurrentColumn.Index == 5) buttonX1_Click(null, null);
                    if (Dg.CurrentColumn.Index == 6) BtnMohasebe_Click(null, null);
                }
                catch
                {}
        }

        /// <summary>
        /// Does the same as F1 in the village box: set up the picker, run it, then reset the form.
        /// </summary>
        private void ButtonX5_Click(object sender, EventArgs e)
        {
            calriro.set_narmafzar.NoeMali = 3;
            calriro.set_data.NoeBarname = "Dehyari";

            calriro.set_data.Lode();
            Reset();
        }

        /// <summary>
        /// F1 in the name box opens the person lookup form modally with Dgtype set to 112.
        /// </summary>
        private void TName_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode==Keys.F1)
            {
                Classfrm.SForm_ER_Khanevar_F1.Dgtype = 112;
                Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
            }
        }
    }
}
