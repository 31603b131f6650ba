/*
 * Loads and edits rows of Table_ER_ZarayebOr on this form and reshapes what is typed into DarsadZ.
 * A mouse-up on DgZaribOR copies the row's first cell into TIdZarib. Its TextChanged handler then
 * queries by that Id and either shows the found row read-only or switches the fields to entry
 * mode. In entry mode the date range is either locked to the current year or left blank, depending
 * on code_dy and a settings flag. A toolbar handler opens the shared SFrm_Ar_Code_dy dialog for
 * the selected tab, but only once that tab's Id box holds a value.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using FarsiMessageBox;
using fensaro;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {
        /// <summary>
        /// Runs when focus leaves DarsadZ and turns bare digit runs of four to six characters into
        /// a three-digit whole part plus decimals. Lengths 2, 3 and 7 or more are left as typed.
        /// </summary>
        private void DarsadZ_Leave(object sender, EventArgs e)
        {
            if (DarsadZ.Text.Trim() != "")
            {
                // The length is taken once, before any rewrite. So a six-character input rewritten
                // to another six-character text is still tested only against its original length.
                int count = DarsadZ.Text.Trim().Count();

                // A lone "." is the only one-character text that is cleared; a single digit is
                // kept.
                if (count == 1)
                {
                    if (DarsadZ.Text.Trim().Contains("."))
                    {
                        DarsadZ.Text = "";
                    }
                }

                // Example: "1234" becomes "123.4". The pieces are cut from the untrimmed Text,
                // while the length check uses the trimmed text.
                if (count == 4)
                {
                    if (!DarsadZ.Text.Trim().Contains("."))
                    {
                        DarsadZ.Text = DarsadZ.Text.Substring(0, 1) + DarsadZ.Text.Substring(1, 1) + DarsadZ.Text.Substring(2, 1) + "." + DarsadZ.Text.Substring(3, 1);
                    }
                }
                // Example: "12345" becomes "123.45".
                if (count == 5)
                {
                    if (!DarsadZ.Text.Trim().Contains("."))
                    {
                        DarsadZ.Text = DarsadZ.Text.Substring(0, 1) + DarsadZ.Text.Substring(1, 1) + DarsadZ.Text.Substring(2, 1) + "." + DarsadZ.Text.Substring(3, 1) + DarsadZ.Text.Substring(4, 1);
                    }
                }
                // Without a dot, the sixth character is dropped: "123456" becomes "123.45". The
                // result has its dot at index 3, so the second test below does not fire on it.
                if (count == 6)
                {
                    if (!DarsadZ.Text.Trim().Contains("."))
                    {
                        DarsadZ.Text = DarsadZ.Text.Substring(0, 1) + DarsadZ.Text.Substring(1, 1) + DarsadZ.Text.Substring(2, 1) + "." + DarsadZ.Text.Substring(3, 1) + DarsadZ.Text.Substring(4, 1);
                    }

                    // This handles a dot typed after the fourth digit. For example, "1234.5" is
                    // rebuilt as "123" + "." + "4" + "5" = "123.45".
                    if (DarsadZ.Text.Trim().Contains(".") && DarsadZ.Text.Substring(4, 1) == ".")
                    {
                        DarsadZ.Text = DarsadZ.Text.Substring(0, 1) + DarsadZ.Text.Substring(1, 1) + DarsadZ.Text.Substring(2, 1) + "." + DarsadZ.Text.Substring(3, 1) + DarsadZ.Text.Substring(5, 1);
                    }
                }
            }
        }

        /// <summary>
        /// Any exception while reading the current row is swallowed. An example is when there is no
        /// current row or the first cell is null; TIdZarib is then left empty.
        /// </summary>
        private void DgZaribOR_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                // Clearing first makes the next assignment a real change. This means the
                // TextChanged handler reloads the record even when the same row is clicked twice.
                TIdZarib.Text = "";
                TIdZarib.Text = DgZaribOR.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {

            }
        }

        /// <summary>
        /// Runs on every change of TIdZarib, including the clear done on mouse-up. An empty Id
        /// normally finds no row and so resets the form to entry mode.
        /// </summary>
        private void TIdZarib_TextChanged(object sender, EventArgs e)
        {
            DataTable DtZ = new DataTable();
            // The lookup is scoped by CodeList as NoeZarib and by the shared ClsFunction.code_dy,
            // so an Id only matches within the current list and code. Quotes in code_dy and the Id
            // are doubled before they are placed in the SQL text.
            DtZ = ClsFunction.FunQry(false, "select *  from Table_ER_ZarayebOr where  NoeZarib='" + CodeList + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "' and Id='" + TIdZarib.Text.Trim().Replace("'", "''") + "'");
            // Only the first matching row is shown.
            if (DtZ.Rows.Count > 0)
            {
                Tarikh_Az.Text = DtZ.Rows[0]["Tarikh_Az"].ToString();
                Tarikh_Ta.Text = DtZ.Rows[0]["Tarikh_Ta"].ToString();
                DarsadZ.Text = DtZ.Rows[0]["DarsadZ"].ToString();
                SharhZA.Text = DtZ.Rows[0]["SharhZA"].ToString();

                // View mode locks all four inputs and turns off Save and Delete. Edit stays on to
                // unlock the record, and New stays on to start another.
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
                NewButton.Enabled = true;
                DeleteButton.Enabled = false;
                DarsadZ.Enabled = false;
                Tarikh_Az.Enabled = false;
                Tarikh_Ta.Enabled = false;
                SharhZA.Enabled = false;
            }

            // Entry mode clears only DarsadZ and SharhZA. The date boxes are set separately below.
            if (DtZ.Rows.Count < 1)
            {
                DarsadZ.Text = "";
                SharhZA.Text = "";

                DarsadZ.Enabled = true;
                SharhZA.Enabled = true;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                NewButton.Enabled = true;
                DeleteButton.Enabled = false;

                // For a code_dy beginning with "04", Table_Setting decides whether the date range
                // is fixed. Every other code_dy gets blank, editable date boxes.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    DataTable DtZarib = new DataTable();
                    // Rows[0][0] is read directly, so this branch expects Table_Setting to return
                    // at least one row.
                    DtZarib = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                    // When the flag is any other value, the date boxes are cleared and enabled for
                    // typing.
                    if (DtZarib.Rows[0][0].ToString() == "False")
                    {
                        Tarikh_Az.Enabled = false;
                        Tarikh_Ta.Enabled = false;

                        // The first four characters of Fensaro.set_data.date_roze are used as the
                        // year prefix. For example, a prefix "1403" gives a start of "1403/01/01".
                        Tarikh_Az.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
                        // The end date is "/12/30" only when ClsFunction.IsDate accepts it for
                        // that prefix; otherwise it falls back to "/12/29".
                        if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30")) Tarikh_Ta.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
                        else Tarikh_Ta.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
                    }
                    else
                    {
                        Tarikh_Az.Enabled = true;
                        Tarikh_Ta.Enabled = true;
                        Tarikh_Az.Text = "";
                        Tarikh_Ta.Text = "";
                    }

                }
                else
                {
                    Tarikh_Az.Enabled = true;
                    Tarikh_Ta.Enabled = true;
                    Tarikh_Az.Text = "";
                    Tarikh_Ta.Text = "";
                }
            }
        }

        /// <summary>
        /// Enter or Down arrow moves focus from SharhZA to BindingNavigator1.
        /// </summary>
        private void SharhZA_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
                this.ActiveControl = BindingNavigator1;
        }

        /// <summary>
        /// Enter in comboAV moves focus to TDarsad.
        /// </summary>
        private void comboAV_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
                TDarsad.Focus();
        }

        /// <summary>
        /// Opens SFrm_Ar_Code_dy modally for the selected tab, provided that tab's Id box is not
        /// blank. Each of tabs 1 to 17 is paired with its own Id box. Tab 0 and any higher index
        /// open nothing.
        /// </summary>
        private void toolStripButton1_Click(object sender, EventArgs e)
        {
            // flagC and Noefrm are set before any checks. They therefore stay set even when the
            // error box is shown or no dialog opens.
            flagC = "1";
            Classfrm.SFrm_Ar_Code_dy.Noefrm = "Zarib";

            // Each branch follows the same pattern. A blank Id shows an error box and returns, and
            // a filled one opens the dialog.
            if (tab1.SelectedTabIndex == 1)
            {
                if (TIdD.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
              
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }

            if (tab1.SelectedTabIndex == 2)
            {
                if (TIdDP.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
     
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 3)
            {
                if (TIdDPA.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
        
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 4)
            {
                if (TIdZP.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
             
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 5)
            {
                if (TIdTk.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
              
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 6)
            {
                if (TIdVs.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
               
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 7)
            {
                if (TIdTab.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
              
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 8)
            {
                if (TIdM.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
           
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 9)
            {
                if (TIdVn.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
         
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 10)
            {
                if (TIdGDr.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
         
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();
            }
            if (tab1.SelectedTabIndex == 11)
            {
                if (TIdTafkikArse.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
          
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 12)
            {
                if (TIdHafari.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                 
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 13)
            {
                if (TId13.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
          
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 14)
            {
                if (TId14.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
      
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 15)
            {
                if (TIdQ.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            if (tab1.SelectedTabIndex == 16)
            {
                // Tab 16 checks TIdZarib, the same Id that the grid mouse-up fills and that
                // TIdZarib_TextChanged loads.
                if (TIdZarib.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
             
                Classfrm.SFrm_Ar_Code_dy.ShowDialog();

            }
            // The last tab uses if/else instead of an early return, with the same effect: no
            // dialog opens when TIdGOR is blank.
            if (tab1.SelectedTabIndex == 17)
            {
                if (TIdGOR.Text.Trim() == "")
                {
                    MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else
                    Classfrm.SFrm_Ar_Code_dy.ShowDialog();
            }
        }
    }
}
