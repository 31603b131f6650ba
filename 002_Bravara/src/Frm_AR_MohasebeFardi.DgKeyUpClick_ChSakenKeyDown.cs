/*
 * Keeps numbered sets of form controls in step, with sets running up to 23, and each handler here
 * works only on the controls that carry its own number. Selecting a row in a DgN grid by click or
 * by key release copies the row's column 0 value into the matching TIdN box, and for set 20 a key
 * release also picks a Co1_20 entry from the row's column 3 text. Return on a ChSaken box or a
 * BtnMohasebe button moves focus along a set's input chain: ChSakenN leads to TMabAvarezN or
 * BtnMohasebeN, and BtnMohasebeN leads to TDTN. Space or a mouse release on a ChSaken box calls
 * that set's ChSakenClik routine. The only shared state is the form's own controls, and no handler
 * needs another to have run first.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using Janus.Windows.GridEX;
using Janus.Windows.GridEX.EditControls;
using CrystalDecisions.CrystalReports.Engine;
using Microsoft.Office.Interop.Word;
using System.Linq;
using System.Diagnostics.Eventing.Reader;
using System.Net.NetworkInformation;

using DataTable = System.Data.DataTable;
using Application = Microsoft.Office.Interop.Word.Application;
using ComboBox = System.Windows.Forms.ComboBox;
using Control = System.Windows.Forms.Control;
using DateTimePicker = System.Windows.Forms.DateTimePicker;
using Label = System.Windows.Forms.Label;
using MessageBox = System.Windows.Forms.MessageBox;
using TextBox = System.Windows.Forms.TextBox;
using word = Microsoft.Office.Interop.Word;
using TrackBar = System.Windows.Forms.TrackBar;
using Rectangle = System.Drawing.Rectangle;
using Form = System.Windows.Forms.Form;
using Fensaro;
using calriro;


namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {

        #region رکوردشماره

        /// <summary>
        /// Reads whichever row is current when the key is released, so a key that moved the
        /// selection is seen after the move. If there is no current row, or column 0 holds null,
        /// the ToString call throws. The empty catch absorbs the exception and TId15 keeps its
        /// previous text, so a failed read is silent and leaves the old id in place.
        /// </summary>
        private void Dg15_KeyUp(object sender, KeyEventArgs e)
        {
            try { TId15.Text = Dg15.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        /// <summary>
        /// Dg16 to Dg19 repeat the Dg15 pattern, and each one writes only into its own TId box. A
        /// set's id box therefore changes only when that set's own grid is used, and selecting a
        /// row in grid 16 never touches TId15 or TId17.
        /// </summary>
        private void Dg16_KeyUp(object sender, KeyEventArgs e)
        {
            try { TId16.Text = Dg16.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg17_KeyUp(object sender, KeyEventArgs e)
        {
            try { TId17.Text = Dg17.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg18_KeyUp(object sender, KeyEventArgs e)
        {
            try { TId18.Text = Dg18.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg19_KeyUp(object sender, KeyEventArgs e)
        {
            try { TId19.Text = Dg19.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        /// <summary>
        /// Besides copying the id, this syncs Co1_20 from column 3 of the current row. The text
        /// must exactly match one of eight fixed labels, which map in order to indices 0 to 7. The
        /// mapping depends only on position, so reordering or inserting items in Co1_20 changes
        /// which entry each label selects.
        /// </summary>
        private void Dg20_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                // Each test reads the cell again, and all eight tests run even after a match. The
                // labels are distinct, so at most one of them sets SelectedIndex. For example, a
                // cell holding the fourth label selects index 3. The same words with one space
                // dropped or added match nothing, and Co1_20 then keeps whatever selection it
                // already had.
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "مسکونی ، پارکینگ،انبار،مشاعات و غیره") Co1_20.SelectedIndex = 0;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "مجتمع مسکونی (چند واحدی)") Co1_20.SelectedIndex = 1;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "تجاری، مجتمع تجاری متمرکز") Co1_20.SelectedIndex = 2;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "اداری") Co1_20.SelectedIndex = 3;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره") Co1_20.SelectedIndex = 4;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)") Co1_20.SelectedIndex = 5;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "کاربری صنعتی، صنعتی-تأسیساتی") Co1_20.SelectedIndex = 6;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "اصطبل، محل نگهداری دام، انبار، سایبان") Co1_20.SelectedIndex = 7;
                // The id is copied only after the combo mapping. If column 3 is null, its ToString
                // throws first, this line is skipped, and TId20 keeps its old text. If column 3
                // matches but column 0 is null, Co1_20 shows the new row's entry while TId20 still
                // holds the previous row's id.
                TId20.Text = Dg20.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        /// <summary>
        /// Same pattern as Dg15_KeyUp for set 21: column 0 of the current row goes to TId21, and
        /// any exception leaves TId21 unchanged.
        /// </summary>
        private void Dg21_KeyUp(object sender, KeyEventArgs e)
        {

            try { TId21.Text = Dg21.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg22_KeyUp(object sender, KeyEventArgs e)
        {
            try
            { TId22.Text = Dg22.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        /// <summary>
        /// Last of the key-release handlers. Grids 15 to 23 are the ones given a KeyUp handler in
        /// this group, while the Click handlers below run from grid 3 upward.
        /// </summary>
        private void Dg23_KeyUp(object sender, KeyEventArgs e)
        {
            try { TId23.Text = Dg23.CurrentRow.Cells[0].Value.ToString(); }
            catch { }

        }
        /// <summary>
        /// Mouse counterpart of the key handlers: column 0 of the current row is copied into TId3.
        /// A click that does not change the current row, such as one on empty grid space, writes
        /// that row's value into TId3 again. With no current row at all, the exception is swallowed
        /// and TId3 is left as it was.
        /// </summary>
        private void Dg3_Click(object sender, EventArgs e)
        {
            try { TId3.Text = Dg3.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg4_Click(object sender, EventArgs e)
        {
            try { TId4.Text = Dg4.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg5_Click(object sender, EventArgs e)
        {
            try { TId5.Text = Dg5.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg6_Click(object sender, EventArgs e)
        {
            try { TId6.Text = Dg6.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg7_Click(object sender, EventArgs e)
        {
            try { TId7.Text = Dg7.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg8_Click(object sender, EventArgs e)
        {
            try { TId8.Text = Dg8.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        /// <summary>
        /// Same as Dg3_Click for set 9. Each Click handler pairs DgN with TIdN by number only, so
        /// wiring a grid's Click event to the wrong handler would fill another set's id box.
        /// </summary>
        private void Dg9_Click(object sender, EventArgs e)
        {
            try { TId9.Text = Dg9.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg10_Click(object sender, EventArgs e)
        {
            try { TId10.Text = Dg10.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg11_Click(object sender, EventArgs e)
        {
            try { TId11.Text = Dg11.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg12_Click(object sender, EventArgs e)
        {
            try { TId12.Text = Dg12.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg13_Click(object sender, EventArgs e)
        {
            try { TId13.Text = Dg13.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg14_Click(object sender, EventArgs e)
        {
            try { TId14.Text = Dg14.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        /// <summary>
        /// Dg15 has both this Click handler and Dg15_KeyUp. Both run the same copy, so mouse and
        /// keyboard selection give TId15 the same value.
        /// </summary>
        private void Dg15_Click(object sender, EventArgs e)
        {
            try { TId15.Text = Dg15.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg16_Click(object sender, EventArgs e)
        {
            try { TId16.Text = Dg16.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg17_Click(object sender, EventArgs e)
        {
            try { TId17.Text = Dg17.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg18_Click(object sender, EventArgs e)
        {
            try { TId18.Text = Dg18.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg19_Click(object sender, EventArgs e)
        {
            try { TId19.Text = Dg19.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        /// <summary>
        /// Unlike Dg20_KeyUp, this handler copies only the id and leaves Co1_20 alone. After a
        /// mouse pick, the combo can still show the entry chosen for an earlier row until a key is
        /// released in Dg20.
        /// </summary>
        private void Dg20_Click(object sender, EventArgs e)
        {
            try { TId20.Text = Dg20.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg21_Click(object sender, EventArgs e)
        {
            try { TId21.Text = Dg21.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        private void Dg22_Click(object sender, EventArgs e)
        {
            try { TId22.Text = Dg22.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        /// <summary>
        /// Final Click handler. It follows the same swallow-on-failure rule, so TId23 is only ever
        /// overwritten with a successfully read column 0 value.
        /// </summary>
        private void Dg23_Click(object sender, EventArgs e)
        {
            try { TId23.Text = Dg23.CurrentRow.Cells[0].Value.ToString(); }
            catch { }

        }
        #endregion

        #region فاصله برای اضافه کردن

        /// <summary>
        /// Return is marked handled first, whatever the check state, so the check box does no
        /// further processing of that key press. Focus then goes to TMabAvarez3 when ChSaken3 is
        /// ticked, or to BtnMohasebe3 when it is not. Any other key leaves e untouched and focus
        /// stays where it was.
        /// </summary>
        private void ChSaken3_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            // The & operator on two bools is a logical AND that evaluates both sides. Here both
            // sides are plain property reads, so the result is the same as it would be with &&.
            if (ChSaken3.Checked & e.KeyCode == Keys.Return) TMabAvarez3.Focus();
            // This condition is the opposite of the one above, so a Return press leads to one of
            // the two Focus calls. For example, ticked plus Return lands in TMabAvarez3, and
            // unticked plus Return lands in BtnMohasebe3.
            if (!ChSaken3.Checked & e.KeyCode == Keys.Return) BtnMohasebe3.Focus();
        }
        private void ChSaken4_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken4.Checked & e.KeyCode == Keys.Return) TMabAvarez4.Focus();
            if (!ChSaken4.Checked & e.KeyCode == Keys.Return) BtnMohasebe4.Focus();
        }
        private void ChSaken5_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken5.Checked & e.KeyCode == Keys.Return) TMabAvarez5.Focus();
            if (!ChSaken5.Checked & e.KeyCode == Keys.Return) BtnMohasebe5.Focus();
        }
        private void ChSaken6_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken6.Checked & e.KeyCode == Keys.Return) TMabAvarez6.Focus();
            if (!ChSaken6.Checked & e.KeyCode == Keys.Return) BtnMohasebe6.Focus();
        }
        private void ChSaken7_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken7.Checked & e.KeyCode == Keys.Return) TMabAvarez7.Focus();
            if (!ChSaken7.Checked & e.KeyCode == Keys.Return) BtnMohasebe7.Focus();
        }
        private void ChSaken8_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken8.Checked & e.KeyCode == Keys.Return) TMabAvarez8.Focus();
            if (!ChSaken8.Checked & e.KeyCode == Keys.Return) BtnMohasebe8.Focus();
        }
        /// <summary>
        /// Set 9 uses the same rule. Swapping the Checked test between these two lines would send a
        /// ticked box to the button and skip the TMabAvarez9 field.
        /// </summary>
        private void ChSaken9_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken9.Checked & e.KeyCode == Keys.Return) TMabAvarez9.Focus();
            if (!ChSaken9.Checked & e.KeyCode == Keys.Return) BtnMohasebe9.Focus();
        }
        private void ChSaken10_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken10.Checked & e.KeyCode == Keys.Return) TMabAvarez10.Focus();
            if (!ChSaken10.Checked & e.KeyCode == Keys.Return) BtnMohasebe10.Focus();
        }
        private void ChSaken11_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken11.Checked & e.KeyCode == Keys.Return) TMabAvarez11.Focus();
            if (!ChSaken11.Checked & e.KeyCode == Keys.Return) BtnMohasebe11.Focus();
        }
        private void ChSaken12_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken12.Checked & e.KeyCode == Keys.Return) TMabAvarez12.Focus();
            if (!ChSaken12.Checked & e.KeyCode == Keys.Return) BtnMohasebe12.Focus();
        }
        private void ChSaken13_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken13.Checked & e.KeyCode == Keys.Return) TMabAvarez13.Focus();
            if (!ChSaken13.Checked & e.KeyCode == Keys.Return) BtnMohasebe13.Focus();
        }
        private void ChSaken14_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken14.Checked & e.KeyCode == Keys.Return) TMabAvarez14.Focus();
            if (!ChSaken14.Checked & e.KeyCode == Keys.Return) BtnMohasebe14.Focus();
        }
        /// <summary>
        /// Trace for set 15 with ChSaken15 unticked: Return here focuses BtnMohasebe15.
        /// BtnMohasebe15_KeyDown further down then turns the next Return into a move to TDT15. With
        /// the box ticked, the chain goes to TMabAvarez15 instead.
        /// </summary>
        private void ChSaken15_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken15.Checked & e.KeyCode == Keys.Return) TMabAvarez15.Focus();
            if (!ChSaken15.Checked & e.KeyCode == Keys.Return) BtnMohasebe15.Focus();
        }
        private void ChSaken16_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken16.Checked & e.KeyCode == Keys.Return) TMabAvarez16.Focus();
            if (!ChSaken16.Checked & e.KeyCode == Keys.Return) BtnMohasebe16.Focus();
        }
        private void ChSaken17_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken17.Checked & e.KeyCode == Keys.Return) TMabAvarez17.Focus();
            if (!ChSaken17.Checked & e.KeyCode == Keys.Return) BtnMohasebe17.Focus();
        }
        private void ChSaken18_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken18.Checked & e.KeyCode == Keys.Return) TMabAvarez18.Focus();
            if (!ChSaken18.Checked & e.KeyCode == Keys.Return) BtnMohasebe18.Focus();
        }
        private void ChSaken19_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken19.Checked & e.KeyCode == Keys.Return) TMabAvarez19.Focus();
            if (!ChSaken19.Checked & e.KeyCode == Keys.Return) BtnMohasebe19.Focus();
        }
        /// <summary>
        /// Same branching for set 20. Its two Focus targets, TMabAvarez20 and BtnMohasebe20, are
        /// chosen only on Return, and the ChSaken20 check state is read at the moment the key goes
        /// down.
        /// </summary>
        private void ChSaken20_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken20.Checked & e.KeyCode == Keys.Return) TMabAvarez20.Focus();
            if (!ChSaken20.Checked & e.KeyCode == Keys.Return) BtnMohasebe20.Focus();

        }
        private void ChSaken21_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken21.Checked & e.KeyCode == Keys.Return) TMabAvarez21.Focus();
            if (!ChSaken21.Checked & e.KeyCode == Keys.Return) BtnMohasebe21.Focus();
        }
        private void ChSaken22_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken22.Checked & e.KeyCode == Keys.Return) TMabAvarez22.Focus();
            if (!ChSaken22.Checked & e.KeyCode == Keys.Return) BtnMohasebe22.Focus();

        }
        /// <summary>
        /// Last set in the chain. Return here is consumed like in the other sets, and focus moves
        /// to TMabAvarez23 or BtnMohasebe23 depending on ChSaken23.
        /// </summary>
        private void ChSaken23_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) e.Handled = true;
            if (ChSaken23.Checked & e.KeyCode == Keys.Return) TMabAvarez23.Focus();
            if (!ChSaken23.Checked & e.KeyCode == Keys.Return) BtnMohasebe23.Focus();
        }

        #endregion

        #region کلیک کردن چک باکس با شاسکانکیک

        /// <summary>
        /// Only Space is acted on, and only on release. Holding Space down produces repeated
        /// KeyDown events but a single KeyUp, so ChSakenClik3 is called once per press. This
        /// handler and ChSaken3_MouseUp both call ChSakenClik3, so keyboard and mouse toggling
        /// share one routine.
        /// </summary>
        private void ChSaken3_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik3();
        }
        private void ChSaken4_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik4();
        }
        private void ChSaken5_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik5();
        }
        private void ChSaken6_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik6();
        }
        private void ChSaken7_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik7();
        }
        private void ChSaken8_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik8();
        }
        /// <summary>
        /// Same Space-only rule for set 9. Return never reaches ChSakenClik9 through this path,
        /// because ChSaken9_KeyDown handles Return separately.
        /// </summary>
        private void ChSaken9_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik9();
        }
        private void ChSaken10_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik10();
        }
        private void ChSaken11_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik11();
        }
        private void ChSaken12_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik12();
        }
        private void ChSaken13_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik13();
        }
        private void ChSaken14_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik14();
        }
        private void ChSaken15_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik15();
        }
        private void ChSaken16_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik16();
        }
        private void ChSaken17_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik17();
        }
        private void ChSaken18_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik18();
        }
        private void ChSaken19_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik19();
        }
        /// <summary>
        /// Set 20 follows the same rule. A key other than Space, for example Return, does nothing
        /// on release here.
        /// </summary>
        private void ChSaken20_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik20();
        }
        private void ChSaken21_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik21();
        }
        private void ChSaken22_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik22();
        }
        /// <summary>
        /// Last Space handler. It calls ChSakenClik23, the routine that ChSaken23_MouseUp also
        /// calls.
        /// </summary>
        private void ChSaken23_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Space)
                ChSakenClik23();
        }
        /// <summary>
        /// Runs when any mouse button is released after pressing on the box, whether left or right.
        /// Neither e.Button nor the pointer position is checked, so a right-click release also
        /// calls ChSakenClik3.
        /// </summary>
        private void ChSaken3_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik3();
        }
        private void ChSaken4_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik4();
        }
        private void ChSaken5_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik5();
        }
        private void ChSaken6_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik6();
        }
        private void ChSaken7_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik7();
        }
        private void ChSaken8_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik8();
        }
        /// <summary>
        /// Same as ChSaken3_MouseUp for set 9: every mouse release on ChSaken9 calls ChSakenClik9
        /// once.
        /// </summary>
        private void ChSaken9_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik9();
        }
        private void ChSaken10_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik10();
        }
        private void ChSaken11_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik11();
        }
        private void ChSaken12_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik12();
        }
        private void ChSaken13_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik13();
        }
        private void ChSaken14_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik14();
        }
        private void ChSaken15_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik15();
        }
        private void ChSaken16_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik16();
        }
        private void ChSaken17_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik17();
        }
        private void ChSaken18_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik18();
        }
        private void ChSaken19_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik19();
        }
        /// <summary>
        /// Set 20 mouse path. Together with ChSaken20_KeyUp, this gives ChSakenClik20 two callers,
        /// one for Space and one for the mouse.
        /// </summary>
        private void ChSaken20_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik20();
        }
        private void ChSaken21_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik21();
        }
        private void ChSaken22_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik22();
        }
        /// <summary>
        /// Last mouse handler. Each ChSakenClik call happens at most once per release event.
        /// </summary>
        private void ChSaken23_MouseUp(object sender, MouseEventArgs e)
        {
            ChSakenClik23();
        }

        #endregion

        #region برای محاسبه کردن

        /// <summary>
        /// Return in TSharh3 is consumed, and selection moves to BindingNavigator1 rather than to
        /// another numbered control. Other keys reach TSharh3 as usual.
        /// </summary>
        private void TSharh3_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                BindingNavigator1.Select();
            }
        }
        /// <summary>
        /// The unnumbered button pairs with TDT, and each numbered BtnMohasebeN pairs with the TDT
        /// box of the same number. For example, Return on BtnMohasebe7 lands in TDT7.
        /// </summary>
        private void BtnMohasebe_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                // Marking Return as handled before moving focus stops this KeyDown from being
                // passed on for further handling by the button.
                e.Handled = true;
                TDT.Focus();
            }
        }
        private void BtnMohasebe2_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT2.Focus();
            }
        }
        private void BtnMohasebe3_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT3.Focus();
            }
        }
        private void BtnMohasebe4_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT4.Focus();
            }
        }
        private void BtnMohasebe5_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT5.Focus();
            }
        }
        /// <summary>
        /// Set 6 follows the same rule: Return on BtnMohasebe6 moves focus to TDT6, and other keys
        /// leave focus on the button.
        /// </summary>
        private void BtnMohasebe6_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT6.Focus();
            }
        }
        private void BtnMohasebe7_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT7.Focus();
            }
        }
        private void BtnMohasebe8_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT8.Focus();
            }
        }
        private void BtnMohasebe9_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT9.Focus();
            }
        }
        private void BtnMohasebe10_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT10.Focus();
            }
        }
        private void BtnMohasebe11_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT11.Focus();
            }
        }
        private void BtnMohasebe12_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT12.Focus();
            }
        }
        private void BtnMohasebe13_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT13.Focus();
            }
        }
        private void BtnMohasebe14_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT14.Focus();
            }
        }
        /// <summary>
        /// This closes the chain that starts at ChSaken15. With ChSaken15 unticked, Return on the
        /// check box reaches this button, and a second Return moves focus to TDT15.
        /// </summary>
        private void BtnMohasebe15_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                TDT15.Focus();
            }
        }

        #endregion
    }
}
