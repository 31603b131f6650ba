/*
 * Handles keys for the numbered rows of this form. Enter on a row's button moves focus to that
 * row's TDT box. F1 on a TNameShakhash or TShSabti box opens a lookup dialog, passing a per-row
 * code so the dialog knows which row asked. KeyUp on a TMT amount box recomputes the row's
 * percentage of the TMabAvarez base and the remaining balance, and clears the amount if it exceeds
 * the base. Row 15 also reads rates from the database and fills in a surcharge and a grand total.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Janus.Windows.GridEX;

namespace Bravara;

public partial class Frm_AR_MohasebeFardi : Form
{
	/// <summary>
	/// Enter moves focus from the row-16 button to TDT16. Setting Handled first stops the control
	/// from doing its own processing of the key.
	/// </summary>
	private void BtnMohasebe16_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.Return)
		{
			e.Handled = true;
			TDT16.Focus();
		}
	}

	/// <summary>
	/// Same Enter-to-focus step for row 17. The handlers below keep this pattern, and each is tied
	/// only to its own row's TDT box.
	/// </summary>
	private void BtnMohasebe17_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.Return)
		{
			e.Handled = true;
			TDT17.Focus();
		}
	}

	private void BtnMohasebe18_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.Return)
		{
			e.Handled = true;
			TDT18.Focus();
		}
	}

	private void BtnMohasebe19_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.Return)
		{
			e.Handled = true;
			TDT19.Focus();
		}
	}

	/// <summary>
	/// Row 20 needs the same pairing as the others: the button number must match the TDT field
	/// number, or focus lands on another row.
	/// </summary>
	private void BtnMohasebe20_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.Return)
		{
			e.Handled = true;
			TDT20.Focus();
		}
	}

	private void BtnMohasebe21_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.Return)
		{
			e.Handled = true;
			TDT21.Focus();
		}
	}

	private void BtnMohasebe22_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.Return)
		{
			e.Handled = true;
			TDT22.Focus();
		}
	}

	/// <summary>
	/// This is the last of the button handlers, ending at row 23. Row 23 is also the last row with
	/// a TNameShakhash lookup.
	/// </summary>
	private void BtnMohasebe23_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.Return)
		{
			e.Handled = true;
			TDT23.Focus();
		}
	}

	/// <summary>
	/// F1 on TNameShakhash3 opens the shared dialog instance Classfrm.SForm_ER_Khanevar_F1 modally.
	/// The dialog is reused across rows, so Dgtype must be set before every ShowDialog call.
	/// Otherwise the value left by the last row's request would be used.
	/// </summary>
	private void TNameShakhash3_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			// Rows 3 to 21 use codes 93 to 111, that is the row number plus 90. For example,
			// TNameShakhash10 passes 100.
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 93;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash4_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 94;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash5_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 95;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash6_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 96;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash7_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 97;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash8_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 98;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash9_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 99;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash10_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			// Row 10 follows the row-plus-90 rule: 10 + 90 = 100.
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 100;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash11_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 101;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash12_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 102;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash13_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 103;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash14_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 104;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash15_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 105;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash16_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 106;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash17_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 107;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash18_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 108;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash19_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 109;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash20_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 110;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	/// <summary>
	/// Row 21 passes 111, the last code that follows the row-plus-90 rule.
	/// </summary>
	private void TNameShakhash21_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 111;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	/// <summary>
	/// Rows 22 and 23 break from that rule and pass 115 and 116. These values must be kept as
	/// written and must not be derived from the row number.
	/// </summary>
	private void TNameShakhash22_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 115;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	private void TNameShakhash23_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			Classfrm.SForm_ER_Khanevar_F1.Dgtype = 116;
			Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
		}
	}

	/// <summary>
	/// F1 on TShSabti5 builds a new Frm_ER_Zamin_F1 each time and shows it modally. The object
	/// initializer sets dgtype before ShowDialog runs, and no state is shared between calls.
	/// </summary>
	private void TShSabti5_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			new Frm_ER_Zamin_F1
			{
				// The dgtype codes rise by one from 59 through 69 across the TShSabti handlers.
				// The box numbers skip 12, 15 to 17 and 19, so the code cannot be computed from
				// the box number.
				dgtype = 59
			}.ShowDialog();
		}
	}

	private void TShSabti6_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			new Frm_ER_Zamin_F1
			{
				dgtype = 60
			}.ShowDialog();
		}
	}

	private void TShSabti7_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			new Frm_ER_Zamin_F1
			{
				dgtype = 61
			}.ShowDialog();
		}
	}

	private void TShSabti8_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			new Frm_ER_Zamin_F1
			{
				dgtype = 62
			}.ShowDialog();
		}
	}

	private void TShSabti9_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			new Frm_ER_Zamin_F1
			{
				dgtype = 63
			}.ShowDialog();
		}
	}

	private void TShSabti10_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			new Frm_ER_Zamin_F1
			{
				dgtype = 64
			}.ShowDialog();
		}
	}

	private void TShSabti11_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			new Frm_ER_Zamin_F1
			{
				dgtype = 65
			}.ShowDialog();
		}
	}

	/// <summary>
	/// There is no TShSabti12 handler, so box 13 takes the next code, 66.
	/// </summary>
	private void TShSabti13_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			new Frm_ER_Zamin_F1
			{
				dgtype = 66
			}.ShowDialog();
		}
	}

	private void TShSabti14_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			new Frm_ER_Zamin_F1
			{
				dgtype = 67
			}.ShowDialog();
		}
	}

	private void TShSabti18_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			new Frm_ER_Zamin_F1
			{
				dgtype = 68
			}.ShowDialog();
		}
	}

	/// <summary>
	/// TShSabti20 takes the last code in the sequence, 69.
	/// </summary>
	private void TShSabti20_KeyDown(object sender, KeyEventArgs e)
	{
		if (e.KeyCode == Keys.F1)
		{
			new Frm_ER_Zamin_F1
			{
				dgtype = 69
			}.ShowDialog();
		}
	}

	/// <summary>
	/// Recomputes row 5 on every key release. TDT5 gets TMT5 as a percentage of TMabAvarez5,
	/// rounded to 2 decimals. TMabkol5 gets the balance TMabAvarez5 minus TMT5. For example, an
	/// amount of 250 on a base of 1000 gives 25 and 750.
	/// </summary>
	private void TMT5_KeyUp(object sender, KeyEventArgs e)
	{
		// If both values are zero, 0 * 100 / 0 gives NaN, and its text is checked for just below.
		TDT5.Text = Math.Round(ClsFunction.Val(TMT5.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez5.Text), 2).ToString();
		if (TDT5.Text == "NaN")
		{
			TDT5.Text = "";
		}
		// The balance is computed after the percentage, and it uses the untrimmed TMT5 text.
		TMabkol5.Text = (ClsFunction.Val(TMabAvarez5.Text.Trim()) - ClsFunction.Val(TMT5.Text)).ToString();
		// A negative balance means the amount is larger than the base. For example, 1200 on a base
		// of 1000 gives -200.
		if (ClsFunction.Val(TMabkol5.Text.Trim()) < 0.0)
		{
			// Clearing the amount and then repeating both formulas recomputes the row from the
			// empty amount. This keeps the percentage and balance in step with the cleared box.
			TMT5.Text = "";
			TDT5.Text = Math.Round(ClsFunction.Val(TMT5.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez5.Text), 2).ToString();
			TMabkol5.Text = (ClsFunction.Val(TMabAvarez5.Text.Trim()) - ClsFunction.Val(TMT5.Text)).ToString();
		}
	}

	/// <summary>
	/// Row 6 repeats the row-5 logic with its own TMT6, TMabAvarez6, TDT6 and TMabkol6 fields.
	/// </summary>
	private void TMT6_KeyUp(object sender, KeyEventArgs e)
	{
		TDT6.Text = Math.Round(ClsFunction.Val(TMT6.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez6.Text), 2).ToString();
		if (TDT6.Text == "NaN")
		{
			TDT6.Text = "";
		}
		TMabkol6.Text = (ClsFunction.Val(TMabAvarez6.Text.Trim()) - ClsFunction.Val(TMT6.Text)).ToString();
		if (ClsFunction.Val(TMabkol6.Text.Trim()) < 0.0)
		{
			TMT6.Text = "";
			TDT6.Text = Math.Round(ClsFunction.Val(TMT6.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez6.Text), 2).ToString();
			TMabkol6.Text = (ClsFunction.Val(TMabAvarez6.Text.Trim()) - ClsFunction.Val(TMT6.Text)).ToString();
		}
	}

	/// <summary>
	/// Row 7 works like row 5, plus one final check on the base.
	/// </summary>
	private void TMT7_KeyUp(object sender, KeyEventArgs e)
	{
		TDT7.Text = Math.Round(ClsFunction.Val(TMT7.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez7.Text), 2).ToString();
		if (TDT7.Text == "NaN")
		{
			TDT7.Text = "";
		}
		TMabkol7.Text = (ClsFunction.Val(TMabAvarez7.Text.Trim()) - ClsFunction.Val(TMT7.Text)).ToString();
		if (ClsFunction.Val(TMabkol7.Text.Trim()) < 0.0)
		{
			TMT7.Text = "";
			TDT7.Text = Math.Round(ClsFunction.Val(TMT7.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez7.Text), 2).ToString();
			TMabkol7.Text = (ClsFunction.Val(TMabAvarez7.Text.Trim()) - ClsFunction.Val(TMT7.Text)).ToString();
		}
		// A zero base blanks the percentage even when the amount is not zero. A nonzero amount
		// over a zero base gives an infinite quotient rather than NaN, so the earlier NaN check
		// would not blank it.
		if (ClsFunction.Val(TMabAvarez7.Text) == 0.0)
		{
			TDT7.Text = "";
		}
	}

	/// <summary>
	/// Rows 8 to 14 repeat the row-5 logic, each with its own numbered fields.
	/// </summary>
	private void TMT8_KeyUp(object sender, KeyEventArgs e)
	{
		TDT8.Text = Math.Round(ClsFunction.Val(TMT8.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez8.Text), 2).ToString();
		if (TDT8.Text == "NaN")
		{
			TDT8.Text = "";
		}
		TMabkol8.Text = (ClsFunction.Val(TMabAvarez8.Text.Trim()) - ClsFunction.Val(TMT8.Text)).ToString();
		if (ClsFunction.Val(TMabkol8.Text.Trim()) < 0.0)
		{
			TMT8.Text = "";
			TDT8.Text = Math.Round(ClsFunction.Val(TMT8.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez8.Text), 2).ToString();
			TMabkol8.Text = (ClsFunction.Val(TMabAvarez8.Text.Trim()) - ClsFunction.Val(TMT8.Text)).ToString();
		}
	}

	private void TMT9_KeyUp(object sender, KeyEventArgs e)
	{
		TDT9.Text = Math.Round(ClsFunction.Val(TMT9.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez9.Text), 2).ToString();
		if (TDT9.Text == "NaN")
		{
			TDT9.Text = "";
		}
		TMabkol9.Text = (ClsFunction.Val(TMabAvarez9.Text.Trim()) - ClsFunction.Val(TMT9.Text)).ToString();
		if (ClsFunction.Val(TMabkol9.Text.Trim()) < 0.0)
		{
			TMT9.Text = "";
			TDT9.Text = Math.Round(ClsFunction.Val(TMT9.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez9.Text), 2).ToString();
			TMabkol9.Text = (ClsFunction.Val(TMabAvarez9.Text.Trim()) - ClsFunction.Val(TMT9.Text)).ToString();
		}
	}

	/// <summary>
	/// Row 10 follows the same percentage and balance steps. The negative-balance reset is
	/// included.
	/// </summary>
	private void TMT10_KeyUp(object sender, KeyEventArgs e)
	{
		TDT10.Text = Math.Round(ClsFunction.Val(TMT10.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez10.Text), 2).ToString();
		if (TDT10.Text == "NaN")
		{
			TDT10.Text = "";
		}
		TMabkol10.Text = (ClsFunction.Val(TMabAvarez10.Text.Trim()) - ClsFunction.Val(TMT10.Text)).ToString();
		if (ClsFunction.Val(TMabkol10.Text.Trim()) < 0.0)
		{
			TMT10.Text = "";
			TDT10.Text = Math.Round(ClsFunction.Val(TMT10.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez10.Text), 2).ToString();
			TMabkol10.Text = (ClsFunction.Val(TMabAvarez10.Text.Trim()) - ClsFunction.Val(TMT10.Text)).ToString();
		}
	}

	private void TMT11_KeyUp(object sender, KeyEventArgs e)
	{
		TDT11.Text = Math.Round(ClsFunction.Val(TMT11.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez11.Text), 2).ToString();
		if (TDT11.Text == "NaN")
		{
			TDT11.Text = "";
		}
		TMabkol11.Text = (ClsFunction.Val(TMabAvarez11.Text.Trim()) - ClsFunction.Val(TMT11.Text)).ToString();
		if (ClsFunction.Val(TMabkol11.Text.Trim()) < 0.0)
		{
			TMT11.Text = "";
			TDT11.Text = Math.Round(ClsFunction.Val(TMT11.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez11.Text), 2).ToString();
			TMabkol11.Text = (ClsFunction.Val(TMabAvarez11.Text.Trim()) - ClsFunction.Val(TMT11.Text)).ToString();
		}
	}

	/// <summary>
	/// Row 12 again applies the same amount, percentage and balance steps with its own fields.
	/// </summary>
	private void TMT12_KeyUp(object sender, KeyEventArgs e)
	{
		TDT12.Text = Math.Round(ClsFunction.Val(TMT12.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez12.Text), 2).ToString();
		if (TDT12.Text == "NaN")
		{
			TDT12.Text = "";
		}
		TMabkol12.Text = (ClsFunction.Val(TMabAvarez12.Text.Trim()) - ClsFunction.Val(TMT12.Text)).ToString();
		if (ClsFunction.Val(TMabkol12.Text.Trim()) < 0.0)
		{
			TMT12.Text = "";
			TDT12.Text = Math.Round(ClsFunction.Val(TMT12.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez12.Text), 2).ToString();
			TMabkol12.Text = (ClsFunction.Val(TMabAvarez12.Text.Trim()) - ClsFunction.Val(TMT12.Text)).ToString();
		}
	}

	private void TMT13_KeyUp(object sender, KeyEventArgs e)
	{
		TDT13.Text = Math.Round(ClsFunction.Val(TMT13.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez13.Text), 2).ToString();
		if (TDT13.Text == "NaN")
		{
			TDT13.Text = "";
		}
		TMabkol13.Text = (ClsFunction.Val(TMabAvarez13.Text.Trim()) - ClsFunction.Val(TMT13.Text)).ToString();
		if (ClsFunction.Val(TMabkol13.Text.Trim()) < 0.0)
		{
			TMT13.Text = "";
			TDT13.Text = Math.Round(ClsFunction.Val(TMT13.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez13.Text), 2).ToString();
			TMabkol13.Text = (ClsFunction.Val(TMabAvarez13.Text.Trim()) - ClsFunction.Val(TMT13.Text)).ToString();
		}
	}

	/// <summary>
	/// Row 14 is the last row with only the basic recomputation. Row 15 adds a tax step.
	/// </summary>
	private void TMT14_KeyUp(object sender, KeyEventArgs e)
	{
		TDT14.Text = Math.Round(ClsFunction.Val(TMT14.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez14.Text), 2).ToString();
		if (TDT14.Text == "NaN")
		{
			TDT14.Text = "";
		}
		TMabkol14.Text = (ClsFunction.Val(TMabAvarez14.Text.Trim()) - ClsFunction.Val(TMT14.Text)).ToString();
		if (ClsFunction.Val(TMabkol14.Text.Trim()) < 0.0)
		{
			TMT14.Text = "";
			TDT14.Text = Math.Round(ClsFunction.Val(TMT14.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez14.Text), 2).ToString();
			TMabkol14.Text = (ClsFunction.Val(TMabAvarez14.Text.Trim()) - ClsFunction.Val(TMT14.Text)).ToString();
		}
	}

	/// <summary>
	/// Row 15 first runs the usual percentage and balance update. It then adds a rate-based
	/// surcharge to the balance, using rates looked up from the database for TDate15.
	/// </summary>
	private void TMT15_KeyUp(object sender, KeyEventArgs e)
	{
		TDT15.Text = Math.Round(ClsFunction.Val(TMT15.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez15.Text), 2).ToString();
		if (TDT15.Text == "NaN")
		{
			TDT15.Text = "";
		}
		TMabkol15.Text = (ClsFunction.Val(TMabAvarez15.Text.Trim()) - ClsFunction.Val(TMT15.Text)).ToString();
		if (ClsFunction.Val(TMabkol15.Text.Trim()) < 0.0)
		{
			TMT15.Text = "";
			TDT15.Text = Math.Round(ClsFunction.Val(TMT15.Text.Trim()) * 100.0 / ClsFunction.Val(TMabAvarez15.Text), 2).ToString();
			TMabkol15.Text = (ClsFunction.Val(TMabAvarez15.Text.Trim()) - ClsFunction.Val(TMT15.Text)).ToString();
		}
		DataTable dataTable = new DataTable();
		// The balance is rounded to a whole number. Math.Round without digits rounds halves to the
		// even neighbour, so 750.5 becomes 750.
		double mablagh = Math.Round(ClsFunction.Val(TMabkol15.Text));
		// The combined rate stays 0 unless both queries return rows. In that case the surcharge is
		// 0 and the total equals the rounded balance.
		double maliat = 0.0;
		// Only whether a matching Table_AR_M_Avarez row exists matters, because the Name column is
		// never read. TAvarez.Tag must be non-null, or ToString throws. Single quotes in the tag
		// are doubled before they go into the SQL literal.
		dataTable = ClsFunction.FunQry(false, " select Name from Table_AR_M_Avarez  where Arzesh='1' and  Id='" + TAvarez.Tag.ToString().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' ");
		if (dataTable.Rows.Count > 0)
		{
			// The date text from TDate15 goes into the query as a string literal, with its quotes
			// doubled.
			string date = TDate15.Text.Replace("'", "''");
			// This selects the arzesh_seting row whose date_as to date_ta range includes the date.
			// Its five code columns are trimmed and joined with slashes, and the result must equal
			// ClsFunction.code_dy.
			dataTable = ClsFunction.FunQry(false, " SELECT malyat,avarez  from arzesh_seting  where  date_as <='" + date + "' and   date_ta >='" + date + "'  and    rtrim( ltrim(code_a))+'/'+ rtrim(ltrim(code_sh))+'/'+ rtrim(ltrim(code_b)) +'/'+ rtrim(ltrim(code_da)) +'/'+ rtrim(ltrim(code_dy))  ='" + ClsFunction.code_dy + "' ");
			if (dataTable.Rows.Count > 0)
			{
				// Only the first returned row is used, and its malyat and avarez values are added
				// into one percentage. For example, 6 and 3 give 9.
				maliat = ClsFunction.Val(dataTable.Rows[0][0].ToString()) + ClsFunction.Val(dataTable.Rows[0][1].ToString());
			}
		}
		// The surcharge is the balance times the combined rate divided by 100, rounded to a whole
		// number with halves to even. For example, 1250 at 9 gives 112.5, which rounds to 112.
		TMabArzesh15.Text = Math.Round(mablagh * maliat / 100.0, 0).ToString();
		// The grand total is the balance plus the same rounded surcharge. For example, 1250 + 112
		// = 1362, so TMabkolN15 matches TMabArzesh15.
		TMabkolN15.Text = (mablagh + Math.Round(mablagh * maliat / 100.0, 0)).ToString();
	}
}
