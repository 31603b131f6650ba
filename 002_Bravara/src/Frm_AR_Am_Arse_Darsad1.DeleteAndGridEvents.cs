/*
 * Holds the delete handlers, grid selection handlers, tab switching and grid refresh routines for
 * one form that keeps several lists of records, each tied to the list code held in CodeList. Each
 * Delete method asks for a Yes/No confirmation and then removes one row by the Id shown in a text
 * box. It then sets dgcount to 0 and calls the matching Reset method. Reset methods clear the grid
 * filter and reset the buttons, then call a Dgshow method that re-queries the table for CodeList
 * and code_dy and rebinds the grid. Grid clicks and key presses copy the first cell of the current
 * row into an Id text box. TIdD_TextChanged uses that Id to load or clear the editor fields.
 */
using System;
using System.Data;
using System.Data.OleDb;
using System.Windows.Forms;
using DevComponents.DotNetBar.Controls;
using DevComponents.DotNetBar;
using FarsiMessageBox;
using System.Drawing.Drawing2D;
using System.Runtime.Serialization.Formatters.Binary;
using System.Linq;
using System.Data.SqlClient;
using DevComponents.Editors;
using Janus.Windows.GridEX;
using System.Net.Mail;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {
        /// <summary>
        /// Works like the other Delete methods: on any answer but Yes it only moves focus back to
        /// CoVs and deletes nothing.
        /// </summary>
        public void Deletefh()
        {
            DialogResult result = MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result != DialogResult.Yes)
            {
                CoVs.Focus();
                return;
            }
            // Single quotes in the typed Id are doubled so the text stays inside the SQL string
            // literal; CodeList is inserted as is.
            ClsFunction.FunQry(false, "delete from          Table_ER_ZarayebListFaaliyat  where Id='" + TIdVs.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList + "' ");
            // Setting dgcount to 0 before the reset makes the refreshed grid take the dgcount == 0
            // branch rather than jumping to the last row.
            dgcount = 0;
            ResetFH();
        }

        /// <summary>
        /// Same confirm, delete and reset sequence as Deletefh, applied to
        /// Table_ER_ZarayebListTablo using TIdTab, and focus returns to CoNt on cancel.
        /// </summary>
        public void DeleteTablo()
        {
            DialogResult result = MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result != DialogResult.Yes)
            {
                CoNt.Focus();
                return;
            }
            ClsFunction.FunQry(false, "delete from          Table_ER_ZarayebListTablo  where Id='" + TIdTab.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList + "' ");
            dgcount = 0;
            ResetTablo();
        }

        /// <summary>
        /// Unlike Deletefh and DeleteTablo, this delete also matches code_dy, so only the row
        /// belonging to the current ClsFunction.code_dy is removed.
        /// </summary>
        public void DeleteKm()
        {
            DialogResult result = MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result != DialogResult.Yes)
            {
                IdM.Focus();
                return;
            }
            ClsFunction.FunQry(false, "delete from          Table_ER_ZarayebListMashin  where Id='" + TIdM.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList+"'  and code_dy='"+ ClsFunction.code_dy + "'  ");
            dgcount = 0;
            ResetKM();
        }

        /// <summary>
        /// Deletes from Table_ER_ZarayebListJVN by TIdVn, CodeList and code_dy, then reloads
        /// through ResetJT.
        /// </summary>
        public void DeleteJT()
        {
            DialogResult result = MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result != DialogResult.Yes)
            {
                CoVn.Focus();
                return;
            }
            ClsFunction.FunQry(false, "delete from      Table_ER_ZarayebListJVN   where Id='" + TIdVn.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList + "'  and code_dy='" + ClsFunction.code_dy + "'  ");
            dgcount = 0;
            ResetJT();
        }
        /// <summary>
        /// Besides deleting, this method passes the text collected in Sharh_save_deleteDaftarche to
        /// ClsFunction.Amalkard, so Sharh_Save_DeleteDaftarche must run before it if that text is
        /// to be filled.
        /// </summary>
        public void DeleteDarajeParvaneQ()
        {
            DialogResult result = MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result != DialogResult.Yes)
            {
                KarbariQ.Focus();
                return;
            }
            ClsFunction.FunQry(false, "delete  from Table_ER_ZarayebParvaneQ  where " 
                                       +" code_dy='"+ ClsFunction.code_dy + "'  and Id='" + TIdQ.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList + "' ");
            // The date comes from ClsFunction.MiladiToShamsi applied to the year, month and day of
            // Classfrm.dRemoteDate.
            string IdKarbar = ClsFunction.IdKarbar; string Date = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
            // The time is built without zero padding, so 9 hours, 5 minutes and 3 seconds become
            // "9:5:3".
            ClsFunction.Amalkard(IdKarbar, Date, Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
            // Sharh_Save_DeleteDaftarche only appends, so the text is cleared here to keep the
            // next operation from carrying this one's fields.
            Sharh_save_deleteDaftarche = "";
            dgcount = 0;
            ResetDarsadParvaneQ();
        }

        /// <summary>
        /// Rows in Table_ER_ZarayebOr are keyed by NoeZarib rather than IdZ, and the list row's
        /// Khosusiat flag is kept in step with whether any such rows remain.
        /// </summary>
        public void DeleteZarayebOR()
        {
            DialogResult result = MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result != DialogResult.Yes)
            {
                Co2.Focus();
                return;
            }
            ClsFunction.FunQry(false, "delete from Table_ER_ZarayebOr  where Id='" + TIdZarib.Text.Trim().Replace("'", "''") + "' and NoeZarib='" + CodeList +"' ");
            DataTable dt_how = new DataTable();
            // Re-reads the remaining rows for this CodeList after the delete, so the count
            // reflects the row just removed.
            dt_how= ClsFunction.FunQry(false, "select Id from Table_ER_ZarayebOr where NoeZarib='" + CodeList + "' ");
            // When the last row for CodeList is gone, Khosusiat on the Table_ER_ZarayebList row
            // whose Id equals CodeList is set to '0'; while rows remain it is left unchanged.
            if (dt_how.Rows.Count == 0)
            {
                ClsFunction.FunQry(false, " update Table_ER_ZarayebList set Khosusiat='0' where Id='" + CodeList + "' ");
            }
            string IdKarbar = ClsFunction.IdKarbar; string Date = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
            ClsFunction.Amalkard(IdKarbar, Date, Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
            Sharh_save_deleteDaftarche = "";
            dgcount = 0;
            ResetZaraibOR();
        }

        /// <summary>
        /// Deletes from Table_ER_ZarayebListGathderakht by TIdGDr and CodeList without a code_dy
        /// condition, then reloads through ResetGDrOR.
        /// </summary>
        public void DeleteGdr_OR()
        {
            DialogResult result = MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result != DialogResult.Yes)
            {
                CoVn.Focus();
                return;
            }
            ClsFunction.FunQry(false, "delete from      Table_ER_ZarayebListGathderakht   where Id='" + TIdGDr.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList + "'    ");
            dgcount = 0;
            ResetGDrOR();
        }

        /// <summary>
        /// Copies the first cell of the current row into TId; if no row is current or the cell is
        /// null, the exception is swallowed and TId keeps its previous text.
        /// </summary>
        private void Dg_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Same as Dg_MouseDown, so moving through rows with the keyboard updates TId after each
        /// key is released.
        /// </summary>
        private void Dg_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Appends a label and value for each non-empty field among TAzMetrajh, TTaMetrajh, TDarsad
        /// and TSharhlist, each ending in a comma, to the shared Sharh_save_deleteDaftarche text.
        /// </summary>
        public void Sharh_Save_DeleteDaftarche()
        {
           
            // Empty fields add nothing; with TDarsad "12" and TSharhlist "x", two pairs are
            // appended and the text ends with a trailing comma.
            if (TAzMetrajh.Text.Trim() != "")
                Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "از متراژ:" + TAzMetrajh.Text.Trim() + ",";
            if (TTaMetrajh.Text.Trim() != "")
                Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "تا متراژ:" + TTaMetrajh.Text.Trim() + ",";

            if (TDarsad.Text.Trim() != "")
                Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "درصد:" + TDarsad.Text.Trim() + ",";
            
            if (TSharhlist.Text.Trim() != "")
                Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "شرح:" + TSharhlist.Text.Trim() + ",";
        }

        /// <summary>
        /// Writing TIdD.Text raises TIdD_TextChanged, so each key release in DgDaftarche reloads
        /// the editor for the current row.
        /// </summary>
        private void DgDaftarche_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TIdD.Text = DgDaftarche.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Same as DgDaftarche_KeyUp for mouse clicks; exceptions from an empty grid leave TIdD
        /// unchanged.
        /// </summary>
        private void DgDaftarche_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TIdD.Text = DgDaftarche.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Loads the Table_ER_Zarayeb row matching TIdD and CodeList into the editor and locks it
        /// for viewing; if there is no match, it clears and unlocks the editor for a new entry.
        /// </summary>
        private void TIdD_TextChanged(object sender, EventArgs e)
        {
            dtr2 = ClsFunction.FunQry(false, "select * from Table_ER_Zarayeb where  Id='" + TIdD.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList + "' ");
            if (dtr2.Rows.Count > 0)
            {
                // NoeGroh and NoeAvarez are stored as numbers that are used directly as combo box
                // indexes, so they must be within the range of the items in Co2 and comboAV.
                Co2.SelectedIndex = Convert.ToInt16(dtr2.Rows[0]["NoeGroh"].ToString());
                TAzMetrajh.Text = dtr2.Rows[0]["DateAs"].ToString();
                TTaMetrajh.Text = dtr2.Rows[0]["DateTa"].ToString();
                comboAV.SelectedIndex = Convert.ToInt16(dtr2.Rows[0]["NoeAvarez"].ToString());
                TDarsad.Text = dtr2.Rows[0]["Darsad"].ToString();
                // Only when code_dy starts with "04" is the stored Darsad value shown as a grouped
                // whole number.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    if (TDarsad.Text != string.Empty)
                    {
                        // Removes "/00" before parsing, so "1500/00" becomes 1500 and is shown as
                        // "1,500" with no decimals; the caret is then placed at the end.
                        TDarsad.Text = double.Parse(TDarsad.Text.Replace("/00", "")).ToString("N0");
                        TDarsad.Select(TDarsad.TextLength, 0);
                    }
                }
                TSharhlist.Text = dtr2.Rows[0]["Shath"].ToString();
                // A found record leaves only EditButton enabled, so the user must press Edit
                // before changing the fields.
                TTaMetrajh.Enabled = false; TDarsad.Enabled = false; TSharhlist.Enabled = false; SaveButton.Enabled = false; EditButton.Enabled = true; Co2.Enabled = false; comboAV.Enabled = false;
                TDarsad.Enabled = false; TAzMetrajh.Enabled = false; TTaMetrajh.Enabled = false; TSharhlist.Enabled = false;
            }
            // The no-match branch resets both combo boxes to their first item and enables saving
            // instead of editing.
            if (dtr2.Rows.Count < 1)
            {
                Co2.SelectedIndex = 0;
                comboAV.SelectedIndex = 0;
                TDarsad.Text = "";
                TSharhlist.Text = "";
                TDarsad.Enabled = true; TSharhlist.Enabled = true;
                SaveButton.Enabled = true; EditButton.Enabled = false; comboAV.Enabled = true; Co2.Enabled = true; TDarsad.Enabled = true; TSharhlist.Enabled = true;
                // When code_dy starts with "04", the ZaribFlag setting decides whether the range
                // fields are fixed to the whole current year or left free.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    DataTable dt_How = new DataTable();
                    dt_How = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                    // The first cell of the first row is compared with the text "False", so the
                    // setting table is expected to return at least one row.
                    if (dt_How.Rows[0][0].ToString() == "False")
                    {
                        TAzMetrajh.Enabled = false;
                        TTaMetrajh.Enabled = false;
                        // The year is the first four characters of Fensaro.set_data.date_roze, and
                        // the range starts at month 01, day 01 of that year.
                        TAzMetrajh.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                        // Day 12/30 is used when ClsFunction.IsDate accepts it for that year,
                        // otherwise 12/29, so the range ends on the last valid day of the year.
                        if(ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
                            TTaMetrajh.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        else
                            TTaMetrajh.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    }
                    else
                    {
                        TAzMetrajh.Enabled = true;
                        TTaMetrajh.Enabled = true;
                        TAzMetrajh.Text = ""; TTaMetrajh.Text = "";
                    }
                }
                else
                {
                    // For other code_dy prefixes, the range fields are always editable and start
                    // empty.
                    TAzMetrajh.Enabled = true;
                    TTaMetrajh.Enabled = true;
                    TAzMetrajh.Text = "";
                    TTaMetrajh.Text = "";
                }
            }
        }

        /// <summary>
        /// Switching tabs reloads the list that belongs to the chosen tab, and then for "04" codes
        /// changes the Darsad captions and formatting.
        /// </summary>
        private void tab1_SelectedTabChanged(object sender, TabStripTabChangedEventArgs e)
        {
          
            // Tab 0 hides the detail tab items and resets CodeList to 0, so the detail tabs cannot
            // be reached without a list being chosen again.
            if (tab1.SelectedTabIndex == 0)
            {
                tabItem5.Visible = false;
                tabItem4.Visible = false;
                tabItem8.Visible = false;
                tabItem10.Visible = false;
                tabItem12.Visible = false;
                tabItem13.Visible = false;
                tabItem16.Visible = false;
                tabItem18.Visible = false;
                tabItem19.Visible = false;
                tabItem24.Visible = false;
                tabItem22.Visible = false;
                tabItem23.Visible = false;
                tabItem32.Visible = false;
                tabItem34.Visible = false;
                tabItem36.Visible = false;
                ChSal.Visible = false;
                CodeList = 0;
                TitleLabel.Text = "";
                try
                {
                    // Unbinding the grid is wrapped in a try so a failure here does not stop
                    // Resetarzesh from running.
                    DgDaftarche.DataSource = null;
                }
                catch
                {
                }
                Resetarzesh();
            }
            else
                ChSal.Visible = true;
            // The title shows at most the first 50 characters of the trimmed name, and Math.Min
            // keeps Substring in range when trimming makes the name shorter than 50.
            if (tab1.SelectedTabIndex == 1 && CodeList != 0)
            {
                lengh = TName.Text.Length;
                if (lengh > 50)
                    TitleLabel.Text = "نام :" + TName.Text.Trim().Substring(0, Math.Min(50, TName.Text.Trim().Length));
                else
                {
                    TitleLabel.Text = "نام :" + TName.Text.Trim();
                }
            }
            // Each tab index from 1 to 17 calls exactly one Reset or Dgshow-driven routine, so
            // adding a tab requires adding its index here.
            if (tab1.SelectedTabIndex == 1)
                ResetDaftarche();
            if (tab1.SelectedTabIndex == 2)
                ResetDarsadParvane();
            if (tab1.SelectedTabIndex == 3)
                ResetDarsadAtash();
            if (tab1.SelectedTabIndex == 4)
                ResetPalmosana();
            if (tab1.SelectedTabIndex == 5)
                ResetTA();
            if (tab1.SelectedTabIndex == 6)
                ResetFH();
            if (tab1.SelectedTabIndex == 7)
                ResetTablo();
            if (tab1.SelectedTabIndex == 8)
                ResetKM();
            if (tab1.SelectedTabIndex == 9)
                ResetJT();
            if (tab1.SelectedTabIndex == 10)
                ResetGDr();
            if (tab1.SelectedTabIndex == 11)
                ResetTafArse();
            if (tab1.SelectedTabIndex == 12)
                ResetHafari();
            if (tab1.SelectedTabIndex == 13)
                ResetMashgalF();
            if (tab1.SelectedTabIndex == 14)
                ResetElhag();
            if (tab1.SelectedTabIndex == 15)
                ResetDarsadParvaneQ();
            if (tab1.SelectedTabIndex == 16)
                ResetZaraibOR();
            if (tab1.SelectedTabIndex == 17)
                ResetGDrOR();
          
            // With a "04" code, TDarsad holds an amount of up to 15 characters instead of a
            // percentage, and the captions change to match.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                comboAV.Visible = true;
                labelX100.Visible = true;
                labelX6.Text = "مبلغ پیشنهادی";
                labelX2.Text = "ریال";
                TDarsad.MaxLength = 15;
                if (TDarsad.Text != string.Empty)
                {
                    // Commas are removed before parsing, so "1234567" or "1,234,567" both become
                    // "1,234,567"; text that is not a whole number makes long.Parse throw.
                    TDarsad.Text = long.Parse(TDarsad.Text.Replace(",", "")).ToString("#,0");
                    TDarsad.Select(TDarsad.TextLength, 0);
                }
            }
        }
        /// <summary>
        /// Clears the DgGateD filter, reloads it through DgshowGDr and returns the buttons to the
        /// new-entry state with focus on TDateAsA1.
        /// </summary>
        public void ResetGDr()
        {
            try
            {
                // Clearing the filter first makes the reloaded grid show every row; the try covers
                // a grid whose RootTable is not yet set.
                DgGateD.RootTable.FilterCondition = null;
            }
            catch
            {
            }

            TDeh.Text = ClsFunction.Name_dy;
            // Setting a space and then an empty string makes TextChanged fire even when the box
            // was already empty.
            TIdGDr.Text = " ";
            TIdGDr.Text = "";
            tab1.Tabs[0].Visible = true;

            DgshowGDr();
            DgGateD.Enabled = true;
            // After a reset only New and Save are enabled; Delete and Edit stay off until a row is
            // selected.
            NewButton.Enabled = true; DeleteButton.Enabled = false; EditButton.Enabled = false; SaveButton.Enabled = true;
            TDateAsA1.Focus();
        }
        /// <summary>
        /// Same reset pattern as ResetGDr for DgGateOr, also setting NoeD and OmreD to their first
        /// item before focusing NoeD.
        /// </summary>
        public void ResetGDrOR()
        {
            try
            {
                DgGateOr.RootTable.FilterCondition = null;
            }
            catch
            {
            }
          
            TDeh.Text = ClsFunction.Name_dy;
            TIdGOR.Text = " ";
            TIdGOR.Text = "";
            tab1.Tabs[0].Visible = true;

            DgshowGDr_Or();
            DgGateOr.Enabled = true;
            NewButton.Enabled = true; DeleteButton.Enabled = false; EditButton.Enabled = false; SaveButton.Enabled = true;
            NoeD.SelectedIndex = 0; OmreD.SelectedIndex = 0;
            NoeD.Focus();
        }
        /// <summary>
        /// Same reset pattern for the DgTafkikArse grid, reloading through DgshowTafArse and
        /// focusing cno1.
        /// </summary>
        public void ResetTafArse()
        {
            try
            {
                DgTafkikArse.RootTable.FilterCondition = null;
            }
            catch
            {
            }

            TDeh.Text = ClsFunction.Name_dy;
            TIdTafkikArse.Text = " ";
            TIdTafkikArse.Text = "";
            tab1.Tabs[0].Visible = true;

            DgshowTafArse();
            DgTafkikArse.Enabled = true;
            NewButton.Enabled = true; DeleteButton.Enabled = false; EditButton.Enabled = false; SaveButton.Enabled = true;
            cno1.Focus();
        }
        /// <summary>
        /// TIdHafari is set three times in a row; only the final empty value stays, and the space
        /// before it forces TextChanged to fire.
        /// </summary>
        public void ResetHafari()
        {
            try
            {
                DgHaf.RootTable.FilterCondition = null;
            }
            catch
            {
            }
         
            TIdHafari.Text = ClsFunction.Name_dy;
            TIdHafari.Text = " ";
            TIdHafari.Text = "";
            tab1.Tabs[0].Visible = true;

            DgshowHafari();
            DgHaf.Enabled = true;
            NewButton.Enabled = true; DeleteButton.Enabled = false; EditButton.Enabled = false; SaveButton.Enabled = true;
            conoe2.Focus();
        }
        /// <summary>
        /// Same reset pattern for Dg13, reloading through DgshowMashgalF and focusing TDateAs13.
        /// </summary>
        public void ResetMashgalF()
        {
            try
            {
                Dg13.RootTable.FilterCondition = null;
            }
            catch
            {
            }
          
            TId13.Text = ClsFunction.Name_dy;
            TId13.Text = " ";
            TId13.Text = "";
            tab1.Tabs[0].Visible = true;

            DgshowMashgalF();
            Dg13.Enabled = true;
            NewButton.Enabled = true; DeleteButton.Enabled = false; EditButton.Enabled = false; SaveButton.Enabled = true;
            TDateAs13.Focus();
        }
        /// <summary>
        /// Reloads Dg13 from Table_ER_ZarayebListMashagel for the current CodeList and code_dy,
        /// ordered by Id.
        /// </summary>
        public void DgshowMashgalF()
        {
            toolStripButton1.Visible = true;
            string sal = "";
            // When ChSal is checked, rows are limited to TDateAsA values between month 01, day 01
            // and month 12, day 30 of the year taken from date_roze.
            if (ChSal.Checked)
                sal =
                    "  and  TDateAsA>='"+ Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsA<='"+ Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";

            DataTable dt13 = new DataTable();

            dt13 =
                ClsFunction.FunQry(false,
                    " select *  " +
                    " FROM            Table_ER_ZarayebListMashagel  where  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' " + sal +
                    "    order by Id");
            // Unbinding before the new DataSource is assigned makes the grid rebuild from the
            // fresh table.
            try
            {
                Dg13.DataSource = null;

            }
            catch
            {
            }
            
            Dg13.DataSource = dt13;
            // Sort keys are cleared so the grid keeps the query's order by Id instead of a sort
            // left over from before.
            Dg13.RootTable.SortKeys.Clear();
            Dg13.RootTable.AllowEdit = InheritableBoolean.True; 
            // dgcount 1 moves to the last row, which is the highest Id given the ordering; any
            // failure, such as an empty grid, is ignored.
            if (dgcount == 1)
            {
                try
                {
                    Dg13.Row = Dg13.RowCount - 1;
                }
                catch
                {
                }
            }
            // dgcount 0 is the value the Delete methods set, and it assigns the fixed row value -3
            // instead of selecting a data row.
            if (dgcount == 0)
            {
                try
                {
                    Dg13.Row = -3;
                }
                catch
                {
                }
            }
        }
        /// <summary>
        /// Same reset pattern for Dg14, reloading through DgshowElhag and focusing TDateAs14.
        /// </summary>
        public void ResetElhag()
        {
            try
            {
                Dg14.RootTable.FilterCondition = null;
            }
            catch
            {
            }
            TId14.Text = ClsFunction.Name_dy;
            TId14.Text = " ";
            TId14.Text = "";
            tab1.Tabs[0].Visible = true;

            DgshowElhag();
            Dg14.Enabled = true;
            NewButton.Enabled = true; DeleteButton.Enabled = false; EditButton.Enabled = false; SaveButton.Enabled = true;
            TDateAs14.Focus();
        }
        /// <summary>
        /// Same load pattern as DgshowMashgalF, reading Table_ER_ZarayebListElhagBeRosta into Dg14.
        /// </summary>
        public void DgshowElhag()
        {
            toolStripButton1.Visible = true;
            string sal = "";
            if (ChSal.Checked)
                sal =
                    "  and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";

            DataTable dt14 = new DataTable();

            dt14 =
                ClsFunction.FunQry(false,
                    " select *  " +
                    " FROM            Table_ER_ZarayebListElhagBeRosta  where  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' " + sal +
                    "    order by Id");
            try
            {
                Dg14.DataSource = null;

            }
            catch
            {
            }
            
            Dg14.DataSource = dt14;
            Dg14.RootTable.SortKeys.Clear();
            Dg14.RootTable.AllowEdit = InheritableBoolean.True;
            if (dgcount == 1)
            {
                try
                {
                    Dg14.Row = Dg14.RowCount - 1;
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dg14.Row = -3;
                }
                catch
                {
                }
            }
        }
        /// <summary>
        /// Same load pattern, reading Table_ER_ZarayebListGathderakht into DgGateD with the same
        /// optional year filter.
        /// </summary>
        public void DgshowGDr()
        {
            toolStripButton1.Visible = true;
            string sal = "";
            if (ChSal.Checked)
                    sal =
                        "  and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";

            DataTable dtTH = new DataTable();

            dtTH =
                ClsFunction.FunQry(false,
                    " select *  " +
                    " FROM            Table_ER_ZarayebListGathderakht  where  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' " + sal +
                    "    order by Id");
            try
            {
                DgGateD.DataSource = null;

            }
            catch
            {
            }
            
            DgGateD.DataSource = dtTH;
            DgGateD.RootTable.SortKeys.Clear();
            DgGateD.RootTable.AllowEdit = InheritableBoolean.True;
            if (dgcount == 1)
            {
                try
                {
                    DgGateD.Row = DgGateD.RowCount - 1;
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgGateD.Row = -3;
                }
                catch
                {
                }
            }
        }
        /// <summary>
        /// Loads Table_ER_ZarayebListTafkikarse into DgTafkikArse, replacing the stored type codes
        /// in the Noe column with display text.
        /// </summary>
        public void DgshowTafArse()
        {
           
            toolStripButton1.Visible = true;
            string sal = "";
            if (ChSal.Checked)
                sal =
                    "  and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            
          

            DataTable dtJT = new DataTable();

            // Casting noe to nvarchar gives column 2 a string type, so the code values can be
            // overwritten in place with label text.
            dtJT =
                ClsFunction.FunQry(false,
                    " select IdZ, Id,cast( noe as nvarchar(200)) as  Noe, TDateAsA, TDateTaA, TMetrazAs,"
                     + " TMetrazTa,TDarsadTafkikarse,TSharhTafkikarse  FROM            Table_ER_ZarayebListTafkikarse"
                     + "  where  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' " + sal +
                    "   order by Id");

            // Codes "0" and "1" each get a fixed label; any other value is shown as stored.
            if (dtJT.Rows.Count > 0)
            {
                for (int i = 0; i <= dtJT.Rows.Count - 1; i++)
                {
                    if (dtJT.Rows[i][2].ToString().Trim() == "0")
                        dtJT.Rows[i][2] = "کاربری مسکونی";
                    if (dtJT.Rows[i][2].ToString().Trim() == "1")
                        dtJT.Rows[i][2] = "کاربری تجاری صنعتی";
                }
            }
            try
            {
                DgTafkikArse.DataSource = null;

            }
            catch
            {
            }
            
            DgTafkikArse.DataSource = dtJT;
            DgTafkikArse.RootTable.SortKeys.Clear();
            DgTafkikArse.RootTable.AllowEdit = InheritableBoolean.True;
            if (dgcount == 1)
            {
                try
                {
                    DgTafkikArse.Row = DgTafkikArse.RowCount - 1;
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgTafkikArse.Row = -3;
                }
                catch
                {
                }
            }
        }
        /// <summary>
        /// Same load pattern as DgshowTafArse for Table_ER_ZarayebListhafari and DgHaf, with five
        /// possible Noe codes.
        /// </summary>
        public void DgshowHafari()
        {
          
            toolStripButton1.Visible = true;
            string sal = "";
            if (ChSal.Checked)
                sal =
                    "  and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";

           
            DataTable dtJT = new DataTable();

            dtJT =
                ClsFunction.FunQry(false,
                    " select IdZ, Id,cast( noe as nvarchar(200)) as  Noe," 
                    +"  TDateAsA, TDateTaA, TMabMetr, TSharhhafari  " +
                    " FROM  Table_ER_ZarayebListhafari  where  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' " + sal +
                    "  order by Id");

            // Codes "0" to "4" are replaced with their display text one check at a time; other
            // values are left unchanged.
            if (dtJT.Rows.Count > 0)
            {
                for (int i = 0; i <= dtJT.Rows.Count - 1; i++)
                {
                    if (dtJT.Rows[i][2].ToString().Trim() == "0")
                        dtJT.Rows[i][2] = "ترمیم ناشی از حفاری آسفالت";
                    if (dtJT.Rows[i][2].ToString().Trim() == "1")
                        dtJT.Rows[i][2] = "ترمیم مسیر بتنی";
                    if (dtJT.Rows[i][2].ToString().Trim() == "2")
                        dtJT.Rows[i][2] = "ترمیم موزاییک و سنگ فرش";
                    if (dtJT.Rows[i][2].ToString().Trim() == "3")
                        dtJT.Rows[i][2] = "ترمیم خاکی";
                    if (dtJT.Rows[i][2].ToString().Trim() == "4")
                        dtJT.Rows[i][2] = "ترمیم ناشی از حفاری با هر عنوان مرتبط با ادرات";
                }
            }
            try
            {
                DgHaf.DataSource = null;

            }
            catch
            {
            }
            
            DgHaf.DataSource = dtJT;
            DgHaf.RootTable.SortKeys.Clear();
            DgHaf.RootTable.AllowEdit = InheritableBoolean.True;
            if (dgcount == 1)
            {
                try
                {
                    DgHaf.Row = DgHaf.RowCount - 1;
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgHaf.Row = -3;
                }
                catch
                {
                }
            }
        }
  }
}
