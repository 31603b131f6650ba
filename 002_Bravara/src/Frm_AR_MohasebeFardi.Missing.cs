using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using FarsiMessageBox;

namespace Bravara
{
    // Members of Frm_AR_MohasebeFardi that its pieces use and none holds: the row-move flag i of the
    // item grids, the manual-amount switches of tabs 13 to 23 (as those of tabs 10 to 12), and the
    // event handlers its designer parts wire, each written as the same handler of a neighbouring tab.
    public partial class Frm_AR_MohasebeFardi
    {
        /// <summary>Where the item grid's KeyUp moves after KeyDown: -2 stay, -1 new row, 0 next cell, 1 next row.</summary>
        private int i;

        private void ChSakenClik13()
        {
            BtnMohasebe13.Enabled = !ChSaken13.Checked;
            BtnDel13.Enabled = !ChSaken13.Checked;
            TMabAvarez13.Enabled = ChSaken13.Checked;
        }

        private void ChSakenClik14()
        {
            BtnMohasebe14.Enabled = !ChSaken14.Checked;
            BtnDel14.Enabled = !ChSaken14.Checked;
            TMabAvarez14.Enabled = ChSaken14.Checked;
        }

        private void ChSakenClik15()
        {
            BtnMohasebe15.Enabled = !ChSaken15.Checked;
            BtnDel15.Enabled = !ChSaken15.Checked;
            TMabAvarez15.Enabled = ChSaken15.Checked;
        }

        private void ChSakenClik16()
        {
            BtnMohasebe16.Enabled = !ChSaken16.Checked;
            BtnDel16.Enabled = !ChSaken16.Checked;
            TMabAvarez16.Enabled = ChSaken16.Checked;
        }

        private void ChSakenClik17()
        {
            BtnMohasebe17.Enabled = !ChSaken17.Checked;
            BtnDel17.Enabled = !ChSaken17.Checked;
            TMabAvarez17.Enabled = ChSaken17.Checked;
        }

        private void ChSakenClik18()
        {
            BtnMohasebe18.Enabled = !ChSaken18.Checked;
            BtnDel18.Enabled = !ChSaken18.Checked;
            TMabAvarez18.Enabled = ChSaken18.Checked;
        }

        private void ChSakenClik19()
        {
            BtnMohasebe19.Enabled = !ChSaken19.Checked;
            BtnDel19.Enabled = !ChSaken19.Checked;
            TMabAvarez19.Enabled = ChSaken19.Checked;
        }

        private void ChSakenClik20()
        {
            BtnMohasebe20.Enabled = !ChSaken20.Checked;
            BtnDel20.Enabled = !ChSaken20.Checked;
            TMabAvarez20.Enabled = ChSaken20.Checked;
        }

        private void ChSakenClik21()
        {
            BtnMohasebe21.Enabled = !ChSaken21.Checked;
            BtnDel21.Enabled = !ChSaken21.Checked;
            TMabAvarez21.Enabled = ChSaken21.Checked;
        }

        private void ChSakenClik22()
        {
            BtnMohasebe22.Enabled = !ChSaken22.Checked;
            BtnDel22.Enabled = !ChSaken22.Checked;
            TMabAvarez22.Enabled = ChSaken22.Checked;
        }

        private void ChSakenClik23()
        {
            BtnMohasebe23.Enabled = !ChSaken23.Checked;
            BtnDel23.Enabled = !ChSaken23.Checked;
            TMabAvarez23.Enabled = ChSaken23.Checked;
        }

        // Typing a record number into tabs 2 to 4 loads nothing: those tabs' record loading is not
        // in the repository, and their controls differ from the later tabs'.
        private void TId2_TextChanged_1(object sender, EventArgs e)
        {
        }

        private void TId3_TextChanged(object sender, EventArgs e)
        {
        }

        private void TId4_TextChanged(object sender, EventArgs e)
        {
        }

        private void ChSaken2_Click(object sender, EventArgs e)
        {
            ChSakenClik2();
        }

        private void IdAv_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) SelectNextControl((Control)sender, true, true, true, true);
        }

        private void TDateTAs_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) SelectNextControl((Control)sender, true, true, true, true);
        }

        private void TDateTTa_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return) SelectNextControl((Control)sender, true, true, true, true);
        }

        // As ChSaken3_KeyUp, for tab 2.
        private void ChSaken2_KeyUp(object sender, KeyEventArgs e)
        {
            // Other keys released on the check box do nothing here. Enter is handled separately in
            // ChSaken2_KeyDown.
            if (e.KeyCode == Keys.Space)
                ChSakenClik2();
        }
        // As Co1_6_KeyDown, for Co1_3_KeyDown.
        private void Co1_3_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TDate3.Focus();
        }
        // As Co1_16_SelectedIndexChanged, for Co1_3_SelectedIndexChanged.
        private void Co1_3_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The fourth entry is the only one that needs a tonnage, so the tonnage box is shown
            // only for it.
            if (Co1_3.SelectedIndex == 3)
            {
                labelX22.Visible = true;
                TTon.Visible = true;
            }
            else
            {
                labelX22.Visible = false;
                TTon.Visible = false;
            }
        }
        // As Co1_6_KeyDown, for Co1_4_KeyDown.
        private void Co1_4_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            e.Handled = true;
            TDate4.Focus();
        }
        // As Co1_16_SelectedIndexChanged, for Co1_4_SelectedIndexChanged.
        private void Co1_4_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The fourth entry is the only one that needs a tonnage, so the tonnage box is shown
            // only for it.
            if (Co1_4.SelectedIndex == 3)
            {
                labelX22.Visible = true;
                TTon.Visible = true;
            }
            else
            {
                labelX22.Visible = false;
                TTon.Visible = false;
            }
        }
        // As CoZavabet3_KeyDown, for tab 2.
        private void CoZavabet2_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
                return;
            if (!ChSaken4.Visible)
                BtnMohasebe4.Focus();
            else
                ChSaken4.Focus();
        }
        // As Dg3_Click, for tab 2.
        private void Dg2_Click(object sender, EventArgs e)
        {
            try { TId2.Text = Dg2.CurrentRow.Cells[0].Value.ToString(); }
            catch { }
        }
        // As Dg3_KeyUp, for tab 2.
        private void Dg2_KeyUp(object sender, KeyEventArgs e)
        {
            // Copies the first cell of the current grid row into the record-number box. That
            // raises its TextChanged and loads the record. Any error, such as no current row or a
            // null cell, is swallowed so a key press never fails.
            try
            {
                TId2.Text = Dg2.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        // As Dg20_MouseUp, for tab 2.
        private void Dg2_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                if (Dg2.CurrentRow.Cells[3].Value.ToString() == "مسکونی ، پارکینگ،انبار،مشاعات و غیره") Co1_2.SelectedIndex = 0;
                if (Dg2.CurrentRow.Cells[3].Value.ToString() == "مجتمع مسکونی (چند واحدی)") Co1_2.SelectedIndex = 1;
                if (Dg2.CurrentRow.Cells[3].Value.ToString() == "تجاری، مجتمع تجاری متمرکز") Co1_2.SelectedIndex = 2;
                if (Dg2.CurrentRow.Cells[3].Value.ToString() == "اداری") Co1_2.SelectedIndex = 3;
                if (Dg2.CurrentRow.Cells[3].Value.ToString() == "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره") Co1_2.SelectedIndex = 4;
                if (Dg2.CurrentRow.Cells[3].Value.ToString() == "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)") Co1_2.SelectedIndex = 5;
                if (Dg2.CurrentRow.Cells[3].Value.ToString() == "کاربری صنعتی، صنعتی-تأسیساتی") Co1_2.SelectedIndex = 6;
                if (Dg2.CurrentRow.Cells[3].Value.ToString() == "اصطبل، محل نگهداری دام، انبار، سایبان") Co1_2.SelectedIndex = 7;

                TId2.Text = Dg2.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {

            }
        }
        // As TDT2_KeyPress, for tab 3.
		private void TDT3_KeyPress(System.Object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			// No percentage can be typed until a fee total exists on this tab; every key,
			// backspace included, is swallowed.
			if (ClsFunction.Val(TMabAvarez3.Text.Trim()) == 0)
			{
				e.Handled = true;
			}
			else
			{
				// When the whole text is selected, a digit replaces it outright here so the limit
				// checks below test the new digit rather than the old text plus the digit.
				if (TDT3.SelectedText.Length == TDT3.Text.Length & char.IsDigit(e.KeyChar))
				{
					e.Handled = true;
					TDT3.Text = e.KeyChar.ToString();
					TDT3.SelectionStart = TDT3.Text.Length;
				}
				
				// Rejects any key that would push the value above 100 percent; e.g. "10" followed
				// by "5" gives 105 and is dropped.
				if (ClsFunction.Val(TDT3.Text.Remove(TDT3.SelectionStart, TDT3.SelectionLength).Insert(TDT3.SelectionStart, e.KeyChar.ToString()).Trim()) > 100)
					e.Handled = true;

				// Only one decimal point is allowed.
				if ((TDT3.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == "."))
					e.Handled = true;

				// NoghtaLocation is the position of the existing decimal point, or -1 when there is none.
				int NoghtaLocation = TDT3.Text.Trim().IndexOf(".");
				// Caps the length after the point: with two digits before it ("12.") at most three
				// more characters, with one digit ("5.") at most two. Backspace is always let
				// through.
				if ((e.KeyChar.ToString() != "\b") & ((((TDT3.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4) & NoghtaLocation == 2) | (((TDT3.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3) & NoghtaLocation == 1)))
					e.Handled = true;
			}
		}
        // As TDT5_KeyPress, for tab 4.
        private void TDT4_KeyPress(object sender, KeyPressEventArgs e)
        {
            // When the amount is zero, every key is rejected, including backspace, so no
            // percentage can be typed for an empty row.
            if (ClsFunction.Val(TMabAvarez4.Text.Trim()) == 0)
            {
                e.Handled = true;
            }
            else
            {
                // When the whole text is selected, a typed digit replaces it by hand and the caret
                // moves to the end. The key is marked handled so it is not inserted a second time.
                if (TDT4.SelectedText.Length == TDT4.Text.Length && char.IsDigit(e.KeyChar))
                {
                    e.Handled = true;
                    TDT4.Text = e.KeyChar.ToString();
                    TDT4.SelectionStart = TDT4.Text.Length;
                }
               
                // The new key is tested where the caret places it. For example, "10" followed by "5"
                // reads as 105 and is refused, while "10" followed by "0" gives 100 and is allowed.
                if (ClsFunction.Val(TDT4.Text.Remove(TDT4.SelectionStart, TDT4.SelectionLength).Insert(TDT4.SelectionStart, e.KeyChar.ToString()).Trim()) > 100) e.Handled = true;
                // A second decimal point is refused, so the text holds at most one point.
                if (TDT4.Text.Trim().IndexOf(".") > -1 && e.KeyChar.ToString() == ".") e.Handled = true;

                // The point position decides how many decimals are allowed. A result of -1 (no
                // point) or a point in any position other than 1 or 2 skips the length check
                // below.
                int NoghtaLocation = TDT4.Text.Trim().IndexOf(".");
                // Backspace is exempt from the decimal length limit, so digits can always be
                // removed here.
                if (e.KeyChar.ToString() != "\b")
                {

                    // With the point at index 2, text up to six characters is accepted, so
                    // "12.345" passes and a further digit is refused. With the point at index 1,
                    // text up to four characters is accepted, so "1.23" passes and "1.234" is
                    // refused.
                    if ((TDT4.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4 && NoghtaLocation == 2 || (TDT4.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3 && NoghtaLocation == 1) e.Handled = true;
    
                }


            }
           
        }
        // As TMT2_KeyUp, for tab 3.
		private void TMT3_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// Converts the typed amount back to a percentage only while a positive total exists,
			// which also avoids dividing by zero.
			if (ClsFunction.Val(TMabAvarez3.Text) > 0)
				TDT3.Text = System.Math.Round(ClsFunction.Val(TMT3.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez3.Text), 2).ToString();
			TMabkol3.Text = (ClsFunction.Val(TMabAvarez3.Text.Trim()) - ClsFunction.Val(TMT3.Text)).ToString();
			if (ClsFunction.Val(TMabkol3.Text.Trim()) < 0)
			{
				TMT3.Text = "";
				if (ClsFunction.Val(TMabAvarez3.Text) > 0)
					TDT3.Text = System.Math.Round(ClsFunction.Val(TMT3.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez3.Text), 2).ToString();
				// Unlike the first tab, the net is set straight to the fee total here, since the
				// discount amount has just been cleared.
				TMabkol3.Text = ClsFunction.Val(TMabAvarez3.Text.Trim()).ToString();
			}
		}
        // As TMT5_KeyUp, for tab 4.
	private void TMT4_KeyUp(object sender, KeyEventArgs e)
	{
		// The paid amount is shown as a percentage of the levy total, rounded to two places. For
		// example, 250 paid against 1000 gives 25. ClsFunction.Val is applied to both boxes, so
		// the display follows whatever that helper returns for empty or non-numeric text.
		TDT4.Text = Math.Round(ClsFunction.Val(TMT4.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez4.Text), 2).ToString();
		// When both the paid amount and the total read as zero, 0/0 gives NaN, which is blanked
		// here. A nonzero payment over a zero total gives Infinity instead and is not matched by
		// this check.
		if (TDT4.Text == "NaN")
		{
			TDT4.Text = "";
		}
		TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
		// An overpayment (balance below zero) is rejected. The paid box is cleared, and the
		// percentage and balance are recomputed from the cleared value, so the balance returns to
		// the full total.
		if (ClsFunction.Val(TMabkol4.Text.Trim()) < 0.0)
		{
			TMT4.Text = "";
			TDT4.Text = Math.Round(ClsFunction.Val(TMT4.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez4.Text), 2).ToString();
			TMabkol4.Text = (ClsFunction.Val(TMabAvarez4.Text.Trim()) - ClsFunction.Val(TMT4.Text)).ToString();
		}
	}
        // As TNameShakhash21_KeyDown_1, for tab 2.
        private void TNameShakhash2_KeyDown_1(object sender, KeyEventArgs e)
        {
            TMabAvarez2.Text = "";
            TDT2.Text = "";
            TMT2.Text = "";
            TMabkol2.Text = "";
        }
        // As TShSabti5_KeyDown, for tab 1.
	private void TShSabti1_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			// The land lookup is created anew on each F1 press, and dgtype is set in the
			// initializer before the dialog opens, so no value carries over between fields.
			new Frm_ER_Zamin_F1
			{
				dgtype = 59
			}.ShowDialog();
		}
	}
        // As TShSabti5_KeyDown, for tab 2.
	private void TShSabti2_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			// The land lookup is created anew on each F1 press, and dgtype is set in the
			// initializer before the dialog opens, so no value carries over between fields.
			new Frm_ER_Zamin_F1
			{
				dgtype = 59
			}.ShowDialog();
		}
	}
        // As buttonX2_Click, for tab 3.
		private void buttonX3_Click(System.Object sender, System.EventArgs e)
		{
			Classfrm.SFrm_AR_M_Avarez_F1.formtype = 91;
			Classfrm.SFrm_AR_M_Avarez_F1.ShowDialog();
			// The form is reset after the dialog closes so it reflects whatever was changed there.
			Reset1();
		}
        // As TShSabti5_KeyDown, for textboxX_fensaroAll1_KeyDown.
	private void textboxX_fensaroAll1_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			// The land lookup is created anew on each F1 press, and dgtype is set in the
			// initializer before the dialog opens, so no value carries over between fields.
			new Frm_ER_Zamin_F1
			{
				dgtype = 59
			}.ShowDialog();
		}
	}
    }
}
