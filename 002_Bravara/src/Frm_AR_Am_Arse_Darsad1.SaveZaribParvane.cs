/*
 * Validates and saves one row of Table_ER_ZarayebParvane, keeping the date ranges for each Zavabet
 * and Karbari pair in a coefficient list from overlapping. When an open-ended row (blank DateTa)
 * already exists, it is first closed on the day before the new start date. It is reopened if the
 * overlap check or the confirmation then stops the save. A start date earlier than a TDate2 stored
 * in Table_AR_MohasebeFardiParvane for the same pair is refused. A new row is then inserted and
 * logged, or the row selected by TIdDP is updated.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using Janus.Windows.GridEX;


namespace Bravara
{
	public partial class Frm_AR_Am_Arse_Darsad1 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Same escaping as SqlSafe in the sibling file: apostrophes are doubled and null becomes
		/// an empty string.
		/// </summary>
		private static string SqlText(string value)
		{
			return value == null ? "" : value.Replace("'", "''");
		}

		// ------روال ذخیره  اطلاعات ضرایب
		public void SaveZaribParvane()
		{
			{
				// Zero is reused for three different queries. s1 receives the end date written
				// into an earlier open row and s2 that row's Id; a non-empty s1 later means a row
				// was closed and has to be reopened if the save stops.
				DataTable Zero;
				DateTime t1;
				string s1;
				string s2;
				//------ذخیره ردیف جدید
				if (ClsFunction.code_dy.Substring(0,2)=="04")
				{
					Zero = new DataTable();
					Zero = ClsFunction.FunQry(false,@" SELECT ZaribFlag From Table_Setting  ");
					if (Zero.Rows[0][0].ToString()=="False")
					{
						// The yearly duplicate check is scoped to the Zavabet and Karbari
						// selections and excludes the row being edited, as in the sibling save
						// methods.
						Zero = ClsFunction.FunQry(false,@"select  Id FROM Table_ER_ZarayebParvane  where  code_dy='" + ClsFunction.code_dy + "'" + @" and Id<>'" + SqlText(this.TIdDP.Text.Trim()) + "' and  Zavabet='" + this.Zavabet.SelectedIndex + "' and IdZ='" + CodeList + @"'" + @"  and Karbari='" + this.Karbari.SelectedIndex + @"'" + @"  and  DateAs>='" + Fensaro.set_data.date_roze.Substring(0, 4) + @"/01/01'" + @"  and  DateTa<='" + Fensaro.set_data.date_roze.Substring(0, 4) + @"/12/30' ");
						if (Zero.Rows.Count > 0)
						{
							if (flagC=="0")
							{
								FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
							}
							return;
						}
					}
				}
				// Only the five percentages ZTH, ZTA, ZTD, ZPB and ZPS must be non-zero; ZPBH and
				// ZPSH are saved without a check. Unlike the sibling methods, no field gets focus
				// on failure.
				if (CodeList==0)
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				}
				else if (ClsFunction.Val(this.ZTH.Text.Trim()) == 0)
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا درصد طبقه همکف را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				}
				else if (ClsFunction.Val(this.ZTA.Text.Trim()) == 0)
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا درصد زیر زمین، پیلوت، طبقه اول را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				}
				else if (ClsFunction.Val(this.ZTD.Text.Trim()) == 0)
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا درصد طبقه دوم و بالاتر را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				}
				else if (ClsFunction.Val(this.ZPB.Text.Trim()) == 0)
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا درصد پیش آمدگی به شارع روباز را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				}
				else if (ClsFunction.Val(this.ZPS.Text.Trim()) == 0)
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا درصد پیش آمدگی به شارع سه طرف سرپوشیده را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				}
				else if (!ClsFunction.IsDate(this.DateAs.Text))
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				}
				else if (!ClsFunction.IsDate(this.DateTa.Text) & this.DateTa.Text.Trim() != "")
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				}
				else if (string.Compare(this.DateAs.Text, this.DateTa.Text) == 1 & this.DateTa.Text.Trim() != "")
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, @"تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				}
				else
				{
					Zero = new DataTable();
					s1 = "";
					s2 = "";
					DataTable One = new DataTable();
					DataTable Two = new DataTable();
					DataTable TestTaParvane = new DataTable();
					// Looks for another open-ended row (DateTa is blank) for the same code_dy,
					// Zavabet, IdZ and Karbari, which the new start date will close.
					Zero = ClsFunction.FunQry(false,@"select  Id FROM Table_ER_ZarayebParvane  where  code_dy='" + ClsFunction.code_dy + "'" + @"  and  Zavabet='" + this.Zavabet.SelectedIndex + "'" + @" and IdZ='" + CodeList + @"'" + @"  and DateTa='' and Karbari='" + this.Karbari.SelectedIndex + @"'" + @" and Id<>'" + SqlText(this.TIdDP.Text.Trim()) + "'");
					if (Zero.Rows.Count > 0)
					{
						// The start date is converted with ShamsiTomiladi, parsed, moved back one
						// day and converted back. For a start of 1402/07/01, s1 becomes the
						// converted day before it. DateTime.Parse throws if the converted text
						// cannot be parsed.
						t1 = System.DateTime.Parse(ClsFunction.ShamsiTomiladi(this.DateAs.Text));
						t1 = t1.AddDays(-1.0);
						s1 = t1.Year.ToString();
						s2 = t1.Month.ToString();
						string s3;
						s3 = t1.Day.ToString();
						s1 = ClsFunction.MiladiToShamsi(s1,s2,s3);
						// s2 keeps the open row's Id. The open row is closed only after both
						// checks below pass, so returning from either check leaves it unchanged.
						s2 = Zero.Rows[0][0].ToString().Trim();
						//  Test  Anad Tarikh az va ta
						Two = ClsFunction.FunQry(false,@"select  Id FROM Table_ER_ZarayebParvane  where  code_dy='" + ClsFunction.code_dy + "'" + @"  and  Zavabet='" + this.Zavabet.SelectedIndex + "'" + @" and IdZ='" + CodeList + @"'" + @"  and DateAs ='" + SqlText(this.DateAs.Text.Trim()) + "' and Karbari='" + this.Karbari.SelectedIndex + @"'" + @" and Id<>'" + SqlText(this.TIdDP.Text.Trim()) + "'");
						// A second row with exactly the same start date for this pair is refused.
						if (Two.Rows.Count > 0)
						{
							FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از یا تاریخ تا در دو ره های قبلی ثبت شده است. ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
							this.DateAs.Focus();
							return;
						}
						// test tarikh dar mohasebe mortabet shode
						One = ClsFunction.FunQry(false,"select TDate2 from Table_AR_MohasebeFardiParvane where code_dy='" + ClsFunction.code_dy +"'" + "  and  CoZavabet='" + this.Zavabet.SelectedIndex + "' and Co1_2='" + this.Karbari.SelectedIndex + "'");
						// Only the first TDate2 returned is compared. A start date that sorts
						// before it as text is refused, because a calculation already exists past
						// that date.
						if (One.Rows.Count > 0)
						{
							if (string.Compare(One.Rows[0][0].ToString().Trim(), this.DateAs.Text) == 1)
							{
								FarsiMessageBox.MsgBox.ShowMessage(0, "در این تاریخ در فرم دیگری محاسبه انجام گرفته است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
								this.DateAs.Focus();
								return;
							}
						}
						//End  Test  Anad Tarikh mohasebe
						ClsFunction.FunQry(false,"update Table_ER_ZarayebParvane set DateTa='" + SqlText(s1.Trim()) + "' where  code_dy='" + ClsFunction.code_dy +"'" + "  and   Id = '" + SqlText(Zero.Rows[0][0].ToString().Trim()) + "' and  IdZ='" + CodeList + "'" + "and  Zavabet='" + this.Zavabet.SelectedIndex + "'" + " and Karbari='" + this.Karbari.SelectedIndex + "' ");
					}
					string tarikhTa;
					tarikhTa = "";
					// If the row being edited is itself still open-ended in the table, its range
					// is treated as unbounded regardless of what DateTa shows.
					TestTaParvane = ClsFunction.FunQry(false,"select  DateTa FROM Table_ER_ZarayebParvane  where  code_dy='" + ClsFunction.code_dy +"'" + "  and  Zavabet='" + this.Zavabet.SelectedIndex + "'" + " and IdZ='" + CodeList + "'" + "  and DateTa='' and Karbari='" + this.Karbari.SelectedIndex + "'" + " and Id='" + SqlText(this.TIdDP.Text.Trim()) + "'");
					if (TestTaParvane.Rows.Count > 0)
					{
						// "9999/99/99" sorts after any real date, so the overlap query below
						// treats a blank end as open-ended; the stored DateTa stays blank.
						tarikhTa = "9999/99/99";
					}
					else
					{
						if (this.DateTa.Text.Trim() == "")
						{
							tarikhTa = "9999/99/99";
						}
						else
							tarikhTa = this.DateTa.Text.Trim();
					}
					//test tdate az va ta baine parvane har bachache
					Zero = ClsFunction.FunQry(false,"select  Id FROM Table_ER_ZarayebParvane  where  code_dy='" + ClsFunction.code_dy +"'" + "  and  Zavabet='" + this.Zavabet.SelectedIndex + "'" + " and IdZ='" + CodeList + "'" + " and ((DateAs>='" + SqlText(this.DateAs.Text.Trim()) +"'" + " and DateAs<='" + SqlText(tarikhTa) + "') or" + " ( DateTa>='" + SqlText(this.DateAs.Text.Trim()) +"'" + " and DateTa<='" + SqlText(tarikhTa) + "') or" + " ( DateAs>='" + SqlText(this.DateAs.Text.Trim()) +"'" + " and DateTa<='" + SqlText(tarikhTa) + "')or" + " ( DateAs<='" + SqlText(this.DateAs.Text.Trim()) +"'" + " and DateTa>='" + SqlText(tarikhTa) + "'))" + " and Id<>'" + SqlText(this.TIdDP.Text.Trim()) + "'" + " and Karbari='" + this.Karbari.SelectedIndex + "'");
					// Zero now holds rows of the pair whose range meets [DateAs, tarikhTa] in any
					// of four ways: start inside, end inside, contained, or containing. For
					// example, an existing row 1402/01/01–1402/06/31 and a new open row from
					// 1402/05/01 match through the end-inside test.
					if (Zero.Rows.Count > 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از یا تاریخ تا در دو ره های قبلی ثبت شده است. ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						this.DateAs.Focus();
						// This undoes the earlier close by blanking DateTa on row s2 again. After
						// that the method falls through to its end without saving.
						if (s1 != "")
						{
							ClsFunction.FunQry(false,"update Table_ER_ZarayebParvane set DateTa='' where  code_dy='" + ClsFunction.code_dy +"'" + "  and   Id = '" + SqlText(s2) + "' and  IdZ='" + CodeList + "'" + "and  Zavabet='" + this.Zavabet.SelectedIndex + "'" + " and Karbari='" + this.Karbari.SelectedIndex + "' ");
						}
					}
					else
					{
						if (this.flagC=="0")
						{
							DialogResult dr;
							dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
							// Declining after the earlier row was closed also reopens that row, so
							// cancelling leaves the table as it was.
							if (dr != DialogResult.Yes)
							{
								if (s1 != "")
								{
									ClsFunction.FunQry(false,"update Table_ER_ZarayebParvane set DateTa='' where  code_dy='" + ClsFunction.code_dy +"'" + "  and   Id = '" + SqlText(s2) + "' and  IdZ='" + CodeList + "'" + "and  Zavabet='" + this.Zavabet.SelectedIndex + "'" + " and Karbari='" + this.Karbari.SelectedIndex + "' ");
								}
								this.Co2.Focus();
								return;
							}
						}
						// The insert stores DateTa exactly as typed, possibly blank; the sentinel
						// is used only for the overlap test. Sharh goes through toPersianSQL
						// rather than SqlText.
						if (this.NewButton.Enabled)
						{
							ClsFunction.FunQry(false," insert into Table_ER_ZarayebParvane(" + " IdZ, Id, GrohRosta, Karbari, Zavabet, DateAs, DateTa, ZTH, ZTA, ZTD, ZPB, ZPS, ZPBH, ZPSH, Sharh,code_dy)values(N'" + CodeList + "','" + ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebParvane","","   and IdZ='" + CodeList+"' ") + "','" + this.GrohRosta.SelectedIndex + "','" + this.Karbari.SelectedIndex + "','" + this.Zavabet.SelectedIndex + "','" + SqlText(this.DateAs.Text) + "','" + SqlText(this.DateTa.Text) + "','" + ClsFunction.Val(this.ZTH.Text) + "','" + ClsFunction.Val(this.ZTA.Text) + "','" + ClsFunction.Val(this.ZTD.Text) + "','" + ClsFunction.Val(this.ZPB.Text) + "','" + ClsFunction.Val(this.ZPS.Text) + "','" + ClsFunction.Val(this.ZPBH.Text) + "','" + ClsFunction.Val(this.ZPSH.Text) + "',N'" + ClsFunction.toPersianSQL(this.Sharh.Text.Trim()) + "','" + ClsFunction.code_dy + "')  ");
							// Sharh_Save_DeleteDaftarche is called before the log entry reads
							// Sharh_save_deleteDaftarche; the field is cleared after the log is
							// written.
							Sharh_Save_DeleteDaftarche();
							string idKarbar,tarikh,saat;
							idKarbar = ClsFunction.IdKarbar;
							tarikh = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
							// The time is built without zero padding, for example 14:3:9.
							saat = Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second;
							ClsFunction.Amalkard(idKarbar,tarikh,saat,"ثبت","دهیاری",this.Text.Trim(),Sharh_save_deleteDaftarche,"");
							Sharh_save_deleteDaftarche = "";
							dgcount = 1;
						}
						if (!this.NewButton.Enabled)
						{
							// The percentages are written as unquoted numbers straight from Val.
							// The row is found by Id, IdZ and code_dy only, because Karbari and
							// Zavabet are among the values being changed.
							ClsFunction.FunQry(false,"update Table_ER_ZarayebParvane set Karbari='" + this.Karbari.SelectedIndex +"', Zavabet='" + this.Zavabet.SelectedIndex +"', Sharh=N'" + ClsFunction.toPersianSQL(this.Sharh.Text.Trim()) +"',DateAs='" + SqlText(this.DateAs.Text.Trim()) +"',DateTa='" + SqlText(this.DateTa.Text.Trim()) +"',ZTH=" + ClsFunction.Val(this.ZTH.Text.Trim()) +",ZTA=" + ClsFunction.Val(this.ZTA.Text.Trim()) + ",ZTD=" + ClsFunction.Val(this.ZTD.Text.Trim()) + ",ZPB=" + ClsFunction.Val(this.ZPB.Text.Trim()) +",ZPSH=" + ClsFunction.Val(this.ZPSH.Text.Trim()) + ",ZPBH=" + ClsFunction.Val(this.ZPBH.Text.Trim()) + ",ZPS=" + ClsFunction.Val(this.ZPS.Text.Trim()) + " where  code_dy='" + ClsFunction.code_dy +"'" + "  and   Id = '" + SqlText(this.TIdDP.Text.Trim()) + "' and  IdZ='" + CodeList + "'" + "  ");
							dgcount = 1;
						}
						// The field reset is skipped for silent callers (flagC other than "0").
						if (this.flagC=="0")
						{
							ResetDarsadParvane();
						}
					}
				}
			}
		}
	}
}
