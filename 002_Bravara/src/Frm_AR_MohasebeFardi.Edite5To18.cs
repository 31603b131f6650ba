/*
 * Each EditeN method puts one numbered section of the form (5 through 19) into edit mode for the
 * record already loaded there. Each one locks that section's id box and grid and unlocks its input
 * fields. It lets the discount combo's selection decide whether the TDTn/TMTn pair is editable,
 * and lets the ChSakenn check box choose between the calculate/delete buttons and the section's
 * avarez amount fields. It then flips the shared toolbar into saving mode: Save and Delete are on,
 * while New, Edit, toolStripButton1 and toolStripButton3 are off. NewButton_Click clears the
 * dgcount counter before Reset1 runs, and EditButton_Click hands off to Edit.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data.SqlClient;
using DevComponents.DotNetBar;
using Microsoft.Office.Interop.Word;
using DevComponents.DotNetBar.Controls;
using CrystalDecisions.CrystalReports.Engine;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Zeroes the shared dgcount field, runs Reset1, then enables TDeh. Because TDeh is enabled
        /// last, it ends up enabled even if Reset1 disabled it.
        /// </summary>
        void NewButton_Click(object sender, EventArgs e)
        {
            dgcount = 0;
            Reset1();
            TDeh.Enabled = true;
        }

        /// <summary>
        /// Does no checks of its own. Whatever Edit decides to do runs for every click on the Edit
        /// button.
        /// </summary>
        void EditButton_Click(object sender, EventArgs e)
        {
            Edit();
        }
        /// <summary>
        /// Prepares section 5 for editing. It is the template the later EditeN methods follow: lock
        /// the selection, unlock the fields, apply the discount and ChSaken rules, switch the
        /// toolbar, then set focus.
        /// </summary>
        private void Edite5()
        {
            // With the id box and grid disabled, the user cannot move to another record while that
            // record's fields are open for change.
            TId5.Enabled = false;
            Dg5.Enabled = false;
            TNameShakhash5.Enabled = true;
            TShSabti5.Enabled = true;
            TDate5.Enabled = true;
            MohatPay5.Enabled = true;
            ChSaken5.Enabled = true;
            comboTakhfif5.Enabled = true;
            // Only selection index 3 disables TDT5 and TMT5. Every other index enables them,
            // including -1 when nothing is selected. For example, SelectedIndex 0 leaves both
            // boxes editable, while SelectedIndex 3 greys both out.
            if (comboTakhfif5.SelectedIndex == 3)
            {
                TDT5.Enabled = false;
                TMT5.Enabled = false;
            }
            else
            {
                TDT5.Enabled = true;
                TMT5.Enabled = true;
            }

            TSharh5.Enabled = true;
            TZirBana.Enabled = true;
            // Delete and calculate are enabled here unconditionally. The ChSaken5 block below may
            // turn them off again, so these lines must stay before that block for the override to
            // work.
            BtnDel5.Enabled = true;
            BtnMohasebe5.Enabled = true;
            // When ChSaken5 is checked, the two avarez amount boxes become editable in place of
            // the calculate and delete buttons. When it is unchecked, this method does not touch
            // TSumAvarez5 or TAvarezKarshenasi5, so they keep whatever state they already had.
            if (ChSaken5.Checked)
            {
                BtnDel5.Enabled = false;
                BtnMohasebe5.Enabled = false;
                TSumAvarez5.Enabled = true;
                TAvarezKarshenasi5.Enabled = true;
            }
            // This toolbar switch is the same in every EditeN method. None of these methods
            // re-enables New, Edit, toolStripButton1 or toolStripButton3, so they stay off until
            // some other code turns them back on.
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            // Focus goes to TShSabti5, so the user starts typing in that field rather than in the
            // name box.
            TShSabti5.Focus();
        }
        /// <summary>
        /// Section 6 follows the section 5 pattern. It also unlocks Co1_6 and the four size boxes
        /// TArzG, TTolG, TMsG and TArzD.
        /// </summary>
        private void Edite6()
        {
            TId6.Enabled = false;
            Dg6.Enabled = false;
            TNameShakhash6.Enabled = true;
            TShSabti6.Enabled = true;
            TDate6.Enabled = true;
            MohatPay6.Enabled = true;
            ChSaken6.Enabled = true;
            comboTakhfif6.Enabled = true;
            // The same index 3 rule applies to comboTakhfif6: only index 3 disables TDT6 and TMT6,
            // and -1 or any other index enables them.
            if (comboTakhfif6.SelectedIndex == 3)
            {
                TDT6.Enabled = false;
                TMT6.Enabled = false;
            }
            else
            {
                TDT6.Enabled = true;
                TMT6.Enabled = true;
            }

            TSharh6.Enabled = true;
            // These five controls are specific to section 6. The calculate button is enabled just
            // below them, unless ChSaken6 is checked.
            Co1_6.Enabled = true;
            TArzG.Enabled = true;
            TTolG.Enabled = true;
            TMsG.Enabled = true;
            TArzD.Enabled = true;
            BtnDel6.Enabled = true;
            BtnMohasebe6.Enabled = true;
            // A checked ChSaken6 swaps the calculate and delete buttons for TSumAvarez6 and
            // TAvarezKarshenasi6. An unchecked box leaves those two boxes as they were.
            if (ChSaken6.Checked)
            {
                BtnDel6.Enabled = false;
                BtnMohasebe6.Enabled = false;
                TSumAvarez6.Enabled = true;
                TAvarezKarshenasi6.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TShSabti6.Focus();
        }
        /// <summary>
        /// Section 7 adds Co1_7 and TMsV to the common set of controls. Otherwise it matches the
        /// section 5 steps, ending with focus on TShSabti7.
        /// </summary>
        private void Edite7()
        {
            TId7.Enabled = false;
            Dg7.Enabled = false;
            TNameShakhash7.Enabled = true;
            TShSabti7.Enabled = true;
            TDate7.Enabled = true;
            MohatPay7.Enabled = true;
            ChSaken7.Enabled = true;
            comboTakhfif7.Enabled = true;
            // Index 3 of comboTakhfif7 disables the TDT7/TMT7 pair. Any other index, or no
            // selection, enables it.
            if (comboTakhfif7.SelectedIndex == 3)
            {
                TDT7.Enabled = false;
                TMT7.Enabled = false;
            }
            else
            {
                TDT7.Enabled = true;
                TMT7.Enabled = true;
            }
            TSharh7.Enabled = true;
            Co1_7.Enabled = true;
            TMsV.Enabled = true;
            BtnDel7.Enabled = true;
            BtnMohasebe7.Enabled = true;
            // The checked case enables both avarez boxes for section 7 and turns off its calculate
            // and delete buttons.
            if (ChSaken7.Checked)
            {
                BtnDel7.Enabled = false;
                BtnMohasebe7.Enabled = false;
                TSumAvarez7.Enabled = true;
                TAvarezKarshenasi7.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TShSabti7.Focus();
        }
        /// <summary>
        /// Section 8 unlocks two combos, Co1_8 and Co2_8, plus TMabK, on top of the common fields.
        /// </summary>
        private void Edite8()
        {
            TId8.Enabled = false;
            Dg8.Enabled = false;
            TNameShakhash8.Enabled = true;
            TShSabti8.Enabled = true;
            TDate8.Enabled = true;
            MohatPay8.Enabled = true;
            ChSaken8.Enabled = true;
            comboTakhfif8.Enabled = true;
            if (comboTakhfif8.SelectedIndex == 3)
            {
                TDT8.Enabled = false;
                TMT8.Enabled = false;
            }
            else
            {
                TDT8.Enabled = true;
                TMT8.Enabled = true;
            }

            TSharh8.Enabled = true;
            Co1_8.Enabled = true;
            Co2_8.Enabled = true;
            TMabK.Enabled = true;
            BtnDel8.Enabled = true;
            BtnMohasebe8.Enabled = true;
            // With ChSaken8 checked, BtnMohasebe8 and BtnDel8 end up disabled even though they
            // were enabled a few lines earlier, because the later assignment wins.
            if (ChSaken8.Checked)
            {
                BtnDel8.Enabled = false;
                BtnMohasebe8.Enabled = false;
                TSumAvarez8.Enabled = true;
                TAvarezKarshenasi8.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TShSabti8.Focus();
        }
        /// <summary>
        /// Section 9 also unlocks TMasahatHerfa, which sits between the date and payment controls.
        /// Its section-specific combo is Co1_9.
        /// </summary>
        private void Edite9()
        {
            TId9.Enabled = false;
            Dg9.Enabled = false;
            TNameShakhash9.Enabled = true;
            TShSabti9.Enabled = true;
            TDate9.Enabled = true;
            TMasahatHerfa.Enabled = true;
            MohatPay9.Enabled = true;
            ChSaken9.Enabled = true;
            comboTakhfif9.Enabled = true;
            // The index 3 check on comboTakhfif9 decides whether TDT9 and TMT9 are editable.
            if (comboTakhfif9.SelectedIndex == 3)
            {
                TDT9.Enabled = false;
                TMT9.Enabled = false;
            }
            else
            {
                TDT9.Enabled = true;
                TMT9.Enabled = true;
            }

            TSharh9.Enabled = true;
            Co1_9.Enabled = true;
            BtnDel9.Enabled = true;
            BtnMohasebe9.Enabled = true;
            // Checking ChSaken9 moves editing from the calculate and delete buttons to the two
            // section 9 avarez boxes.
            if (ChSaken9.Checked)
            {
                BtnDel9.Enabled = false;
                BtnMohasebe9.Enabled = false;
                TSumAvarez9.Enabled = true;
                TAvarezKarshenasi9.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TShSabti9.Focus();
        }
        /// <summary>
        /// Section 10 unlocks Co1_10, TMSF and TTRF. In the checked ChSaken case it uses a single
        /// amount box instead of the two avarez boxes of sections 5 to 9.
        /// </summary>
        private void Edite10()
        {
            TId10.Enabled = false;
            Dg10.Enabled = false;
            TNameShakhash10.Enabled = true;
            TShSabti10.Enabled = true;
            TDate10.Enabled = true;
            MohatPay10.Enabled = true;
            ChSaken10.Enabled = true;
            comboTakhfif10.Enabled = true;
            if (comboTakhfif10.SelectedIndex == 3)
            {
                TDT10.Enabled = false;
                TMT10.Enabled = false;
            }
            else
            {
                TDT10.Enabled = true;
                TMT10.Enabled = true;
            }

            TSharh10.Enabled = true;
            Co1_10.Enabled = true;
            TMSF.Enabled = true;
            TTRF.Enabled = true;
            BtnDel10.Enabled = true;
            BtnMohasebe10.Enabled = true;
            // Only TMabAvarez10 is enabled when ChSaken10 is checked. No second avarez box is
            // enabled for this section.
            if (ChSaken10.Checked)
            {
                BtnDel10.Enabled = false;
                BtnMohasebe10.Enabled = false;
                TMabAvarez10.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TShSabti10.Focus();
        }
        /// <summary>
        /// Section 11 mirrors section 10, with TMST and TTMT as its specific fields and
        /// TMabAvarez11 as its single amount box.
        /// </summary>
        private void Edite11()
        {
            TId11.Enabled = false;
            Dg11.Enabled = false;
            TNameShakhash11.Enabled = true;
            TShSabti11.Enabled = true;
            TDate11.Enabled = true;
            MohatPay11.Enabled = true;
            ChSaken11.Enabled = true;
            comboTakhfif11.Enabled = true;
            // Index 3 disables TDT11 and TMT11; every other selection enables them.
            if (comboTakhfif11.SelectedIndex == 3)
            {
                TDT11.Enabled = false;
                TMT11.Enabled = false;
            }
            else
            {
                TDT11.Enabled = true;
                TMT11.Enabled = true;
            }

            TSharh11.Enabled = true;
            Co1_11.Enabled = true;
            TMST.Enabled = true;
            TTMT.Enabled = true;
            BtnDel11.Enabled = true;
            BtnMohasebe11.Enabled = true;
            // When ChSaken11 is checked, TMabAvarez11 becomes editable and the calculate and
            // delete buttons are turned off.
            if (ChSaken11.Checked)
            {
                BtnDel11.Enabled = false;
                BtnMohasebe11.Enabled = false;
                TMabAvarez11.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TShSabti11.Focus();
        }
        /// <summary>
        /// Section 12 does not enable a TShSabti box. Its specific fields are TOmreDarakht and
        /// TDarsadAzaf, and focus starts on the name box.
        /// </summary>
        private void Edite12()
        {
            TId12.Enabled = false;
            Dg12.Enabled = false;
            TNameShakhash12.Enabled = true;
            TDate12.Enabled = true;
            MohatPay12.Enabled = true;
            ChSaken12.Enabled = true;
            comboTakhfif12.Enabled = true;
            if (comboTakhfif12.SelectedIndex == 3)
            {
                TDT12.Enabled = false;
                TMT12.Enabled = false;
            }
            else
            {
                TDT12.Enabled = true;
                TMT12.Enabled = true;
            }

            TSharh12.Enabled = true;
            TOmreDarakht.Enabled = true;
            TDarsadAzaf.Enabled = true;
            BtnDel12.Enabled = true;
            BtnMohasebe12.Enabled = true;
            // The checked case enables only TMabAvarez12 and disables BtnDel12 and BtnMohasebe12.
            if (ChSaken12.Checked)
            {
                BtnDel12.Enabled = false;
                BtnMohasebe12.Enabled = false;
                TMabAvarez12.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            // Focus goes to TNameShakhash12 because this section has no TShSabti field to focus.
            TNameShakhash12.Focus();
        }
        /// <summary>
        /// Section 13 unlocks Co1_13 and Co2_13 plus TNS, TMArse and TMasAyan. Focus starts on
        /// TShSabti13.
        /// </summary>
        private void Edite13()
        {
            TId13.Enabled = false;
            Dg13.Enabled = false;
            TNameShakhash13.Enabled = true;
            TShSabti13.Enabled = true;
            TDate13.Enabled = true;
            MohatPay13.Enabled = true;
            ChSaken13.Enabled = true;
            comboTakhfif13.Enabled = true;
            // The TDT13/TMT13 pair follows the same rule: disabled only at index 3 of
            // comboTakhfif13.
            if (comboTakhfif13.SelectedIndex == 3)
            {
                TDT13.Enabled = false;
                TMT13.Enabled = false;
            }
            else
            {
                TDT13.Enabled = true;
                TMT13.Enabled = true;
            }

            TSharh13.Enabled = true;
            Co1_13.Enabled = true;
            Co2_13.Enabled = true;
            TNS.Enabled = true;
            TMArse.Enabled = true;
            TMasAyan.Enabled = true;
            BtnDel13.Enabled = true;
            BtnMohasebe13.Enabled = true;
            // ChSaken13 checked means TMabAvarez13 becomes editable and the calculate and delete
            // buttons are disabled.
            if (ChSaken13.Checked)
            {
                BtnDel13.Enabled = false;
                BtnMohasebe13.Enabled = false;
                TMabAvarez13.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TShSabti13.Focus();
        }
        /// <summary>
        /// Section 14 has the largest set of specific fields, eight in all, running from TTolh to
        /// TMabTon.
        /// </summary>
        private void Edite14()
        {
            TId14.Enabled = false;
            Dg14.Enabled = false;
            TNameShakhash14.Enabled = true;
            TShSabti14.Enabled = true;
            TDate14.Enabled = true;
            MohatPay14.Enabled = true;
            ChSaken14.Enabled = true;
            comboTakhfif14.Enabled = true;
            if (comboTakhfif14.SelectedIndex == 3)
            {
                TDT14.Enabled = false;
                TMT14.Enabled = false;
            }
            else
            {
                TDT14.Enabled = true;
                TMT14.Enabled = true;
            }

            TSharh14.Enabled = true;
            // All eight section 14 fields are enabled whatever the ChSaken14 state. The check box
            // only affects the buttons and the amount boxes below.
            TTolh.Enabled = true;
            TArzh.Enabled = true;
            TZekhamath.Enabled = true;
            TMMokab.Enabled = true;
            THA.Enabled = true;
            THB.Enabled = true;
            TMTon.Enabled = true;
            TMabTon.Enabled = true;
            BtnDel14.Enabled = true;
            BtnMohasebe14.Enabled = true;
            // Unlike sections 10 to 13, section 14 enables two boxes when checked: TMabAvarez14
            // and TAvarezKarshenasi14.
            if (ChSaken14.Checked)
            {
                BtnDel14.Enabled = false;
                BtnMohasebe14.Enabled = false;
                TMabAvarez14.Enabled = true;
                TAvarezKarshenasi14.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TShSabti14.Focus();
        }
        /// <summary>
        /// Section 15 unlocks TNoeM where other sections unlock a TShSabti box, and it puts focus
        /// on the name box.
        /// </summary>
        private void Edite15()
        {
            TId15.Enabled = false;
            Dg15.Enabled = false;
            TNameShakhash15.Enabled = true;
            TNoeM.Enabled = true;
            TDate15.Enabled = true;
            MohatPay15.Enabled = true;
            ChSaken15.Enabled = true;
            comboTakhfif15.Enabled = true;
            // Index 3 of comboTakhfif15 turns off TDT15 and TMT15; any other selection turns them
            // on.
            if (comboTakhfif15.SelectedIndex == 3)
            {
                TDT15.Enabled = false;
                TMT15.Enabled = false;
            }
            else
            {
                TDT15.Enabled = true;
                TMT15.Enabled = true;
            }

            TSharh15.Enabled = true;
            BtnDel15.Enabled = true;
            BtnMohasebe15.Enabled = true;
            // The checked case leaves only TMabAvarez15 editable among the amount fields and
            // disables the calculate and delete buttons.
            if (ChSaken15.Checked)
            {
                BtnDel15.Enabled = false;
                BtnMohasebe15.Enabled = false;
                TMabAvarez15.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TNameShakhash15.Focus();
        }
        /// <summary>
        /// Section 16 unlocks Co1_16 and TTon beside the name box. Focus starts on TNameShakhash16.
        /// </summary>
        private void Edite16()
        {
            TId16.Enabled = false;
            Dg16.Enabled = false;
            TNameShakhash16.Enabled = true;
            Co1_16.Enabled = true;
            TTon.Enabled = true;
            TDate16.Enabled = true;
            MohatPay16.Enabled = true;
            ChSaken16.Enabled = true;
            comboTakhfif16.Enabled = true;
            if (comboTakhfif16.SelectedIndex == 3)
            {
                TDT16.Enabled = false;
                TMT16.Enabled = false;
            }
            else
            {
                TDT16.Enabled = true;
                TMT16.Enabled = true;
            }

            TSharh16.Enabled = true;
            BtnDel16.Enabled = true;
            BtnMohasebe16.Enabled = true;
            // When ChSaken16 is checked, TMabAvarez16 is enabled in place of BtnDel16 and
            // BtnMohasebe16.
            if (ChSaken16.Checked)
            {
                BtnDel16.Enabled = false;
                BtnMohasebe16.Enabled = false;
                TMabAvarez16.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TNameShakhash16.Focus();
        }
        /// <summary>
        /// Section 17 has no section-specific text fields. Instead it unlocks columns of
        /// dataGridView4 so the grid's cells can be edited.
        /// </summary>
        private void Edite17()
        {
            TId17.Enabled = false;
            Dg17.Enabled = false;
            TNameShakhash17.Enabled = true;
            TDate17.Enabled = true;
            MohatPay17.Enabled = true;
            ChSaken17.Enabled = true;
            comboTakhfif17.Enabled = true;
            if (comboTakhfif17.SelectedIndex == 3)
            {
                TDT17.Enabled = false;
                TMT17.Enabled = false;
            }
            else
            {
                TDT17.Enabled = true;
                TMT17.Enabled = true;
            }

            TSharh17.Enabled = true;
            BtnDel17.Enabled = true;
            BtnMohasebe17.Enabled = true;
            // When ChSaken17 is checked, TMabAvarez17 is enabled and the calculate and delete
            // buttons are disabled.
            if (ChSaken17.Checked)
            {
                BtnDel17.Enabled = false;
                BtnMohasebe17.Enabled = false;
                TMabAvarez17.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TNameShakhash17.Focus();

            //Grid Edit Control
            dataGridView4.Columns[1].ReadOnly = false;
            // Together with the line above, these lines make columns 1 to 5 of dataGridView4
            // writable. Column 0 keeps its ReadOnly setting, and none of these methods sets the
            // columns back to read-only. The grid must have at least six columns, or the indexer
            // throws ArgumentOutOfRangeException.
            dataGridView4.Columns[2].ReadOnly = false;
            dataGridView4.Columns[3].ReadOnly = false;
            dataGridView4.Columns[4].ReadOnly = false;
            dataGridView4.Columns[5].ReadOnly = false;

        }
        /// <summary>
        /// Section 18 unlocks Co1_18, TMasahatArse, Arzesh_Karshenasi and TShSabti18, but focus
        /// starts on the name box rather than on TShSabti18.
        /// </summary>
        private void Edite18()
        {
            TId18.Enabled = false;
            Dg18.Enabled = false;
            TNameShakhash18.Enabled = true;
            Co1_18.Enabled = true;
            TDate18.Enabled = true;
            MohatPay18.Enabled = true;
            ChSaken18.Enabled = true;
            comboTakhfif18.Enabled = true;
            // Index 3 disables TDT18 and TMT18; -1 and every other index leave them enabled.
            if (comboTakhfif18.SelectedIndex == 3)
            {
                TDT18.Enabled = false;
                TMT18.Enabled = false;
            }
            else
            {
                TDT18.Enabled = true;
                TMT18.Enabled = true;
            }

            TSharh18.Enabled = true;
            TMasahatArse.Enabled = true;
            Arzesh_Karshenasi.Enabled = true;
            TShSabti18.Enabled = true;
            Arzesh_Karshenasi.Enabled = true;
            BtnDel18.Enabled = true;
            BtnMohasebe18.Enabled = true;
            // The checked ChSaken18 case enables only TMabAvarez18 and disables the calculate and
            // delete buttons.
            if (ChSaken18.Checked)
            {
                BtnDel18.Enabled = false;
                BtnMohasebe18.Enabled = false;
                TMabAvarez18.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            TNameShakhash18.Focus();

        }
        /// <summary>
        /// Section 19 locks its grid before its id box, the reverse of the other sections. Both are
        /// disabled before any field is enabled, so the result is the same.
        /// </summary>
        private void Edite19()
        {
            Dg19.Enabled = false;
            TId19.Enabled = false;
            // TMetrMorabe and Co1_19 are the controls specific to section 19. The rest follow the
            // common pattern.
            TMetrMorabe.Enabled = true;
            TNameShakhash19.Enabled = true;
            Co1_19.Enabled = true;
            TDate19.Enabled = true;
            MohatPay19.Enabled = true;
            ChSaken19.Enabled = true;
            comboTakhfif19.Enabled = true;
            if (comboTakhfif19.SelectedIndex == 3)
            {
                TDT19.Enabled = false;
                TMT19.Enabled = false;
            }
            else
            {
                TDT19.Enabled = true;
                TMT19.Enabled = true;
            }

            TSharh19.Enabled = true;
            BtnDel19.Enabled = true;
            BtnMohasebe19.Enabled = true;
            // When ChSaken19 is checked, TMabAvarez19 becomes editable and BtnDel19 and
            // BtnMohasebe19 are disabled.
            if (ChSaken19.Checked)
            {
                BtnDel19.Enabled = false;
                BtnMohasebe19.Enabled = false;
                TMabAvarez19.Enabled = true;
            }
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            // As in sections 12 and 15 to 18, focus starts on the name box rather than on a
            // TShSabti field.
            TNameShakhash19.Focus();

        }
    }
}
