/*
 * Puts the form into edit mode for the record on the selected page of tabControl2, and sends the
 * toolbar Delete click to Delete. Edit first queries Table_AR_MohasebeFardi for that Id with Flag
 * '1' under the current code_dy. A match means the record is already open elsewhere, so Edit shows
 * an error and stops. Otherwise, once the user confirms, it sets Flag to '1` to claim the record.
 * It then picks a per-page routine or inline block by tab index. That code unlocks the data
 * fields, locks the Id box and record grid, and switches which toolbar buttons are usable. Nothing
 * in this file sets Flag back.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Data.SqlClient;
using Janus.Windows.GridEX;
using Microsoft.Office.Interop.Word;
using Word = Microsoft.Office.Interop.Word;
using Janus.Windows.GridEX.EditControls;
using Janus.Windows.CalendarCombo;
using Janus.Data;
using DevComponents.AdvTree;
namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {

        //***********************
        #region After 24

        private void Edite21()
        {
            // Edit runs this for tab index 20, after the record is flagged. Disabling the Id box
            // and the record grid Dg21 stops the user from typing another Id or picking another
            // row while this record's fields are open for changes.
            TId21.Enabled = false;
            Dg21.Enabled = false;
            TNameShakhash21.Enabled = true;
            Co1_21.Enabled = true;
            TDate21.Enabled = true;
            MohatPay21.Enabled = true;
            ChSaken21.Enabled = true;
            comboTakhfif21.Enabled = true;
            // When comboTakhfif21 is at index 3, TDT21 and TMT21 stay disabled. Any other index
            // enables both, including -1 when nothing is selected. For example, SelectedIndex 0
            // enables them and SelectedIndex 3 leaves them off.
            if (comboTakhfif21.SelectedIndex == 3)
            {
                TDT21.Enabled = false;
                TMT21.Enabled = false;
            }
            else
            {
                TDT21.Enabled = true;
                TMT21.Enabled = true;
            }
            TSharh21.Enabled = true;
            MablaghOr.Enabled = true;
            TimeOr.Enabled = true;
            // These two row buttons are enabled unconditionally first and switched off again below
            // when ChSaken21 is checked. Their final state is therefore the opposite of that
            // checkbox: checked means off, unchecked means on.
            BtnDel21.Enabled = true;
            BtnMohasebe21.Enabled = true;

            // When ChSaken21 is checked, TMabAvarez21 becomes editable in place of the two
            // buttons. When it is unchecked, TMabAvarez21 is not touched here and keeps whatever
            // Enabled state it already had.
            if (ChSaken21.Checked)
            {
                BtnDel21.Enabled = false;
                BtnMohasebe21.Enabled = false;
                TMabAvarez21.Enabled = true;
            }
            // Save and Delete become usable, while New, Edit and the two other toolbar buttons are
            // blocked. A second Edit or a new record cannot be started from the toolbar until
            // these buttons are switched back.
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TNameShakhash21.Focus();
            // IdPI takes the trimmed Id of the record being edited, so it matches the value that
            // was flagged. Edite22 and Edite23 do not assign IdPI.
            IdPI = TId21.Text.Trim();
        }

        /// <summary>
        /// Edit calls this for tab index 21, after the record is flagged. It follows the same steps
        /// as Edite21, with Time22 and Mablagh22 as this page's own fields. No Co1 combo is enabled
        /// on this page.
        /// </summary>
        private void Edite22()
        {
            TId22.Enabled = false;
            Dg22.Enabled = false;
            TNameShakhash22.Enabled = true;
            TDate22.Enabled = true;
            MohatPay22.Enabled = true;
            ChSaken22.Enabled = true;
            comboTakhfif22.Enabled = true;
            // The index rule matches the other pages. Index 3 leaves TDT22 and TMT22 disabled, and
            // any other index, including -1, enables them.
            if (comboTakhfif22.SelectedIndex == 3)
            {
                TDT22.Enabled = false;
                TMT22.Enabled = false;
            }
            else
            {
                TDT22.Enabled = true;
                TMT22.Enabled = true;
            }
            TSharh22.Enabled = true;
            Time22.Enabled = true;
            Mablagh22.Enabled = true;
            BtnDel22.Enabled = true;
            BtnMohasebe22.Enabled = true;
            // A checked ChSaken22 turns off the two row buttons just enabled and opens
            // TMabAvarez22. An unchecked box leaves TMabAvarez22 in its previous state.
            if (ChSaken22.Checked)
            {
                BtnDel22.Enabled = false;
                BtnMohasebe22.Enabled = false;
                TMabAvarez22.Enabled = true;
            }
            // The toolbar switch is the same as on the other pages, so this routine finishes the
            // edit-mode setup by itself without help from Edit.
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TNameShakhash22.Focus();
        }

        /// <summary>
        /// Edit calls this for tab index 22, with the same steps as Edite21. NoeD23, OmreD23 and
        /// TedadD23 are this page's extra fields, and no Co1 combo is enabled here.
        /// </summary>
        private void Edite23()
        {
            TId23.Enabled = false;
            Dg23.Enabled = false;
            TNameShakhash23.Enabled = true;
            TDate23.Enabled = true;
            MohatPay23.Enabled = true;
            ChSaken23.Enabled = true;
            comboTakhfif23.Enabled = true;
            // When comboTakhfif23 is at index 3, TDT23 and TMT23 stay disabled. Every other index,
            // including -1, enables them.
            if (comboTakhfif23.SelectedIndex == 3)
            {
                TDT23.Enabled = false;
                TMT23.Enabled = false;
            }
            else
            {
                TDT23.Enabled = true;
                TMT23.Enabled = true;
            }
            TSharh23.Enabled = true;
            NoeD23.Enabled = true;
            OmreD23.Enabled = true;
            TedadD23.Enabled = true;
            BtnDel23.Enabled = true;
            BtnMohasebe23.Enabled = true;
            // Checking ChSaken23 reverses the two row buttons enabled just above and makes
            // TMabAvarez23 editable. Unchecked, TMabAvarez23 stays as it was.
            if (ChSaken23.Checked)
            {
                BtnDel23.Enabled = false;
                BtnMohasebe23.Enabled = false;
                TMabAvarez23.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TNameShakhash23.Focus();
        }
        #endregion

        /// <summary>
        /// Entry point for editing the current page's record. It returns without changing anything
        /// if the record is already flagged or the user answers No. Only a Yes answer writes to the
        /// table and changes controls.
        /// </summary>
        public void Edit()
        {
            // Only pages 0, 1 and 19 read an Id from their own box. On every other page Id keeps
            // "0", and both queries below use that value.
            string Id = "0";
            if (tabControl2.SelectedTabIndex == 0) Id = TId.Text.Trim();
            if (tabControl2.SelectedTabIndex == 1) Id = TId2.Text.Trim();
            if (tabControl2.SelectedTabIndex == 19) Id = TId20.Text.Trim();

            DataTable dt = new DataTable();

            bool backup = false;
            // Doubling single quotes keeps Id inside one SQL string literal; for example, O'1
            // becomes 'O''1'. The check looks only for rows with Flag '1' that also match the
            // current ClsFunction.code_dy.
            dt = ClsFunction.FunQry(backup, "select * from Table_AR_MohasebeFardi where  Id='" + Id.Replace("'", "''") + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "'");

            // Any matching row is treated as locked. The error message names the Id, and the
            // method returns before the user is asked anything.
            if (dt.Rows.Count > 0)
            {

                FarsiMessageBox.MsgBox.ShowMessage(0, "کد  " + Id + " توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;

            }
            else
            {
                // Only Yes goes on. No leaves the table and every control as they were, including
                // Flag.
                DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result == DialogResult.Yes)
                {
                    // TDeh, TAvarez and buttonX2 are disabled on every confirmed edit, whatever
                    // the page. This happens before the page-specific routine runs.
                    TDeh.Enabled = false;

                    bool backup2 = false;
                    // This claims the record by setting Flag to '1', with the same quote doubling
                    // and code_dy filter as the check above. It runs before any field is unlocked,
                    // and the row stays flagged after Edit returns.
                    ClsFunction.FunQry(backup2, "update Table_AR_MohasebeFardi set Flag='1' where Id='" + Id.Replace("'", "''") + "' and  code_dy='" + ClsFunction.code_dy + "'");

                    TAvarez.Enabled = false;
                    buttonX2.Enabled = false;

                    // Tab indices 4 to 18 call Edite5 to Edite19, one above the index; for
                    // example, index 10 calls Edite11. Indices 20 to 22 call Edite21 to Edite23.
                    // Pages 0 to 3 and 19 are handled inline in the final else, which also holds
                    // the toolbar switch for those pages.
                    if (tabControl2.SelectedTabIndex == 4)
                    {
                        Edite5();
                    }
                    else if (tabControl2.SelectedTabIndex == 5)
                    {
                        Edite6();
                    }
                    else if (tabControl2.SelectedTabIndex == 6)
                    {
                        Edite7();
                    }
                    else if (tabControl2.SelectedTabIndex == 7)
                    {
                        Edite8();
                    }
                    else if (tabControl2.SelectedTabIndex == 8)
                    {
                        Edite9();
                    }
                    else if (tabControl2.SelectedTabIndex == 9)
                    {
                        Edite10();
                    }
                    else if (tabControl2.SelectedTabIndex == 10)
                    {
                        Edite11();
                    }
                    else if (tabControl2.SelectedTabIndex == 11)
                    {
                        Edite12();
                    }
                    else if (tabControl2.SelectedTabIndex == 12)
                    {
                        Edite13();
                    }
                    else if (tabControl2.SelectedTabIndex == 13)
                    {
                        Edite14();
                    }
                    else if (tabControl2.SelectedTabIndex == 14)
                    {
                        Edite15();
                    }
                    else if (tabControl2.SelectedTabIndex == 15)
                    {
                        Edite16();
                    }
                    else if (tabControl2.SelectedTabIndex == 16)
                    {
                        Edite17();
                    }
                    else if (tabControl2.SelectedTabIndex == 17)
                    {
                        Edite18();
                    }
                    else if (tabControl2.SelectedTabIndex == 18)
                    {
                        Edite19();
                    }
                    else if (tabControl2.SelectedTabIndex == 20)
                    {
                        Edite21();
                    }
                    else if (tabControl2.SelectedTabIndex == 21)
                    {
                        Edite22();
                    }
                    else if (tabControl2.SelectedTabIndex == 22)
                    {
                        Edite23();
                    }
                    else
                    {
                        //baraye masahati
                        if (tabControl2.SelectedTabIndex == 0)
                        {
                            // Page 0 has no ChSaken if/else block. The two ternaries below decide
                            // by themselves which of BtnMohasebe and TMabAvarez is usable.
                            TId.Enabled = false;
                            TSharh.Enabled = true;
                            Dg.Enabled = false;

                            TNameShakhash.Enabled = true;
                            TSharh.Enabled = true;
                            Co1.Enabled = true;
                            Co2.Enabled = true;
                            comboAV.Enabled = true;
                            TL.Enabled = true;
                            TDate.Enabled = true;
                            ChSaken.Enabled = true;

                            // BtnMohasebe and TMabAvarez exclude each other. A checked ChSaken
                            // enables TMabAvarez and disables BtnMohasebe, and an unchecked
                            // ChSaken does the reverse.
                            BtnMohasebe.Enabled = (ChSaken.Checked == true) ? false : true;
                            TMabAvarez.Enabled = (ChSaken.Checked == true) ? true : false;

                            comboTakhfif.Enabled = true;
                            // When comboTakhfif is at index 3, TDT and TMT stay disabled. Any
                            // other index, including -1, enables them.
                            if (comboTakhfif.SelectedIndex == 3)
                            {
                                TDT.Enabled = false;
                                TMT.Enabled = false;
                            }
                            else
                            {
                                TDT.Enabled = true;
                                TMT.Enabled = true;
                            }


                            TNameShakhash.Enabled = true;
                            TNameShakhash.Focus();
                        }
                        //baraye masahati
                        else if (tabControl2.SelectedTabIndex == 1)
                        {
                            // TSumAvarez and the three Avarez fields are enabled here. The
                            // ChSaken2 block below disables them again when the box is unchecked,
                            // so their final state depends on that block.
                            TId2.Enabled = false;
                            Dg2.Enabled = false;
                            TNameShakhash2.Enabled = true;
                            TShSabti.Enabled = true;
                            Co1_2.Enabled = true;
                            TDate2.Enabled = true;
                            MohatPay.Enabled = true;
                            TMasahatK.Enabled = true;
                            TArzeMabar.Enabled = true;
                            CoZavabet.Enabled = true;
                            ChSaken2.Enabled = true;

                            TSumAvarez.Enabled = true;
                            TAvarezFazayeSabz.Enabled = true;
                            TAvarezAtash.Enabled = true;
                            TAvarezKarshenasi.Enabled = true;

                            comboTakhfif2.Enabled = true;
                            if (comboTakhfif2.SelectedIndex == 3)
                            {
                                TDT2.Enabled = false;
                                TMT2.Enabled = false;
                            }
                            else
                            {
                                TDT2.Enabled = true;
                                TMT2.Enabled = true;
                            }
                            TSharh2.Enabled = true;


                            // The ternaries and the if/else below set the same controls, and the
                            // if/else wins. When checked, TMabAvarez2, TSumAvarez and the three
                            // Avarez fields end editable, and BtnMohasebe2 and buttonX1 end off.
                            // When unchecked, the buttons end on and all five fields end off.
                            BtnMohasebe2.Enabled = (ChSaken2.Checked == true) ? false : true;
                            buttonX1.Enabled = (ChSaken2.Checked == true) ? false : true;

                            TMabAvarez2.Enabled = (ChSaken2.Checked == true) ? true : false;
                            if (ChSaken2.Checked)
                            {

                                BtnMohasebe2.Enabled = false;
                                buttonX1.Enabled = false;
                                TAvarezFazayeSabz.Enabled = true;
                                TAvarezAtash.Enabled = true;
                                TAvarezKarshenasi.Enabled = true;
                            }
                            else
                            {
                                BtnMohasebe2.Enabled = true;
                                buttonX1.Enabled = true;
                                TMabAvarez2.Enabled = false;
                                TSumAvarez.Enabled = false;
                                TAvarezFazayeSabz.Enabled = false;
                                TAvarezAtash.Enabled = false;
                                TAvarezKarshenasi.Enabled = false;

                            }
                            // Columns 2 to 6 become editable and columns 8 to 12 read-only.
                            // Columns 0, 1 and 7 keep their current ReadOnly setting. An index
                            // beyond the grid's column count throws ArgumentOutOfRangeException.
                            dataGridView2.Columns[2].ReadOnly = false;
                            dataGridView2.Columns[3].ReadOnly = false;
                            dataGridView2.Columns[4].ReadOnly = false;
                            dataGridView2.Columns[5].ReadOnly = false;
                            dataGridView2.Columns[6].ReadOnly = false;


                            dataGridView2.Columns[8].ReadOnly = true;
                            dataGridView2.Columns[9].ReadOnly = true;
                            dataGridView2.Columns[10].ReadOnly = true;
                            dataGridView2.Columns[11].ReadOnly = true;
                            dataGridView2.Columns[12].ReadOnly = true;
                            TShSabti.Focus();
                        }
                        //baraye masahati
                        else if (tabControl2.SelectedTabIndex == 2)
                        {

                            // Page 2 uses its own numbered controls, such as TShSabti1 and
                            // MohatPay2, rather than numbers matching the tab index.
                            TId3.Enabled = false;
                            Dg3.Enabled = false;
                            TNameShakhash3.Enabled = true;
                            TShSabti1.Enabled = true;
                            Co1_3.Enabled = true;
                            TDate3.Enabled = true;
                            MohatPay2.Enabled = true;
                            TMasahatK2.Enabled = true;
                            TArzeMabar2.Enabled = true;
                            CoZavabet2.Enabled = true;
                            ChSaken3.Enabled = true;
                            TSumAvarez2.Enabled = true;

                            comboTakhfif3.Enabled = true;
                            // When comboTakhfif3 is at index 3, TDT3 and TMT3 stay disabled. Every
                            // other index, including -1, enables them.
                            if (comboTakhfif3.SelectedIndex == 3)
                            {
                                TDT3.Enabled = false;
                                TMT3.Enabled = false;
                            }
                            else
                            {
                                TDT3.Enabled = true;
                                TMT3.Enabled = true;
                            }
                            TSharh3.Enabled = true;

                            #region Gheir tolidi
                            // TMahT is always disabled in edit mode. TMabGT is enabled here, but
                            // the ChSaken3 block below keeps it enabled only when that box is
                            // checked.
                            IdAv.Enabled = true;
                            TMahT.Enabled = false;
                            TDateTAs.Enabled = true;
                            TDateTTa.Enabled = true;
                            TZaribGT.Enabled = true;
                            TMabGT.Enabled = true;
                            #endregion
                            // Final state after the if/else: when ChSaken3 is checked, TMabAvarez3
                            // and TMabGT are editable and BtnMohasebe3 and buttonX3 are off; when
                            // unchecked, it is the reverse. TSumAvarez2 stays enabled in both
                            // cases.
                            BtnMohasebe3.Enabled = (ChSaken3.Checked == true) ? false : true;
                            buttonX3.Enabled = (ChSaken3.Checked == true) ? false : true;


                            TMabAvarez3.Enabled = (ChSaken3.Checked == true) ? true : false;
                            if (ChSaken3.Checked)
                            {

                                BtnMohasebe3.Enabled = false;
                                buttonX3.Enabled = false;
                                TMabGT.Enabled = true;
                            }
                            else
                            {
                                BtnMohasebe3.Enabled = true;
                                buttonX3.Enabled = true;
                                TMabAvarez3.Enabled = false;
                                TMabGT.Enabled = false;

                            }
                            // dataGridView1 gets the same column rule as dataGridView2. Columns 2
                            // to 6 become editable, 8 to 12 become read-only, and 0, 1 and 7 are
                            // left alone.
                            dataGridView1.Columns[2].ReadOnly = false;
                            dataGridView1.Columns[3].ReadOnly = false;
                            dataGridView1.Columns[4].ReadOnly = false;
                            dataGridView1.Columns[5].ReadOnly = false;
                            dataGridView1.Columns[6].ReadOnly = false;


                            dataGridView1.Columns[8].ReadOnly = true;
                            dataGridView1.Columns[9].ReadOnly = true;
                            dataGridView1.Columns[10].ReadOnly = true;
                            dataGridView1.Columns[11].ReadOnly = true;
                            dataGridView1.Columns[12].ReadOnly = true;
                            TShSabti1.Focus();

                        }
                        //baraye masahati
                        else if (tabControl2.SelectedTabIndex == 3)
                        {
                            // Page 3 uses controls numbered 2 to 4 apart from the tab index, for
                            // example TShSabti2, MohatPay3 and comboTakhfif4.
                            TId4.Enabled = false;
                            Dg4.Enabled = false;
                            TNameShakhash4.Enabled = true;
                            TShSabti2.Enabled = true;
                            Co1_4.Enabled = true;
                            TDate4.Enabled = true;
                            MohatPay3.Enabled = true;
                            TMasahatK3.Enabled = true;
                            TArzeMabar3.Enabled = true;
                            CoZavabet3.Enabled = true;
                            ChSaken4.Enabled = true;
                            TSumAvarez3.Enabled = true;
                            TAvarezFazayeSabz3.Enabled = true;
                            TAvarezAtash3.Enabled = true;
                            TAvarezKarshenasi3.Enabled = true;
                            comboTakhfif4.Enabled = true;
                            if (comboTakhfif4.SelectedIndex == 3)
                            {
                                TDT4.Enabled = false;
                                TMT4.Enabled = false;
                            }
                            else
                            {
                                TDT4.Enabled = true;
                                TMT4.Enabled = true;
                            }
                            TSharh4.Enabled = true;
                            #region Gheir Tolidu
                            // TzaribTazdid stays enabled whatever ChSaken4 is. TMabTajdid, like
                            // this page's three Avarez fields, ends enabled only when ChSaken4 is
                            // checked.
                            TzaribTazdid.Enabled = true;
                            TMabTajdid.Enabled = true;
                            #endregion
                            // The outcome follows page 1, with BtnMohasebe4 and buttonX6 as the
                            // buttons. Unlike page 1, the unchecked branch does not disable
                            // TSumAvarez3, so it stays editable in both cases.
                            BtnMohasebe4.Enabled = (ChSaken4.Checked == true) ? false : true;
                            buttonX6.Enabled = (ChSaken4.Checked == true) ? false : true;


                            TMabAvarez4.Enabled = (ChSaken4.Checked == true) ? true : false;
                            if (ChSaken4.Checked)
                            {

                                BtnMohasebe4.Enabled = false;
                                buttonX6.Enabled = false;
                                TMabTajdid.Enabled = true;
                                TAvarezFazayeSabz3.Enabled = true;
                                TAvarezAtash3.Enabled = true;
                                TAvarezKarshenasi3.Enabled = true;
                            }
                            else
                            {
                                BtnMohasebe4.Enabled = true;
                                buttonX6.Enabled = true;
                                TMabAvarez4.Enabled = false;
                                TMabTajdid.Enabled = false;
                                TAvarezFazayeSabz3.Enabled = false;
                                TAvarezAtash3.Enabled = false;
                                TAvarezKarshenasi3.Enabled = false;

                            }
                            // The column rule matches the other masahati grids. Columns 2 to 6
                            // become editable, 8 to 12 become read-only, and 0, 1 and 7 are
                            // untouched.
                            dataGridView3.Columns[2].ReadOnly = false;
                            dataGridView3.Columns[3].ReadOnly = false;
                            dataGridView3.Columns[4].ReadOnly = false;
                            dataGridView3.Columns[5].ReadOnly = false;
                            dataGridView3.Columns[6].ReadOnly = false;


                            dataGridView3.Columns[8].ReadOnly = true;
                            dataGridView3.Columns[9].ReadOnly = true;
                            dataGridView3.Columns[10].ReadOnly = true;
                            dataGridView3.Columns[11].ReadOnly = true;
                            dataGridView3.Columns[12].ReadOnly = true;
                            TShSabti2.Focus();


                        }
                        //after 20
                        else if (tabControl2.SelectedTabIndex == 19)
                        {


                            // Co1_20 is disabled on this page, while the matching combos on pages
                            // 0 to 3 and 21 are enabled.
                            TId20.Enabled = false;
                            Dg20.Enabled = false;
                            TNameShakhash20.Enabled = true;
                            TShSabti20.Enabled = true;
                            Co1_20.Enabled = false;
                            TDate20.Enabled = true;
                            MohatPay20.Enabled = true;
                            TMasahatK20.Enabled = true;
                            TArzeMabar20.Enabled = true;
                            CZavabet20.Enabled = true;
                            ChSaken20.Enabled = true;
                            TSumAvarez20.Enabled = true;
                            TAvarezFazayeSabz20.Enabled = true;
                            TAvarezAtash20.Enabled = true;
                            TAvarezKarshenasi20.Enabled = true;

                            comboTakhfif20.Enabled = true;
                            if (comboTakhfif20.SelectedIndex == 3)
                            {
                                TDT20.Enabled = false;
                                TMT20.Enabled = false;
                            }
                            else
                            {
                                TDT20.Enabled = true;
                                TMT20.Enabled = true;
                            }
                            TSharh20.Enabled = true;


                            // BtnDel20 takes the role that buttonX1 has on page 1. When checked,
                            // TMabAvarez20, TSumAvarez20 and the three Avarez fields end editable,
                            // and BtnMohasebe20 and BtnDel20 end off. When unchecked, the buttons
                            // end on and all five fields end off.
                            BtnMohasebe20.Enabled = (ChSaken20.Checked == true) ? false : true;
                            BtnDel20.Enabled = (ChSaken20.Checked == true) ? false : true;

                            TMabAvarez20.Enabled = (ChSaken20.Checked == true) ? true : false;
                            if (ChSaken20.Checked)
                            {

                                BtnMohasebe20.Enabled = false;
                                BtnDel20.Enabled = false;
                                TAvarezFazayeSabz20.Enabled = true;
                                TAvarezAtash20.Enabled = true;
                                TAvarezKarshenasi20.Enabled = true;
                            }
                            else
                            {
                                BtnMohasebe20.Enabled = true;
                                BtnDel20.Enabled = true;
                                TMabAvarez20.Enabled = false;
                                TSumAvarez20.Enabled = false;
                                TAvarezFazayeSabz20.Enabled = false;
                                TAvarezAtash20.Enabled = false;
                                TAvarezKarshenasi20.Enabled = false;

                            }
                            // Only two columns of dataGridView5 change: column 2 becomes editable
                            // and column 3 read-only. Other columns keep their setting.
                            dataGridView5.Columns[2].ReadOnly = false;
                            dataGridView5.Columns[3].ReadOnly = true;
                            TShSabti20.Focus();


                        }

                        // This toolbar switch runs for pages 0 to 3 and 19. It also runs for any
                        // index that matches none of the branches above, in which case only TDeh,
                        // TAvarez, buttonX2 and these buttons change.
                        SaveButton.Enabled = true;
                        DeleteButton.Enabled = true;
                        NewButton.Enabled = false;
                        EditButton.Enabled = false;
                        toolStripButton1.Enabled = false;
                        toolStripButton3.Enabled = false;

                    }

                }
            }
        }

        /// <summary>
        /// Handles the toolbar Delete click. Delete takes no arguments, so which record it acts on
        /// comes from form state rather than from this handler.
        /// </summary>
        private void DeleteButton_Click(object sender, EventArgs e)
        {
            // baraye hazfe in code dar table mohasebe fardi
            Delete();
        }
    }
}
