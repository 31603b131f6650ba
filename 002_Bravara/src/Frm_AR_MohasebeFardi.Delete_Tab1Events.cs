/*
 * Partial form logic for an individual-fee screen whose tab control holds 23 tabs, each tab with
 * its own Id field and grid. Delete, print, export and attachment actions all branch on
 * tabControl2.SelectedTabIndex, so the tab index decides which Id box, type code and tables are
 * used. Deleting removes rows through ClsFunction.FunQry, writes an activity record and then calls
 * Reset1. Most of the key handlers limit what can be typed into the area and amount boxes and move
 * focus between controls. Checking ChSaken switches the amount between being computed by
 * mohasebe() and being typed in by hand.
 */
using System;
using System.Data;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using Janus.Windows.GridEX;
using Janus.Windows.GridEX.EditControls;

using fensaro;

using FarsiMessageBox;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Deletes the current record of the selected tab after the user confirms, then logs the
        /// action and resets the form. If the tab index is outside 0..22, Id stays "0" and Noe
        /// stays "".
        /// </summary>
        public void Delete()
        {
            // Each tab index from 0 to 22 reads its own Id box, so tab k uses TId(k+1); for
            // example, tab 4 reads TId5.
            string Id="0";
            if (tabControl2.SelectedTabIndex==0)
                Id = TId.Text.Trim(); 
            if (tabControl2.SelectedTabIndex == 1)
                Id = TId2.Text.Trim();
            if (tabControl2.SelectedTabIndex == 2)
                Id = TId3.Text.Trim();
            if (tabControl2.SelectedTabIndex == 3)
                Id = TId4.Text.Trim();
            if (tabControl2.SelectedTabIndex == 4 )
                Id = TId5.Text.Trim();
            if (tabControl2.SelectedTabIndex == 5)
                Id = TId6.Text.Trim();
            if (tabControl2.SelectedTabIndex == 6)
                Id = TId7.Text.Trim();
            if (tabControl2.SelectedTabIndex == 7 )
                Id = TId8.Text.Trim();
            if (tabControl2.SelectedTabIndex == 8)
                Id = TId9.Text.Trim();
            if (tabControl2.SelectedTabIndex == 9)
                Id = TId10.Text.Trim();
            if (tabControl2.SelectedTabIndex == 10 )
                Id = TId11.Text.Trim();
            if (tabControl2.SelectedTabIndex == 11)
                Id = TId12.Text.Trim();
            if (tabControl2.SelectedTabIndex == 12)
                Id = TId13.Text.Trim();
            if (tabControl2.SelectedTabIndex == 13 )
                Id = TId14.Text.Trim();
            if (tabControl2.SelectedTabIndex == 14)
                Id = TId15.Text.Trim();
            if (tabControl2.SelectedTabIndex == 15)
                Id = TId16.Text.Trim();
            if (tabControl2.SelectedTabIndex == 16)
                Id = TId17.Text.Trim();
            if (tabControl2.SelectedTabIndex == 17)
                Id = TId18.Text.Trim();
            if (tabControl2.SelectedTabIndex == 18)
                Id = TId19.Text.Trim();
            if (tabControl2.SelectedTabIndex == 19)
                Id = TId20.Text.Trim();
            if (tabControl2.SelectedTabIndex == 20)
                Id = TId21.Text.Trim();
            if (tabControl2.SelectedTabIndex == 21)
                Id = TId22.Text.Trim();
            if (tabControl2.SelectedTabIndex == 22)
                Id = TId23.Text.Trim();          
            // Single quotes are doubled because Id is put inside quoted SQL literals below.
            Id = Id.Replace("'", "''");
            // Noe is the type code stored for tabs 1 and up. Tabs 1–3 map to index−1 (tab 2 → "1")
            // and tabs 4–22 map to index+1 (tab 4 → "5", tab 22 → "23"), so codes 3 and 4 are
            // never produced. Tab 0 leaves Noe empty because its table has no type column.
            string Noe = "";
            if (tabControl2.SelectedTabIndex == 1)
                Noe = "0";
            if (tabControl2.SelectedTabIndex == 2)
                Noe = "1";
            if (tabControl2.SelectedTabIndex == 3)
                Noe = "2";
            if (tabControl2.SelectedTabIndex == 4)
                Noe = "5";
            if (tabControl2.SelectedTabIndex == 5)
                Noe = "6";
            if (tabControl2.SelectedTabIndex == 6)
                Noe = "7";
            if (tabControl2.SelectedTabIndex == 7)
                Noe = "8";
            if (tabControl2.SelectedTabIndex == 8)
                Noe = "9";
            if (tabControl2.SelectedTabIndex == 9)
                Noe = "10";
            if (tabControl2.SelectedTabIndex == 10)
                Noe = "11";
            if (tabControl2.SelectedTabIndex == 11)
                Noe = "12";
            if (tabControl2.SelectedTabIndex == 12)
                Noe = "13";
            if (tabControl2.SelectedTabIndex == 13)
                Noe = "14";
            if (tabControl2.SelectedTabIndex == 14)
                Noe = "15";
            if (tabControl2.SelectedTabIndex == 15)
                Noe = "16";
            if (tabControl2.SelectedTabIndex == 16)
                Noe = "17";
            if (tabControl2.SelectedTabIndex == 17)
                Noe = "18";
            if (tabControl2.SelectedTabIndex == 18)
                Noe = "19";
            if (tabControl2.SelectedTabIndex == 19)
                Noe = "20";
            if (tabControl2.SelectedTabIndex == 20)
                Noe = "21";
            if (tabControl2.SelectedTabIndex == 21)
                Noe = "22";
            if (tabControl2.SelectedTabIndex == 22)
                Noe = "23";
            DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0," آیا می خواهید اطلاعات فوق حذف شود؟ ","پیغام","تایید","انصراف","انصراف",MessageBoxButtons.YesNo,MessageBoxIcon.Question,MessageBoxDefaultButton.Button1,MessageBoxOptions.RightAlign );
            // Any answer other than Yes cancels the delete and returns focus to the person-name
            // box.
            if (result != DialogResult.Yes)
            { TNameShakhash.Focus(); }
            else
            {
                #region 0 حذف اطلاعات فرمهای قبض
                // Tab 0 rows live in their own table and are matched by Id and the current code_dy
                // only.
                if (tabControl2.SelectedTabIndex == 0)
                    ClsFunction.FunQry(false,"delete from Table_AR_MohasebeFardi  where Id='" + Id + "' and  code_dy='" + ClsFunction.code_dy+ "'");
                #endregion

                #region حذف اطلاعات فرمهای قبض به جز نوع0
                // All other tabs share one table, so Noe must also match, or records of other tabs
                // with the same Id would be removed.
                if (tabControl2.SelectedTabIndex > 0)
                    ClsFunction.FunQry(false, "delete from Table_AR_MohasebeFardiParvane  where Noe='" + Noe + "' and  Id='" + Id + "' and  code_dy='" + ClsFunction.code_dy + "'");
                #endregion

                #region حذف اطلاعات جدول نوع  بندها به قبض نوع 0 , 1 و 2
                // Only tabs 1, 2, 3 and 19 have detail rows in ParvaneM; they are matched through
                // NoeA with the same codes "0", "1", "2" and "20".
                if (tabControl2.SelectedTabIndex == 1 || tabControl2.SelectedTabIndex == 2 || tabControl2.SelectedTabIndex == 3 || tabControl2.SelectedTabIndex == 19)
                    ClsFunction.FunQry(false, " delete  from  Table_AR_MohasebeFardiParvaneM  where  NoeA='"+Noe+"' and Id = '" +Id+ "' and  code_dy='"+ClsFunction.code_dy+"'  ");
                #endregion

                #region حذف اطلاعات جدول نوع  بندها به قبض نوع 16
                // Tab 16 (Noe "17") also has rows in ParvaneD, and these are matched by Id and
                // code_dy without a type filter.
                if (tabControl2.SelectedTabIndex == 16)
                    ClsFunction.FunQry(false, " delete  from  Table_AR_MohasebeFardiParvaneD  where   Id = '" + Id + "' and  code_dy='" + ClsFunction.code_dy + "'  ");
                #endregion
                // Sharh_Save_Delete runs before the log call, whose detail text uses
                // Sharh_save_delete; the field is cleared afterwards so the next action starts
                // empty.
                Sharh_Save_Delete();
                // The date is converted from dRemoteDate to Shamsi, and the time is joined without
                // zero padding, so 9:05:03 is written as "9:5:3". The code part of the detail is
                // taken from TId whatever tab is selected.
                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), "کد:" + TId.Text.Trim() + "," + Sharh_save_delete,"");
                Sharh_save_delete = "";
                // dgcount is zeroed before Reset1 reloads the form.
                dgcount = 0;
                Reset1();
            }  
        }
        /// <summary>
        /// Any key except Enter, the arrow keys, F12 and F2 counts as editing the name. The stored
        /// family code, person id and the name box's Tag are then cleared, so a person picked
        /// earlier is no longer linked to the new text.
        /// </summary>
        private void TLastName_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return && e.KeyCode != Keys.Down && e.KeyCode != Keys.Up && e.KeyCode != Keys.Right && e.KeyCode != Keys.Left && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2)
            {
                CodeKhanevar = "0";
                IdShaksh = "0";
                TNameShakhash.Tag = "";
            }
        }
        private void TSharh_KeyDown(object sender, KeyEventArgs e)
        {
        }
        /// <summary>
        /// Exports the grid of tab 0 (Dg) or tab 1 (Dg2) to an .xlsx file. The other tabs write
        /// nothing even when a path is chosen.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            string path = string.Empty;
            SaveFileDialog dialog = new SaveFileDialog();
            dialog.Filter = "Excel files |*.xlsx";
            dialog.FilterIndex = 2;
            dialog.RestoreDirectory = true;
            // The form title is offered as the default file name.
            dialog.FileName = this.Text;
            if (dialog.ShowDialog() == DialogResult.OK)
            {
                path = dialog.FileName;
                try
                {
                    string FileName = path;
                    if (tabControl2.SelectedTabIndex == 0)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), FileName);
                    if (tabControl2.SelectedTabIndex == 1)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg2, ""), FileName);
                }
                catch (Exception)
                {
                    // If the export fails, the method returns silently and the file is not opened.
                    return;
                }
                try
                {
                    DataTable dt = new DataTable();
                    // The file is opened only when the settings table has a row with
                    // ShowExcel='1'. Process.Start hands the path to the shell, which opens it
                    // with the program registered for .xlsx. Any error there is ignored.
                    dt = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dt.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(path);
                    }

                }
                catch
                {
                }                
            }
        }
        private void Frm_ER_Adavat_VisibleChanged(object sender, EventArgs e)
        {
            // Each time the form's visibility changes, focus is put back on the person-name box.
            TNameShakhash.Focus();
            try
            {
                
            }
            catch
            {
            }
        }

        /// <summary>
        /// Fills the shared Miritor.set_data fields and then opens the attachment form modally. The
        /// fields must be set before ShowDialog, because that form reads them from this shared
        /// state.
        /// </summary>
        private void toolStripButton1_Click(object sender, EventArgs e)
        {
            Miritor.set_data.code_dy = ClsFunction.code_dy.Trim();
            Miritor.set_data.FrmName = this.Text.Trim();
            // An empty TId means there is no record yet, so the attachment form gets no row code.
            if (TId.Text.Trim()=="")
            {
                Miritor.set_data.CodeRadif = "";
                Miritor.set_data.HasId = false;
                Miritor.set_data.OnlyShow = false;
            }
            else
            {
                Miritor.set_data.CodeRadif = TId.Text.Trim();
                Miritor.set_data.HasId =true;
                // While EditButton is enabled the record is only being viewed, so the attachment
                // form is opened read-only.
                if (EditButton.Enabled)
                {
                    Miritor.set_data.OnlyShow = true;
                }
                else
                {
                    Miritor.set_data.OnlyShow = false;
                }
                // A disabled TId box is read as meaning the record already exists in the database.
                if (TId.Enabled)
                {
                    Miritor.set_data.HasRecordInDb = false;
                }
                else
                { Miritor.set_data.HasRecordInDb = true; }
            }
            Miritor.set_data.SFormZamayem.ShowDialog();
        }

        private void TAvarez_KeyDown(object sender, KeyEventArgs e)
        {
            // F1 opens the fee-picking form with formtype 91 and then calls Reset1 so the form
            // reflects the choice.
            if (e.KeyCode == Keys.F1)
            {      
                Classfrm.SFrm_AR_M_Avarez_F1.formtype = 91;
                Classfrm.SFrm_AR_M_Avarez_F1.ShowDialog();
                Reset1();
            }
        }

        /// <summary>
        /// Enter moves to Co2 when it is shown (Co1 index 3), otherwise straight to the area box
        /// TL.
        /// </summary>
        private void Co1_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                if (Co2.Visible)
                { Co2.Focus(); }
                else
                { TL.Focus(); }
            }
        }

        private void Co2_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
                TDate2.Focus();
        }
        /// <summary>
        /// Co2 and its label appear only for Co1 index 3. Any change of choice clears the fee,
        /// discount and total boxes, so an earlier result never stays beside a different selection.
        /// </summary>
        private void Co1_SelectedIndexChanged(object sender, EventArgs e)
        {
            try
            {
                if (Co1.SelectedIndex == 3)
                {
                    Co2.Visible = true;
                    labelX12.Visible = true;
                }
                else
                {
                    Co2.Visible = false;
                    labelX12.Visible = false;
                }
                TMabAvarez.Text = "";
                TDT.Text = "";
                TMT.Text = "";
                TMabkol.Text = "";
            }
            catch
            { }
        }

        /// <summary>
        /// Prints the current tab's record. Tab 0 uses PrintParvaneFardi, and every other tab uses
        /// PrintParvaneFardi2 with its own Id box, the fee title and a sub-type text.
        /// </summary>
        private void toolStripButton1_Click_1(object sender, EventArgs e)
        {
            string Noe;
            if (tabControl2.SelectedTabIndex == 0)
            {
                // On tab 0 the sub-type is Co1's item, or Co2's item when Co1 index 3 is chosen,
                // matching the case in which Co2 is visible.
                Noe =  Co1.SelectedItem.ToString();
                if (Co1.SelectedIndex == 3)
                    Noe = Co2.SelectedItem.ToString();
                Classfrm.SFormRep.PrintParvaneFardi(TId.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 1)
            {
                Noe = Co1_2.SelectedItem.ToString();
                Classfrm.SFormRep.PrintParvaneFardi2(TId2.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 2)
            {
                Noe = Co1_3.SelectedItem.ToString();
                Classfrm.SFormRep.PrintParvaneFardi2(TId3.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 3)
            {
                Noe = Co1_4.SelectedItem.ToString();
                Classfrm.SFormRep.PrintParvaneFardi2(TId4.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            // Tabs without a sub-type combo pass an empty sub-type.
            if (tabControl2.SelectedTabIndex == 4)
            {
                Noe ="";
                Classfrm.SFormRep.PrintParvaneFardi2(TId5.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 5)
            {
                Noe = Co1_6.SelectedItem.ToString();
                Classfrm.SFormRep.PrintParvaneFardi2(TId6.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 6)
            {
                Noe = Co1_7.SelectedItem.ToString();
                Classfrm.SFormRep.PrintParvaneFardi2(TId7.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 7)
            {
                Noe = "";
                Classfrm.SFormRep.PrintParvaneFardi2(TId8.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 8)
            {
                Noe = "";
                Classfrm.SFormRep.PrintParvaneFardi2(TId9.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 9)
            {
                Noe = Co1_10.SelectedItem.ToString();
                Classfrm.SFormRep.PrintParvaneFardi2(TId10.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 10 )
            {
                Noe = Co1_11.SelectedItem.ToString();
                Classfrm.SFormRep.PrintParvaneFardi2(TId11.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 11 )
            {
                Noe = "";
                Classfrm.SFormRep.PrintParvaneFardi2(TId12.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 12)
            {
                Noe = Co1_13.SelectedItem.ToString();
                Classfrm.SFormRep.PrintParvaneFardi2(TId13.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 13  )
            {
                Noe = "";
                Classfrm.SFormRep.PrintParvaneFardi2(TId14.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 14  )
            {
                Noe = "";
                Classfrm.SFormRep.PrintParvaneFardi2(TId15.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 15 )
            {
                Noe = "";
                Classfrm.SFormRep.PrintParvaneFardi2(TId16.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 16 )
            {
                Noe = "";
                Classfrm.SFormRep.PrintParvaneFardi2(TId17.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 17)
            {
                Noe = "";
                Classfrm.SFormRep.PrintParvaneFardi2(TId18.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 18)
            {
                Noe = "";
                Classfrm.SFormRep.PrintParvaneFardi2(TId19.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 19)
            {
                Noe = Co1_20.SelectedItem.ToString();
                Classfrm.SFormRep.PrintParvaneFardi2(TId20.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            // On tab 20 only two fee titles take their sub-type from Co1_21; every other title,
            // listed or not, keeps the empty value set first.
            if (tabControl2.SelectedTabIndex == 20)
            {
                Noe = "";
                if (TAvarez.Text.Trim()==	"عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی") {Noe = "";}
                if (TAvarez.Text.Trim()==	"عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی") {Noe = "";}
                if (TAvarez.Text.Trim()==	"عوارض مستحدثات واقع در محوطه املاک (آلاچیق، پارکینگ مسقف، استخر)") {Noe = Co1_21.SelectedItem.ToString();}
                if (TAvarez.Text.Trim()==	"عوارض صدور مجوز احداث و نصب تاسیسات روستایی ( دکلها ، تجهیزات و آنتن های مخابراتی ، ترانسفورماتور ها و نظائر آنها )") {Noe = Co1_21.SelectedItem.ToString();}
                if (TAvarez.Text.Trim()==	"عوارض چشمه های معدنی") {Noe = "";}
                if (TAvarez.Text.Trim()==	"بهای خدمات ایمنی و آتش نشانی") {Noe = "";}
                if (TAvarez.Text.Trim()==	"بهای خدمات استفاده از پارکینگ های عمومی") {Noe = "";}
                if (TAvarez.Text.Trim()==	"بهای خدمات مهاجرین و اتباع خارجی") {Noe = "";}
                if (TAvarez.Text.Trim()==	"بهای خدمات استفاده از مراکز رفاهی ، تفریحی ، فرهنگی ، ورزشی ، اجتمائی و خدماتی") {Noe = "";}

                Classfrm.SFormRep.PrintParvaneFardi2(TId21.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 21)
            {
                Noe = "";
                Classfrm.SFormRep.PrintParvaneFardi2(TId22.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
            if (tabControl2.SelectedTabIndex == 22)
            {
                Noe = "";
                Classfrm.SFormRep.PrintParvaneFardi2(TId23.Text, TAvarez.Text.Trim(), Noe.ToString());
            }
        }

        private void tabControlPanel1_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Key filter for the area box TL. It allows digits, control keys and a single dot, and
        /// stops typing once the text holds a dot followed by two digits, except for backspace. For
        /// example, "12.34" refuses a further '5'.
        /// </summary>
        private void TL_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (Regex.IsMatch(TL.Text, @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8/*شرط بک اسپیس*/)
            {
                e.Handled = true;
            }
            if (!Char.IsControl(e.KeyChar) && !Char.IsDigit(e.KeyChar) && e.KeyChar != '.' && Convert.ToChar(e.KeyChar) != 8/*شرط بک اسپیس*/)
            {
                e.Handled = true;
            }
            // A second dot is refused when the text already contains one.
            if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Normalises TL when focus leaves it. A lone "." is cleared, and some lengths without a
        /// dot get one inserted after the third character.
        /// </summary>
        private void TL_Leave(object sender, EventArgs e)
        {
            if (TL.Text.Trim() != "")
            {
                int count = TL.Text.Trim().Count();
                if (count == 1)
                {
                    if (TL.Text.Trim().Contains(".") == true)
                    { TL.Text = ""; }
                }
                // For example, "1234" becomes "123.4".
                if (count == 4)//999.9
                {
                    if (!TL.Text.Trim().Contains("."))
                    {
                        TL.Text = TL.Text.Substring(0, 1) + TL.Text.Substring(1, 1) + TL.Text.Substring(2, 1) + "." + TL.Text.Substring(3, 1);
                    }
                }
                // For example, "12345" becomes "123.45".
                if (count == 5)//999.99
                {
                    if (!TL.Text.Trim().Contains("."))
                    {
                        TL.Text = TL.Text.Substring(0, 1) + TL.Text.Substring(1, 1) + TL.Text.Substring(2, 1) + "." + TL.Text.Substring(3, 1) + TL.Text.Substring(4, 1);
                    }
                }

                // Six characters are cut to three digits, a dot and two digits: "123456" becomes
                // "123.45", and "1234.5" (dot at index 4) also becomes "123.45". After the first
                // rewrite the dot sits at index 3, so the second branch does not run on that
                // result.
                if (count == 6)
                {
                    if (!TL.Text.Trim().Contains("."))
                    {
                        TL.Text = TL.Text.Substring(0, 1) + TL.Text.Substring(1, 1) + TL.Text.Substring(2, 1) + "." + TL.Text.Substring(3, 1) + TL.Text.Substring(4, 1);
                    }
                    if (TL.Text.Trim().Contains(".") && TL.Text.Substring(4, 1) == ".")
                    {
                        TL.Text = TL.Text.Substring(0, 1) + TL.Text.Substring(1, 1) + TL.Text.Substring(2, 1) + "." + TL.Text.Substring(3, 1) + TL.Text.Substring(5, 1);
                    }
                }
            }
        }

        /// <summary>
        /// Changing ChSal reloads the form through Reset1, and any error is swallowed.
        /// </summary>
        private void ChSal_CheckedChanged(object sender, EventArgs e)
        {
            try
            {
                Reset1();             
            }
            catch
            { }
        }

        private void Dg_CellEdited(object sender, ColumnActionEventArgs e)
        {
            
        }

        /// <summary>
        /// Switches between manual and computed fee entry. When ChSaken is checked, the calculate
        /// button is disabled and TMabAvarez is opened for typing; when unchecked, the reverse
        /// applies. Both paths clear the fee, total, discount and percent boxes so that old values
        /// do not mix with the new mode.
        /// </summary>
        private void ChSakenClik()
        {
            if (ChSaken.Checked)
            { 
                BtnMohasebe.Enabled = false;
                TMabAvarez.Enabled = true;
                TMabAvarez.Clear();
                TMabkol.Clear();
                TMT.Clear();
                TDT.Clear();
            }
            else
            {
                BtnMohasebe.Enabled = true;
                TMabAvarez.Enabled = false;
                TMabAvarez.Clear();
                TMabkol.Clear();
                TMT.Clear();
                TDT.Clear();
            }
        }
        private void ChSaken_Click(object sender, EventArgs e)
        {
            ChSakenClik();
        }

        /// <summary>
        /// Escape re-applies the state for the current check value without changing it.
        /// </summary>
        private void ChSaken_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape )
                ChSakenClik();
        }
        /// <summary>
        /// Checks that the name, fee title, date and area are filled and that the date is valid,
        /// then computes the fee. The total is the fee minus TMT; for example, a fee of 1000 with
        /// TMT 150 gives 850.
        /// </summary>
        private void BtnMohasebe_Click(object sender, EventArgs e)
        {
            // The non-short-circuit | evaluates all four emptiness checks; the result is the same
            // as with ||.
            if (string.IsNullOrEmpty(TNameShakhash.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate.Text.Trim()) | string.IsNullOrEmpty(TL.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
                if (!ClsFunction.IsDate(TDate.Text))
                {
                    MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else
                {
                    double Mab = mohasebe();
                    TMabAvarez.Text = Mab.ToString();
                    TMabkol.Text = (ClsFunction.Val(TMabAvarez.Text.Trim()) - ClsFunction.Val(TMT.Text)).ToString();
                }
        }

        /// <summary>
        /// Key filter for TDT. Nothing can be typed while the fee evaluates to 0. Otherwise the
        /// text as it would be after the key must not exceed 100 and may hold only one dot.
        /// </summary>
        private void TDT_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                // When the whole text is selected, a typed digit replaces it outright and the
                // caret moves to the end.
                if (TDT.SelectedText.Length == TDT.Text.Length & Char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT.Text = e.KeyChar.ToString();
                    TDT.SelectionStart = TDT.Text.Length;
                }
                // The check builds the text that would result by removing the selection and
                // inserting the key. For example, "10" with the caret at the end plus '1' gives
                // 101, which is refused.
                if (ClsFunction.Val(TDT.Text.Remove(TDT.SelectionStart, TDT.SelectionLength).Insert(TDT.SelectionStart, e.KeyChar.ToString()).Trim()) > 100)
                    e.Handled = true;
                if (TDT.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;
                // u is the index of the dot, or −1 when there is none, in which case no decimal
                // limit applies. With the dot at index 2, up to three decimals are accepted
                // ("12.345"); with the dot at index 1, up to two ("1.23"). Backspace is always let
                // through.
                int u = (TDT.Text.Trim().IndexOf("."));
                if (e.KeyChar.ToString() != "\b" && ((TDT.Text.Trim() + e.KeyChar).Length > u + 4 && u == 2 || (TDT.Text.Trim() + e.KeyChar).Length > u + 3 && u == 1))
                    e.Handled = true;
            }
        }

        /// <summary>
        /// The TMT box accepts no typing until a non-zero fee is present.
        /// </summary>
        private void TMT_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (ClsFunction.Val(TMabAvarez.Text.Trim()) == 0)
            {
                e.Handled = true;
            }            
        }

        private void ChSaken_CheckedChanged(object sender, EventArgs e)
        {
            
        }

    }
}
