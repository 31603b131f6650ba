/*
 * Handles the form's grid loading, keyboard shortcuts, closing, numeric input filters and Excel
 * export. Most command handlers branch on tab1.SelectedTabIndex, so one set of New, Edit, Save and
 * Delete buttons serves every tab. F2, F8, F4 and F5 reach the same handlers only while the
 * matching button is enabled. Closing is turned into hiding, so the form instance and its state
 * are reused, and Escape also removes the form's page from the main window. The shared field
 * dgcount tells grid refreshes such as DgshowGDr_Or whether to select the last row or none, and
 * TIdDP_TextChanged together with DgDarsadParvane_KeyUp loads a chosen Parvane rate into the
 * editor and locks or unlocks its fields.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using System.Data.OleDb;
using System.Security.AccessControl;
using System.Security.Cryptography;
using System.Security.Principal;
using System.Drawing.Drawing2D;
using Janus.Windows.GridEX.EditControls;
using System.Text.RegularExpressions;
using Janus.Windows.UI.Dock;
using Janus.Windows.GridEX;
using DevComponents.DotNetBar;
using FarsiMessageBox;
using Fensaro;
using Janus.Windows.Common;
using System.Net.Mail;
using System.Diagnostics;
using Janus.Windows.UI.Tab;
using System.Windows.Forms.VisualStyles;
using Microsoft.Office.Interop.Word;
using System.Web.Services;
using Janus.Windows.UI.CommandBars;
using static Bravara.ClsFunction;
using CrystalDecisions.ReportSource;
namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {
        /// <summary>
        /// Reloads DgGateOr from Table_ER_ZarayebListGathderakht for the current CodeList and
        /// account. It adds two text columns that are filled from the numeric codes in columns 4
        /// and 5.
        /// </summary>
        public void DgshowGDr_Or()
        {
            toolStripButton1.Visible = true;


            string natigeh = "";
            // With ChSal checked, only rows whose TDateAsA falls in the current year are shown,
            // compared as text from YYYY/01/01 to YYYY/12/30; with it unchecked, all years are
            // listed.
            if (ChSal.Checked == true)
                natigeh = "  and  TDateAsA>='" + set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsA<='" + set_data.date_roze.Substring(0, 4) + "/12/30'  ";

            System.Data.DataTable dt_am = new System.Data.DataTable();
            // The two empty aliased columns give each row writable slots for the labels. Labels
            // are written by column name while the codes are read by position, so the codes must
            // stay at positions 4 and 5 of the table's column order returned by select *.
            dt_am = ClsFunction.FunQry(false, " select *,'' as Noederakht,'' as OmreDerakht " +
                          " FROM            Table_ER_ZarayebListGathderakht  " +
                          " where  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' " + natigeh + "  " +
                          "   order by Id");
            if (dt_am.Rows.Count > 0)
            {
                for (int i = 0; i <= dt_am.Rows.Count - 1; i++)
                {
                    // Code 0 or 1 in column 4 selects one of two labels, and 0, 1 or 2 in column 5
                    // selects one of three. Any other value, including an empty one, leaves the
                    // label blank.
                    if (dt_am.Rows[i][4].ToString().Trim() == "0")
                        dt_am.Rows[i]["Noederakht"] = "مثمر";
                    if (dt_am.Rows[i][4].ToString().Trim() == "1")
                        dt_am.Rows[i]["Noederakht"] = "غیر مثمر";

                    if (dt_am.Rows[i][5].ToString().Trim() == "0")
                        dt_am.Rows[i]["OmreDerakht"] = "یک تا سه سال";
                    if (dt_am.Rows[i][5].ToString().Trim() == "1")
                        dt_am.Rows[i]["OmreDerakht"] = "چهار تا هفت سال";
                    if (dt_am.Rows[i][5].ToString().Trim() == "2")
                        dt_am.Rows[i]["OmreDerakht"] = "هشت سال و بیشتر";
                }

            }
            // Unbinding first makes the next assignment a fresh bind; any exception from the
            // unbind is ignored.
            try
            {
                DgGateOr.DataSource = null;
            }
            catch
            {
            }

            DgGateOr.DataSource = dt_am;
            // Sort keys are cleared so the rows keep the Id order from the query.
            DgGateOr.RootTable.SortKeys.Clear();
            DgGateOr.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;

            // dgcount 1 moves to the last row and dgcount 0 sets Row to -3 instead of a data row.
            // Any other value leaves the position to the grid, and errors from positioning, such
            // as on an empty grid, are swallowed.
            if (dgcount == 1)
            {
                try
                {
                    DgGateOr.Row = (DgGateOr.RowCount) - 1;
                }
                catch
                {
                }
            }

            if (dgcount == 0)
            {
                try
                {
                    DgGateOr.Row = -3;
                }
                catch
                {
                }
            }
        }


        /// <summary>
        /// Escape closes the form. FormClosing cancels and hides it, so Visible is false afterwards
        /// unless the user kept the form open at the unsaved-data prompt; only then is the form's
        /// page removed from the main tab control and its Articles entries dropped by title.
        /// </summary>
        private void Frm_AR_Am_Arse_Darsad_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                this.Close();
                try
                {
                  
                    if (!this.Visible)
                    {
                        Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]);
                        Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == this.Text.Trim());
                    }
                }
                catch
                { }

            }
            if (e.KeyCode == Keys.F2)
            {
                if (NewButton.Enabled==true)
                {
                        // F2 resets dgcount before starting a new entry, so the refreshed grid has
                        // no row selected.
                        dgcount = 0;
                        NewButton_Click(null, null);
                }

               
            }
            // F8, F4 and F5 mirror the Edit, Save and Delete buttons and do nothing while the
            // matching button is disabled.
            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled == true)
                {
                    
                        EditButton_Click(null, null);
                }
                else
                {
                    return;
                }
            }
            if (e.KeyCode == Keys.F4)
            {
                if (SaveButton.Enabled == true)
                {
                    SaveButton_Click(null, null);
                }
                else
                {
                    return;
                }
            }
            if (e.KeyCode == Keys.F5)
            {
                if (DeleteButton.Enabled == true)
                {
                    DeleteButton_Click(null, null);
                }
                else
                {
                    return;
                }
            }
            
        }
        /// <summary>
        /// Never lets the close complete: after an optional prompt it clears the grid filters,
        /// resets two tabs, refreshes SFrm_ER_F1_ZaribArazi if that form is visible, cancels the
        /// close and hides the form.
        /// </summary>
        private void Frm_AR_Am_Arse_Darsad_FormClosing(object sender, FormClosingEventArgs e)
        {
            DialogResult result4;
            // The unsaved-data prompt appears only on tab 0 while tab1.Tabs[1] is visible, a name
            // has been typed and Save is still enabled. Any answer but Yes cancels the close and
            // leaves everything as it was.
            if (tab1.SelectedTabIndex == 0 && tab1.Tabs[1].Visible == true)
            {

                if (TName.Text.Trim() != "" && SaveButton.Enabled == true)
                {
                 
                        result4 = MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (result4 != DialogResult.Yes)
                        {

                            e.Cancel = true;
                            return;
                        }
                   
                }
            }
            try
            {
                 // Filter-row values and the filter condition are cleared so the grid shows every
                 // row when the form is shown again; any failure is ignored.
                 for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
                        Dg.FilterRow.Cells[i].Value = null;
                        Dg.RootTable.FilterCondition = null;
            }
            catch
            {
            }
            try
            {
                for (int i = 0; i < DgDaftarche.RootTable.Columns.Count; i++)
                    DgDaftarche.FilterRow.Cells[i].Value = null;
                DgDaftarche.RootTable.FilterCondition = null;
            }
            catch
            {
            }

            // dgcount is reset before the two Reset calls so their grid reloads select no row.
            dgcount = 0;

            Resetarzesh();
            ResetDaftarche();
            if (Classfrm.SFrm_ER_F1_ZaribArazi.Visible == true)
            {
                Classfrm.SFrm_ER_F1_ZaribArazi.DgShow();
            }

            // Cancelling and hiding keeps this instance alive for reuse instead of disposing it.
            e.Cancel = true;
            this.Hide();
        }
        /// <summary>
        /// Limits TDarsad to digits, one decimal point and at most two decimals. Once the text
        /// contains a point followed by two digits, every key except backspace (character 8) is
        /// refused wherever the caret is; e.g. with 12.50 present, even a digit typed before the
        /// point is rejected.
        /// </summary>
        private void TDarsad_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (Regex.IsMatch(TDarsad.Text, @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            // Non-control characters other than digits and '.' are refused; the next test refuses
            // a second point.
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && (e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if ((e.KeyChar == '.') && ((sender as System.Windows.Forms.TextBox).Text.IndexOf('.') > -1))
            {
                e.Handled = true;
            }
        }
        /// <summary>
        /// Same decimal filter as TDarsad_KeyPress, plus a replace-all rule and an upper bound of
        /// 1000.
        /// </summary>
        private void DarsadQ_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (Regex.IsMatch(DarsadQ.Text, @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && (e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != '\t')
            {
                e.Handled = true;
            }
            if ((e.KeyChar == '.') && ((sender as System.Windows.Forms.TextBox).Text.IndexOf('.') > -1))
            {
                e.Handled = true;
            }

        
            // When the whole text is selected, a typed digit replaces it directly and the caret
            // moves to the end.
            if (DarsadQ.SelectedText.Length == DarsadQ.Text.Length & char.IsDigit(e.KeyChar))
            {

                e.Handled = true;
                DarsadQ.Text = (e.KeyChar).ToString();
                DarsadQ.SelectionStart = DarsadQ.Text.Length;

            }
            // Builds the text as it would be after this key, removing the selection and inserting
            // the character at the caret, and refuses the key if ClsFunction.Val of that text is
            // above 1000; e.g. 100 with the caret at the end plus the digit 1 gives 1001 and is
            // refused.
            if (ClsFunction.Val(DarsadQ.Text.Remove(DarsadQ.SelectionStart, DarsadQ.SelectionLength).Insert(DarsadQ.SelectionStart, e.KeyChar.ToString())) > 1000)
            {
                e.Handled = true;
            }
        }
        /// <summary>
        /// Clears the editor of the selected tab by calling that tab's Reset method, one per index
        /// from 0 to 17; any other index does nothing.
        /// </summary>
        private void NewButton_Click(object sender, EventArgs e)
        {
            if (tab1.SelectedTabIndex == 0)
                Resetarzesh();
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
        }
        /// <summary>
        /// Inserts a decimal point after the third character when the user leaves TDarsad. A lone
        /// "." is cleared. Without a point, four characters such as 1234 become 123.4, five such as
        /// 12345 become 123.45, and six such as 123456 become 123.45, dropping the sixth digit. Six
        /// characters with the point at index 4, such as 1234.5, become 123.45. Other lengths are
        /// left unchanged.
        /// </summary>
        private void TDarsad_Leave(object sender, EventArgs e)
        {
            if (TDarsad.Text.Trim() != "")
            {
                int karak = TDarsad.Text.Trim().Count();
                if (karak == 1)
                {
                    if (TDarsad.Text.Trim().Contains(".") == true)
                    {
                        TDarsad.Text = "";

                    }
                }
                if (karak == 4)
                {
                    if (TDarsad.Text.Trim().Contains(".") == false)
                    {
                        TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1);
                    }

                }
                if (karak == 5)
                {
                    if (TDarsad.Text.Trim().Contains(".") == false)
                    {
                        TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1) + TDarsad.Text.Substring(4, 1);
                    }
                }
                if (karak == 6)
                {
                    if (TDarsad.Text.Trim().Contains(".") == false)
                    {
                        TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1) + TDarsad.Text.Substring(4, 1);
                    }
                    if (TDarsad.Text.Trim().Contains(".") == true && TDarsad.Text.Substring(4, 1) == ".")
                    {
                        TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1) + TDarsad.Text.Substring(5, 1);
                    }
                }

            }


        }
        private void DarsadQ_Leave(object sender, EventArgs e)
        {
        }
      

        /// <summary>
        /// Each visibility change puts focus on TName and checks ChSal. If ChSal was unchecked,
        /// this raises ChSal_CheckedChanged, which resets the current tab.
        /// </summary>
        private void Frm_AR_Am_Arse_Darsad_VisibleChanged(object sender, EventArgs e)
        {
            TName.Focus();
            try
            {
                ChSal.Checked = true;
            }
            catch
            { }
        }
        /// <summary>
        /// Enter or Down moves focus from the description to BindingNavigator1; TSharhlist_KeyDown
        /// does the same for its box.
        /// </summary>
        private void TSharh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }
        private void TSharhlist_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }
       

        /// <summary>
        /// Exports the grid of the selected tab to an .xlsx file. Tabs 0 to 3 use named grids, and
        /// tabs 4 and above use the first grid found inside the tab's attached control. Any export
        /// failure ends the handler without opening anything.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            var fileName = string.Empty;

            SaveFileDialog saveFileDialog = new SaveFileDialog();
            saveFileDialog.Filter = "Excel files |*.xlsx";
            saveFileDialog.FilterIndex = 2;
            saveFileDialog.RestoreDirectory = true;
            saveFileDialog.FileName = this.Text;

            if (saveFileDialog.ShowDialog() == DialogResult.OK)
            {
                fileName = saveFileDialog.FileName;
                try
                {

                    string path = fileName;
                    if (tab1.SelectedTabIndex == 0)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), path);
                    if (tab1.SelectedTabIndex == 1)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(DgDaftarche, ""), path);

                    if (tab1.SelectedTabIndex == 2)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(DgDarsadParvane, ""), path);

                    if (tab1.SelectedTabIndex == 3)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(DgDarsadAtash, ""), path);

                    if (tab1.SelectedTabIndex >= 4)
                        CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(FindGrid(tab1.SelectedTab.AttachedControl), ""), path);


                }
                catch (Exception)
                {
                    return;
                }
                try
                {
                    System.Data.DataTable dtEx = new System.Data.DataTable();

                    // The file is opened with the shell only when Table_TanZimat_deh has a row
                    // with ShowExcel='1'. Errors from the query or from starting the file are
                    // ignored.
                    dtEx = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");

                    if (dtEx.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(fileName);
                    }
                }
                catch
                { }

            }
        }

        /// <summary>
        /// Depth-first search of the control tree. Each child is tested before its own children are
        /// searched, so the first GridEX met in that order is returned, or null when the subtree
        /// holds none.
        /// </summary>
        private Janus.Windows.GridEX.GridEX FindGrid(System.Windows.Forms.Control parent)
        {
            foreach (System.Windows.Forms.Control c in parent.Controls)
            {
                if (c is Janus.Windows.GridEX.GridEX)
                    return (Janus.Windows.GridEX.GridEX)c;
                Janus.Windows.GridEX.GridEX g = FindGrid(c);
                if (g != null)
                    return g;
            }
            return null;
        }

        private void tabControl2_Click(object sender, EventArgs e)
        {

        }

        private void DgDaftarche_FormattingRow(object sender, RowLoadEventArgs e)
        {

        }

        private void TTaMetrajh_TextChanged(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Enter moves on to comboAV for "04" accounts and to TDarsad for all others; other keys
        /// are not handled.
        /// </summary>
        private void Co2_KeyDown(object sender, KeyEventArgs e)
        {
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                if (e.KeyCode == Keys.Return)
                    comboAV.Focus();
            }
            else
            {
                if (e.KeyCode == Keys.Return)
                    TDarsad.Focus();
            }
        }

      

      

        private void TAzMetrajh_KeyDown(object sender, KeyEventArgs e)
        {
           
        }

        /// <summary>
        /// Enter is marked handled so the text box does not act on it, and focus moves to
        /// TAzMetrajh.
        /// </summary>
        private void TDarsad_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TAzMetrajh.Focus();
            }
        }
        private void DarsadQ_KeyDown(object sender, KeyEventArgs e)
        {
           
        }

        private void TTaMetrajh_KeyDown(object sender, KeyEventArgs e)
        {
           
        }

        /// <summary>
        /// Toggling the year filter resets the current tab through NewButton_Click; any exception
        /// from that reset is swallowed.
        /// </summary>
        private void ChSal_CheckedChanged(object sender, EventArgs e)
        {
            try
            {
                NewButton_Click(null, null);
            }
            catch
            { }
        }

        private void textboxX_fensaro11_TextChanged (object sender, EventArgs e)
        {

        }

        
        
      

        /// <summary>
        /// Same digit, two-decimal, replace-all and 1000-limit filter as DarsadQ_KeyPress, except
        /// that backspace rather than tab is exempted in the second test; ZTA, ZTD, ZPB and ZPS
        /// below use identical copies for their own boxes.
        /// </summary>
        private void ZTH_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (Regex.IsMatch(ZTH.Text, @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && (e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if ((e.KeyChar == '.') && ((sender as System.Windows.Forms.TextBox).Text.IndexOf('.') > -1))
            {
                e.Handled = true;
            }


            if (ZTH.SelectedText.Length == ZTH.Text.Length & char.IsDigit(e.KeyChar))
            {

                e.Handled = true;
                ZTH.Text = (e.KeyChar).ToString();
                ZTH.SelectionStart = ZTH.Text.Length;

            }
            if (ClsFunction.Val(ZTH.Text.Remove(ZTH.SelectionStart, ZTH.SelectionLength).Insert(ZTH.SelectionStart, e.KeyChar.ToString())) > 1000)
            {
                e.Handled = true;
            }
        }
        private void ZTA_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (Regex.IsMatch(ZTA.Text, @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && (e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if ((e.KeyChar == '.') && ((sender as System.Windows.Forms.TextBox).Text.IndexOf('.') > -1))
            {
                e.Handled = true;
            }


            if (ZTA.SelectedText.Length == ZTA.Text.Length & char.IsDigit(e.KeyChar))
            {

                e.Handled = true;
                ZTA.Text = (e.KeyChar).ToString();
                ZTA.SelectionStart = ZTA.Text.Length;

            }
            if (ClsFunction.Val(ZTA.Text.Remove(ZTA.SelectionStart, ZTA.SelectionLength).Insert(ZTA.SelectionStart, e.KeyChar.ToString())) > 1000)
            {
                e.Handled = true;
            }
        }
        private void ZTD_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (Regex.IsMatch(ZTD.Text, @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && (e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if ((e.KeyChar == '.') && ((sender as System.Windows.Forms.TextBox).Text.IndexOf('.') > -1))
            {
                e.Handled = true;
            }


            if (ZTD.SelectedText.Length == ZTD.Text.Length & char.IsDigit(e.KeyChar))
            {

                e.Handled = true;
                ZTD.Text = (e.KeyChar).ToString();
                ZTD.SelectionStart = ZTD.Text.Length;

            }
            if (ClsFunction.Val(ZTD.Text.Remove(ZTD.SelectionStart, ZTD.SelectionLength).Insert(ZTD.SelectionStart, e.KeyChar.ToString())) > 1000)
            {
                e.Handled = true;
            }
        }
        private void ZPB_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (Regex.IsMatch(ZPB.Text, @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && (e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if ((e.KeyChar == '.') && ((sender as System.Windows.Forms.TextBox).Text.IndexOf('.') > -1))
            {
                e.Handled = true;
            }


            if (ZPB.SelectedText.Length == ZPB.Text.Length & char.IsDigit(e.KeyChar))
            {

                e.Handled = true;
                ZPB.Text = (e.KeyChar).ToString();
                ZPB.SelectionStart = ZPB.Text.Length;

            }
            if (ClsFunction.Val(ZPB.Text.Remove(ZPB.SelectionStart, ZPB.SelectionLength).Insert(ZPB.SelectionStart, e.KeyChar.ToString())) > 1000)
            {
                e.Handled = true;
            }
        }
        private void ZPS_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (Regex.IsMatch(ZPS.Text, @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && (e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }
            if ((e.KeyChar == '.') && ((sender as System.Windows.Forms.TextBox).Text.IndexOf('.') > -1))
            {
                e.Handled = true;
            }


            if (ZPS.SelectedText.Length == ZPS.Text.Length & char.IsDigit(e.KeyChar))
            {

                e.Handled = true;
                ZPS.Text = (e.KeyChar).ToString();
                ZPS.SelectionStart = ZPS.Text.Length;

            }
            if (ClsFunction.Val(ZPS.Text.Remove(ZPS.SelectionStart, ZPS.SelectionLength).Insert(ZPS.SelectionStart, e.KeyChar.ToString())) > 1000)
            {
                e.Handled = true;
            }
        }
        /// <summary>
        /// Enter steps through the Parvane editor in the order GrohRosta, Karbari, Zavabet, DateAs,
        /// and Up on Zavabet goes back to Karbari. Marking the key handled keeps the focused
        /// control from also acting on it.
        /// </summary>
        private void GrohRosta_KeyDown (object sender, KeyEventArgs e)
        {
            
            if (e.KeyCode == Keys.Enter)
            {
                e.Handled = true;
                Karbari.Focus();
               
            }
             
        }
        private void Karbari_KeyDown (object sender, KeyEventArgs e)
        {
            
           if (e.KeyCode == Keys.Enter)
            {
                e.Handled = true;
                Zavabet.Focus();
            }
        }
        private void Zavabet_KeyDown( object sender, KeyEventArgs e)
        {
           
          if (e.KeyCode == Keys.Up)
            {
                e.Handled = true;
                Karbari.Focus();
            }
            if (e.KeyCode == Keys.Enter)
            {
                e.Handled = true;
                DateAs.Focus();
            }
        }
        /// <summary>
        /// Enter on the description moves focus to BindingNavigator1 without marking the key
        /// handled.
        /// </summary>
        private void Sharh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter)
            {
                this.ActiveControl = BindingNavigator1;
            }
        }

       

        /// <summary>
        /// Loads the Table_ER_ZarayebParvane row whose Id is the TIdDP text, for this account and
        /// CodeList. A hit shows the row read-only apart from Sharh and enables Edit; a miss clears
        /// the editor for a new entry and enables Save. It runs on every text change, so typing an
        /// Id queries once per keystroke.
        /// </summary>
        private void TIdDP_TextChanged(object sender, EventArgs e)
        {
            

            this.dtr2 = ClsFunction.FunQry(false, "select IdZ, Id, GrohRosta, Karbari, Zavabet, DateAs, DateTa, ZTH, ZTA, ZTD, ZPB, ZPS, ZPBH, ZPSH, " +
                                                "      Sharh FROM            Table_ER_ZarayebParvane  " +
                                                " where  code_dy='" + ClsFunction.code_dy + "'  and  Id='" + TIdDP.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList + "' ");
            if (dtr2.Rows.Count > 0)
            {
                // The combo indexes come straight from the stored values, so a non-numeric value
                // makes Convert.ToInt16 throw.
                GrohRosta.SelectedIndex = Convert.ToInt16(dtr2.Rows[0]["GrohRosta"].ToString());
                Karbari.SelectedIndex = Convert.ToInt16(dtr2.Rows[0]["Karbari"].ToString());
                Zavabet.SelectedIndex = Convert.ToInt16(dtr2.Rows[0]["Zavabet"].ToString());
                DateAs.Text = dtr2.Rows[0]["DateAs"].ToString();
                DateTa.Text = dtr2.Rows[0]["DateTa"].ToString();
                ZTH.Text = dtr2.Rows[0]["ZTH"].ToString();
                ZTA.Text = dtr2.Rows[0]["ZTA"].ToString();
                ZTD.Text = dtr2.Rows[0]["ZTD"].ToString();
                ZPB.Text = dtr2.Rows[0]["ZPB"].ToString();
                ZPS.Text = dtr2.Rows[0]["ZPS"].ToString();
                Sharh.Text = dtr2.Rows[0]["Sharh"].ToString();
                ZPBH.Text = dtr2.Rows[0]["ZPBH"].ToString();
                ZPSH.Text = dtr2.Rows[0]["ZPSH"].ToString();

                // Save is disabled and Edit enabled, so a loaded row can only be changed through
                // the Edit flow, which unlocks the fields again.
                SaveButton.Enabled = false;
              

                EditButton.Enabled = true;

                GrohRosta.Enabled = false;

                Karbari.Enabled = false;

                Zavabet.Enabled = false;

                DateAs.Enabled = false;

                DateTa.Enabled = false;

                ZTH.Enabled = false;

                ZTA.Enabled = false;

                ZTD.Enabled = false;

                ZPB.Enabled = false;

                ZPS.Enabled = false;

                ZPBH.Enabled = false;

                ZPSH.Enabled = false;

                Sharh.Enabled = true;
            }
            // On a miss, DateAs and DateTa are not cleared in this block; the branch below decides
            // their text and whether they are editable.
            if (dtr2.Rows.Count < 1)
            {

                GrohRosta.SelectedIndex = 0;
                Karbari.SelectedIndex = 0;
                Zavabet.SelectedIndex = 0;
                ZTH.Text = "";
                ZTA.Text = "";
              
                ZTD.Text = "";
                ZPB.Text = "";
                ZPS.Text = "";
                ZPBH.Text = "";
                ZPSH.Text = "";
                Sharh.Text = "";
                SaveButton.Enabled = true;
               
                EditButton.Enabled = false;

                GrohRosta.Enabled = true;

                Karbari.Enabled = true;

                Zavabet.Enabled = true;

               

                ZTH.Enabled = true;

                ZTA.Enabled = true;

                ZTD.Enabled = true;

                ZPB.Enabled = true;

                ZPS.Enabled = true;

                ZPBH.Enabled = true;

                ZPSH.Enabled = true;

                Sharh.Enabled = true;

                // For "04" accounts with ZaribFlag False, the date range is locked to the whole
                // current year. The start is YYYY/01/01, and the end is YYYY/12/30 when IsDate
                // accepts it, else YYYY/12/29 for a year in which IsDate rejects the 30th. In
                // every other case both dates are cleared and editable.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    System.Data.DataTable dtzarib = new System.Data.DataTable();
                    dtzarib = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                    if (dtzarib.Rows[0][0].ToString() == "False")
                    {
                        DateAs.Enabled = false;
                        DateTa.Enabled = false;
                        DateAs.Text = set_data.date_roze.Substring(0, 4) + "/01/01";
                        if (ClsFunction.IsDate(set_data.date_roze.Substring(0, 4) + "/12/30"))
                            DateTa.Text = set_data.date_roze.Substring(0, 4)+ "/12/30";
                        else
                            DateTa.Text = set_data.date_roze.Substring(0, 4) + "/12/29";


                    }
                    else
                    {
                        DateAs.Enabled = true;
                        DateTa.Enabled = true;
                        DateAs.Text = ""; DateTa.Text = "";
                    }
                }
                else
                {
                    DateAs.Enabled = true;
                    DateTa.Enabled = true;
                    DateAs.Text = "";
                    DateTa.Text = "";
                }

            }
        }
        /// <summary>
        /// Copies the first cell of the current grid row into TIdDP, so TIdDP_TextChanged loads
        /// that row. Blanking the box first makes the text change twice, so the load also runs when
        /// the same Id is picked again. A missing current row or null cell throws, and that
        /// exception is ignored.
        /// </summary>
        private void DgDarsadParvane_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TIdDP.Text = "";
                TIdDP.Text = DgDarsadParvane.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            { }
        }

 

 
    }
}
