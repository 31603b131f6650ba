/*
 * Event handlers for a partial Windows Forms class that keep a percentage, an amount and a
 * remainder field in step, restrict what can be typed into them, and switch groups of controls on
 * and off from check boxes. In each pair, the percentage and amount fields are recomputed from
 * each other on KeyUp against a base amount field. The remainder is that base minus the amount.
 * Several ChSakenClikN methods flip the same pattern of enabled buttons, text boxes and editable
 * grid columns for their numbered tab. TAvarez_TextChanged picks which tab pages are visible from
 * the selected fee name and the first two characters of ClsFunction.code_dy.
 */
using System;
using System.Data.OleDb;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data.SqlClient;
using calriro;

namespace Bravara
{
	public partial class Frm_AR_MohasebeFardi : System.Windows.Forms.Form
	{
		private void ChSaken_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// Return is always marked handled, whatever the check box state, so the key does
			// nothing in the check box itself.
			if (e.KeyCode == Keys.Return) e.Handled = true;
			// The checked and unchecked tests are mutually exclusive, so Return moves focus to
			// exactly one of TMabAvarez or BtnMohasebe.
			if (ChSaken.Checked & e.KeyCode == Keys.Return) TMabAvarez.Focus();
			if (ChSaken.Checked == false & e.KeyCode == Keys.Return) BtnMohasebe.Focus();
		}



		private void TMabAvarez_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{


		}

		private void TDT_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (e.KeyCode == Keys.Return)
			{
			}
		}

		private void TMT_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{

			// Enter in the amount field leaves the input row and makes the binding navigator the
			// active control.
			if (e.KeyCode == Keys.Return)
			{
				e.Handled = true;
				this.ActiveControl = BindingNavigator1;
			}
		}

		private void TMT_TextChanged(System.Object sender, System.EventArgs e)
		{

		}


		private void TMabAvarez_KeyPress(System.Object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
		}

		private void TDT_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{

			// Amount is percentage times base divided by 100, rounded to a whole number with
			// Math.Round's default midpoint-to-even rule. Example: TDT 10 and TMabAvarez 250000
			// give TMT 25000 and TMabkol 225000.
			TMT.Text = System.Math.Round(ClsFunction.Val(TDT.Text.Trim()) * ClsFunction.Val(TMabAvarez.Text.Trim()) / 100, 0).ToString();
			TMabkol.Text = (ClsFunction.Val(TMabAvarez.Text.Trim()) - ClsFunction.Val(TMT.Text)).ToString();
			// A negative remainder means the percentage gives more than the base, for example 120
			// on 250000 gives 300000 and remainder -50000. The percentage is then cleared and both
			// dependent fields are recomputed from the cleared value.
			if (ClsFunction.Val(TMabkol.Text.Trim()) < 0)
			{
				TDT.Text = "";
				TMT.Text = System.Math.Round(ClsFunction.Val(TDT.Text.Trim()) * ClsFunction.Val(TMabAvarez.Text.Trim()) / 100, 0).ToString();
				TMabkol.Text = (ClsFunction.Val(TMabAvarez.Text.Trim()) - ClsFunction.Val(TMT.Text)).ToString();
			}
		}

		private void TMT_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{

			// Percentage is amount times 100 divided by base, rounded to two decimals. Example:
			// TMT 25000 on TMabAvarez 250000 gives TDT 10.
			TDT.Text = System.Math.Round(ClsFunction.Val(TMT.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez.Text), 2).ToString();
			// A result printed as NaN is replaced with an empty percentage field.
			if (TDT.Text == "NaN") TDT.Text = "";
			TMabkol.Text = (ClsFunction.Val(TMabAvarez.Text.Trim()) - ClsFunction.Val(TMT.Text)).ToString();
			// When the typed amount exceeds the base, the amount is cleared and the percentage and
			// remainder are recomputed from the cleared amount.
			if (ClsFunction.Val(TMabkol.Text.Trim()) < 0)
			{
				TMT.Text = "";
				TDT.Text = System.Math.Round(ClsFunction.Val(TMT.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez.Text), 2).ToString();
				TMabkol.Text = (ClsFunction.Val(TMabAvarez.Text.Trim()) - ClsFunction.Val(TMT.Text)).ToString();
			}
		}

		private void TDeh_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// F1 in TDeh runs the same sequence as ButtonX5_Click. The two settings are assigned
			// before set_data.Lode is called, and Reset1 runs last.
			if (e.KeyCode == Keys.F1)
			{
				set_narmafzar.NoeMali = 3;
				set_data.NoeBarname = "Dehyari";
				set_data.Lode();
				Reset1();
			}
		}

		private void ButtonX5_Click(System.Object sender, System.EventArgs e)
		{
			set_narmafzar.NoeMali = 3;
			set_data.NoeBarname = "Dehyari";
			set_data.Lode();
			Reset1();
		}


		private void TAvarez_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Every tab item that any fee name below can show is first hidden, so only the pages
			// chosen for the current text stay visible.
			tabItem3.Visible = false;
			tabItem2.Visible = false;
			tabItem5.Visible = false;
			tabItem6.Visible = false;
			tabItem9.Visible = false;
			tabItem11.Visible = false;
			tabItem12.Visible = false;
			tabItem13.Visible = false;
			tabItem14.Visible = false;
			tabItem19.Visible = false;

			tabItem23.Visible = false;

			tabItem25.Visible = false;

			tabItem27.Visible = false;
			tabItem29.Visible = false;
			tabItem31.Visible = false;
			tabItem32.Visible = false;


			tabItem21.Visible = false;
			tabItem22.Visible = false;
			tabItem35.Visible = false;
			tabItem39.Visible = false;
			tabItem41.Visible = false;
			tabItem45.Visible = false;
			tabItem50.Visible = false;
			// toolStripButton3 is made visible on every text change, not only for the first fee
			// name.
			toolStripButton3.Visible = true;
			if (TAvarez.Text.Trim() == "عوارض حصار کشی و دیوار کشی")
			{
				tabItem2.Visible = true;
				toolStripButton3.Visible = true;
			}
			if (TAvarez.Text.Trim() == "عوارض صدور پروانه ساختمان")
			{
				// Substring(0, 2) requires code_dy to hold at least two characters. The prefix 26
				// selects tabItem39 instead of tabItem3 for this fee.
				if (ClsFunction.code_dy.Substring(0, 2) == "26")
				{
					tabItem3.Visible = false;
					tabItem39.Visible = true;
				}
				else if (ClsFunction.code_dy.Substring(0, 2) != "26")
				{
					tabItem3.Visible = true;

					tabItem39.Visible = false;
				}
			}

			if (TAvarez.Text.Trim() == "عوارض تاخیر در تمدید پروانه")
				tabItem5.Visible = true;
			if (TAvarez.Text.Trim() == "عوارض تجدید پروانه")
				tabItem6.Visible = true;
			if (TAvarez.Text.Trim() == "عوارض صدور پروانه ساختمانی المثنی")
				tabItem9.Visible = true;
			if (TAvarez.Text.Trim() == "عوارض ایجاد درب اضافی")
				tabItem11.Visible = true;
			if (TAvarez.Text.Trim() == "عوارض الحاق به محدوده روستا")
				tabItem12.Visible = true;
			if (TAvarez.Text.Trim() == "عوارض تغییر کاربری اراضی")
				tabItem13.Visible = true;
			if (TAvarez.Text.Trim() == "عوارض فعالیت و حرفه")
				tabItem14.Visible = true;
			if (TAvarez.Text.Trim() == "عوارض فعالیت های فصلی و دائم")
				tabItem19.Visible = true;

			if (TAvarez.Text.Trim() == "عوارض تابلوهای تبلیغاتی")
				tabItem23.Visible = true;

			if (TAvarez.Text.Trim() == "عوارض سطح روستا")
				tabItem27.Visible = true;
			// This fee name shows tabItem29 for any prefix other than 26. The check further down
			// shows tabItem35 for prefix 26, so exactly one of the two appears.
			if (TAvarez.Text.Trim() == "حفاری و انشعاب" & ClsFunction.code_dy.Substring(0, 2) != "26")
			{
				tabItem29.Visible = true;
			}
			if (TAvarez.Text.Trim() == "کرایه ماشین آلات")
				tabItem31.Visible = true;
			if (TAvarez.Text.Trim() == "جریمه تخلیه نخاله")
				tabItem32.Visible = true;

			if (TAvarez.Text.Trim() == "عوارض قطع درختان معابر روستا")
			{
				// For this fee, exactly one of tabItem50, tabItem21 or tabItem25 is shown, chosen
				// by a code_dy prefix of 04, 26 or anything else. The repeated inner name tests
				// always hold here because the outer test already matched.
				if (ClsFunction.code_dy.Substring(0, 2) == "04")
				{
					if (TAvarez.Text.Trim() == "عوارض قطع درختان معابر روستا")
						tabItem21.Visible = false;
					if (TAvarez.Text.Trim() == "عوارض قطع درختان معابر روستا")
						tabItem50.Visible = true;
					if (TAvarez.Text.Trim() == "عوارض قطع درختان معابر روستا")
						tabItem25.Visible = false;
				}
				else if (ClsFunction.code_dy.Substring(0, 2) == "26")
				{
					if (TAvarez.Text.Trim() == "عوارض قطع درختان معابر روستا")
						tabItem21.Visible = true;
					if (TAvarez.Text.Trim() == "عوارض قطع درختان معابر روستا")
						tabItem50.Visible = false;
					if (TAvarez.Text.Trim() == "عوارض قطع درختان معابر روستا")
						tabItem25.Visible = false;
				}
				else if (ClsFunction.code_dy.Substring(0, 2) != "26" & ClsFunction.code_dy.Substring(0, 2) != "04")
				{
					if (TAvarez.Text.Trim() == "عوارض قطع درختان معابر روستا")
						tabItem21.Visible = false;
					if (TAvarez.Text.Trim() == "عوارض قطع درختان معابر روستا")
						tabItem50.Visible = false;
					if (TAvarez.Text.Trim() == "عوارض قطع درختان معابر روستا")
						tabItem25.Visible = true;
				}
			}

			if (TAvarez.Text.Trim() == "عوارض تفکیک عرصه")
				tabItem22.Visible = true;

			if (TAvarez.Text.Trim() == "حفاری و انشعاب" & ClsFunction.code_dy.Substring(0, 2) == "26")
				tabItem35.Visible = true;




			// tabItem41 is shared by the nine listed fee names, and only when the code_dy prefix
			// is 04.
			if ((TAvarez.Text.Trim() == "عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی" | TAvarez.Text.Trim() == "عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی" | TAvarez.Text.Trim() == "عوارض مستحدثات واقع در محوطه املاک (آلاچیق، پارکینگ مسقف، استخر)" | TAvarez.Text.Trim() == "عوارض صدور مجوز احداث و نصب تاسیسات روستایی ( دکلها ، تجهیزات و آنتن های مخابراتی ، ترانسفورماتور ها و نظائر آنها )" | TAvarez.Text.Trim() == "عوارض چشمه های معدنی" | TAvarez.Text.Trim() == "بهای خدمات ایمنی و آتش نشانی" | TAvarez.Text.Trim() == "بهای خدمات استفاده از پارکینگ های عمومی" | TAvarez.Text.Trim() == "بهای خدمات مهاجرین و اتباع خارجی" | TAvarez.Text.Trim() == "بهای خدمات استفاده از مراکز رفاهی ، تفریحی ، فرهنگی ، ورزشی ، اجتمائی و خدماتی") & ClsFunction.code_dy.Substring(0, 2) == "04")
				tabItem41.Visible = true;

			if (TAvarez.Text.Trim() == "عوارض کارشناسی فردی")
				tabItem45.Visible = true;

			// These controls and grid column 4 are shown for prefix 04 whatever fee is selected.
			// This method never hides them again, so they stay visible after the text changes.
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				comboAV.Visible = true;
				labelX99.Visible = true;
				labelX321.Visible = true;
				Dg.RootTable.Columns[4].Visible = true;
			}
		}


		private void buttonX2_Click(System.Object sender, System.EventArgs e)
		{
			// formtype is set on the shared dialog instance before it is shown. ShowDialog blocks
			// until that form closes, so Reset1 runs only afterwards.
			Classfrm.SFrm_AR_M_Avarez_F1.formtype = 91;
			Classfrm.SFrm_AR_M_Avarez_F1.ShowDialog();
			Reset1();
		}

		private void tabControlPanel4_Click(System.Object sender, System.EventArgs e)
		{
		}




		private void TDT2_KeyPress(System.Object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			// While the base amount is zero, every key, including backspace, is swallowed, so no
			// percentage can be entered.
			if (ClsFunction.Val(TMabAvarez2.Text.Trim()) == 0)
			{
				e.Handled = true;
			}
			else
			{
				// When the whole text is selected, a digit replaces it outright and the caret goes
				// to the end. The checks below still run, against that new one-character text with
				// the caret at its end.
				if (TDT2.SelectedText.Length == TDT2.Text.Length & char.IsDigit(e.KeyChar))
				{
					e.Handled = true;
					TDT2.Text = e.KeyChar.ToString();
					TDT2.SelectionStart = TDT2.Text.Length;
				}
				
				// The text that would result is built by removing the selection and inserting the
				// key at the caret. Any key that would push the value above 100 is refused.
				// Example: "15" with the caret at the end rejects "0", because "150" is greater
				// than 100.
				if (ClsFunction.Val(TDT2.Text.Remove(TDT2.SelectionStart, TDT2.SelectionLength).Insert(TDT2.SelectionStart, e.KeyChar.ToString()).Trim()) > 100)
					e.Handled = true;

				// A second decimal point is refused.
				if ((TDT2.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == "."))
					e.Handled = true;

				// NoghtaLocation is the position of the existing decimal point, or -1 when there is none.
				int NoghtaLocation = TDT2.Text.Trim().IndexOf(".");
				// Decimal length is capped by where the point sits in the trimmed text plus the
				// new key, whatever the caret position. With the point at index 2, "12.345" is
				// allowed and a further digit is refused. With the point at index 1, "1.23" is
				// allowed and "1.234" is refused. Backspace is exempt.
				if ((e.KeyChar.ToString() != "\b") & ((((TDT2.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 4) & NoghtaLocation == 2) | (((TDT2.Text.Trim() + e.KeyChar).Length > NoghtaLocation + 3) & NoghtaLocation == 1)))
					e.Handled = true;
			}
		}

		private void TDT2_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{

			// The amount is only recomputed while the base is positive. Otherwise TMT2 keeps its
			// text and only the remainder is refreshed.
			if (ClsFunction.Val(TMabAvarez2.Text) > 0)
				TMT2.Text = System.Math.Round(ClsFunction.Val(TDT2.Text.Trim()) * ClsFunction.Val(TMabAvarez2.Text.Trim()) / 100, 0).ToString();
			TMabkol2.Text = (ClsFunction.Val(TMabAvarez2.Text.Trim()) - ClsFunction.Val(TMT2.Text)).ToString();
			// A negative remainder clears the percentage and recomputes the amount and remainder
			// from the cleared value, as in TDT_KeyUp.
			if (ClsFunction.Val(TMabkol2.Text.Trim()) < 0)
			{
				TDT2.Text = "";
				if (ClsFunction.Val(TMabAvarez2.Text) > 0)
					TMT2.Text = System.Math.Round(ClsFunction.Val(TDT2.Text.Trim()) * ClsFunction.Val(TMabAvarez2.Text.Trim()) / 100, 0).ToString();
				TMabkol2.Text = (ClsFunction.Val(TMabAvarez2.Text.Trim()) - ClsFunction.Val(TMT2.Text)).ToString();
			}
		}

		private void TMT2_KeyPress(System.Object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			// With a zero base, every key in the amount field is swallowed, the same guard used
			// for the percentage field.
			if (ClsFunction.Val(TMabAvarez2.Text.Trim()) == 0)
			{
				e.Handled = true;
			}
		}

		private void TMT2_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// The percentage is derived only while the base is positive, which avoids dividing by
			// a zero base.
			if (ClsFunction.Val(TMabAvarez2.Text) > 0)
				TDT2.Text = System.Math.Round(ClsFunction.Val(TMT2.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez2.Text), 2).ToString();
			TMabkol2.Text = (ClsFunction.Val(TMabAvarez2.Text.Trim()) - ClsFunction.Val(TMT2.Text)).ToString();
			// When the amount exceeds the base, the amount is cleared and the remainder is set to
			// the whole base directly rather than recomputed by subtraction.
			if (ClsFunction.Val(TMabkol2.Text.Trim()) < 0)
			{
				TMT2.Text = "";
				if (ClsFunction.Val(TMabAvarez2.Text) > 0)
					TDT2.Text = System.Math.Round(ClsFunction.Val(TMT2.Text.Trim()) * 100 / ClsFunction.Val(TMabAvarez2.Text), 2).ToString();
				TMabkol2.Text = ClsFunction.Val(TMabAvarez2.Text.Trim()).ToString();
			}
		}





		private void ChSakenClik2()
		{
			// The checked state disables the calculate button and buttonX1, enables the three fee
			// text boxes and makes grid columns 8 to 12 editable. Both branches clear the same set
			// of fields, so every toggle starts from empty totals.
			if (ChSaken2.Checked == true)
			{
				BtnMohasebe2.Enabled = false;
				buttonX1.Enabled = false;
				TAvarezFazayeSabz.Enabled = true;
				TAvarezAtash.Enabled = true;
				TAvarezKarshenasi.Enabled = true;
				dataGridView2.Columns[8].ReadOnly = false;
				dataGridView2.Columns[9].ReadOnly = false;
				dataGridView2.Columns[10].ReadOnly = false;
				dataGridView2.Columns[11].ReadOnly = false;
				dataGridView2.Columns[12].ReadOnly = false;
				TAvarezFazayeSabz.Clear();
				TAvarezAtash.Clear();
				TAvarezKarshenasi.Clear();
				TSumAvarez.Clear();
				TMabAvarez2.Clear();
				TMabkol2.Clear();
				TMT2.Clear();
				TDT2.Clear();

			}
			else
			{


				BtnMohasebe2.Enabled = true;
				buttonX1.Enabled = true;
				// TMabAvarez2 is disabled here, but the checked branch never re-enables it.
				TMabAvarez2.Enabled = false;
				dataGridView2.Columns[8].ReadOnly = true;
				dataGridView2.Columns[9].ReadOnly = true;
				dataGridView2.Columns[10].ReadOnly = true;
				dataGridView2.Columns[11].ReadOnly = true;
				dataGridView2.Columns[12].ReadOnly = true;
				TAvarezFazayeSabz.Enabled = false;
				TAvarezAtash.Enabled = false;
				TAvarezKarshenasi.Enabled = false;
				TAvarezFazayeSabz.Clear();
				TAvarezAtash.Clear();
				TAvarezKarshenasi.Clear();
				TSumAvarez.Clear();
				TMabAvarez2.Clear();
				TMabkol2.Clear();
				TMT2.Clear();
				TDT2.Clear();
			}

		}
		private void ChSakenClik3()
		{
			// Same pattern as ChSakenClik2 for dataGridView1, with TMabGT and TAvarezKarshenasi2
			// as the editable fields. TMabGT is enabled or disabled but is not cleared in either
			// branch.
			if (ChSaken3.Checked == true)
			{
				BtnMohasebe3.Enabled = false;
				buttonX3.Enabled = false;
				TMabGT.Enabled = true;
				TAvarezKarshenasi2.Enabled = true;
				dataGridView1.Columns[8].ReadOnly = false;
				dataGridView1.Columns[9].ReadOnly = false;
				dataGridView1.Columns[10].ReadOnly = false;
				dataGridView1.Columns[11].ReadOnly = false;
				dataGridView1.Columns[12].ReadOnly = false;
				
				TAvarezKarshenasi2.Clear();
				TSumAvarez2.Clear();
				TMabAvarez3.Clear();
				TMabkol3.Clear();
				TMT3.Clear();
				TDT3.Clear();

			}
			else
			{


				BtnMohasebe3.Enabled = true;
				buttonX3.Enabled = true;
				TMabAvarez3.Enabled = false;
				TMabGT.Enabled = false;
				TAvarezKarshenasi2.Enabled = false;
				dataGridView1.Columns[8].ReadOnly = true;
				dataGridView1.Columns[9].ReadOnly = true;
				dataGridView1.Columns[10].ReadOnly = true;
				dataGridView1.Columns[11].ReadOnly = true;
				dataGridView1.Columns[12].ReadOnly = true;
				
				
				TAvarezKarshenasi2.Clear();
				TSumAvarez2.Clear();
				TMabAvarez3.Clear();
				TMabkol3.Clear();
				TMT3.Clear();
				TDT3.Clear();
			}

		}
		private void ChSakenClik4()
		{
			// Same pattern for dataGridView3. TMabTajdid and three fee boxes are enabled when
			// checked, and TMabAvarez4 is disabled only in the unchecked branch.
			if (ChSaken4.Checked == true)
			{
				BtnMohasebe4.Enabled = false;
				buttonX6.Enabled = false;
				TMabTajdid.Enabled = true;
				TAvarezFazayeSabz3.Enabled = true;
				TAvarezAtash3.Enabled = true;
				TAvarezKarshenasi3.Enabled = true;
				dataGridView3.Columns[8].ReadOnly = false;
				dataGridView3.Columns[9].ReadOnly = false;
				dataGridView3.Columns[10].ReadOnly = false;
				dataGridView3.Columns[11].ReadOnly = false;
				dataGridView3.Columns[12].ReadOnly = false;
				TAvarezFazayeSabz3.Clear();
				TAvarezAtash3.Clear();
				TAvarezKarshenasi3.Clear();
				TSumAvarez3.Clear();
				TMabAvarez4.Clear();
				TMabkol4.Clear();
				TMT4.Clear();
				TDT4.Clear();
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
				dataGridView3.Columns[8].ReadOnly = true;
				dataGridView3.Columns[9].ReadOnly = true;
				dataGridView3.Columns[10].ReadOnly = true;
				dataGridView3.Columns[11].ReadOnly = true;
				dataGridView3.Columns[12].ReadOnly = true;
				TAvarezFazayeSabz3.Clear();
				TAvarezAtash3.Clear();
				TAvarezKarshenasi3.Clear();
				TSumAvarez3.Clear();
				TMabAvarez4.Clear();
				TMabkol4.Clear();
				TMT4.Clear();
				TDT4.Clear();
			}

		}
		private void ChSakenClik5()
		{
			// From tab 5 onward, the toggle only swaps which of the calculate and delete buttons
			// or the total and fee boxes are enabled. Nothing is cleared and no grid columns
			// change.
			if (ChSaken5.Checked == true)
			{
				BtnMohasebe5.Enabled = false;
				BtnDel5.Enabled = false;
				TSumAvarez5.Enabled = true;
				TAvarezKarshenasi5.Enabled = true;
			}
			else
			{
				BtnMohasebe5.Enabled = true;
				BtnDel5.Enabled = true;
				TSumAvarez5.Enabled = false;
				TAvarezKarshenasi5.Enabled = false;
			}

		}
		private void ChSakenClik6()
		{
			if (ChSaken6.Checked == true)
			{
				BtnMohasebe6.Enabled = false;
				BtnDel6.Enabled = false;
				TSumAvarez6.Enabled = true;
				TAvarezKarshenasi6.Enabled = true;
			}
			else
			{
				BtnMohasebe6.Enabled = true;
				BtnDel6.Enabled = true;
				TSumAvarez6.Enabled = false;
				TAvarezKarshenasi6.Enabled = false;
			}

		}
		private void ChSakenClik7()
		{
			if (ChSaken7.Checked == true)
			{
				BtnMohasebe7.Enabled = false;
				BtnDel7.Enabled = false;
				TSumAvarez7.Enabled = true;
				TAvarezKarshenasi7.Enabled = true;
			}
			else
			{
				BtnMohasebe7.Enabled = true;
				BtnDel7.Enabled = true;
				TSumAvarez7.Enabled = false;
				TAvarezKarshenasi7.Enabled = false;
			}

		}
		private void ChSakenClik8()
		{
			if (ChSaken8.Checked == true)
			{
				BtnMohasebe8.Enabled = false;
				BtnDel8.Enabled = false;
				TSumAvarez8.Enabled = true;
				TAvarezKarshenasi8.Enabled = true;
			}
			else
			{
				BtnMohasebe8.Enabled = true;
				BtnDel8.Enabled = true;
				TSumAvarez8.Enabled = false;
				TAvarezKarshenasi8.Enabled = false;
			}

		}
		private void ChSakenClik9()
		{
			if (ChSaken9.Checked == true)
			{
				BtnMohasebe9.Enabled = false;
				BtnDel9.Enabled = false;
				TSumAvarez9.Enabled = true;
				TAvarezKarshenasi9.Enabled = true;
			}
			else
			{
				BtnMohasebe9.Enabled = true;
				BtnDel9.Enabled = true;
				TSumAvarez9.Enabled = false;
				TAvarezKarshenasi9.Enabled = false;
			}

		}
		private void ChSakenClik10()
		{

			// For tabs 10 to 12, checking the box disables calculate and delete and enables only
			// the base amount field for direct entry.
			if (ChSaken10.Checked == true)
			{
				BtnMohasebe10.Enabled = false;
				BtnDel10.Enabled = false;
				TMabAvarez10.Enabled = true;
			}
			else
			{
				BtnMohasebe10.Enabled = true;
				BtnDel10.Enabled = true;
				TMabAvarez10.Enabled = false;
			}

		}
		private void ChSakenClik11()
		{
			if (ChSaken11.Checked == true)
			{
				BtnMohasebe11.Enabled = false;
				BtnDel11.Enabled = false;
				TMabAvarez11.Enabled = true;
			}
			else
			{
				BtnMohasebe11.Enabled = true;
				BtnDel11.Enabled = true;
				TMabAvarez11.Enabled = false;
			}

		}
		private void ChSakenClik12()
		{
			if (ChSaken12.Checked == true)
			{
				BtnMohasebe12.Enabled = false;
				BtnDel12.Enabled = false;
				TMabAvarez12.Enabled = true;
			}
			else
			{
				BtnMohasebe12.Enabled = true;
				BtnDel12.Enabled = true;
				TMabAvarez12.Enabled = false;
			}

		}
	}

}
