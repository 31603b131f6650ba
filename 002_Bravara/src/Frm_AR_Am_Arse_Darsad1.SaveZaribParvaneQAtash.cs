/*
 * Saves one coefficient record from the form's input fields, either a business-licence row or a
 * fire-service row. Each method runs its checks in order, asks the user to confirm, and then
 * inserts or updates a row through ClsFunction.FunQry. Both methods share the form's state.
 * CodeList selects the coefficient list, NewButton.Enabled chooses insert or update, and flagC "0"
 * turns on messages, the confirmation prompt and the field reset. When code_dy starts with "04"
 * and the ZaribFlag setting reads "False", a new record in the current year is refused before any
 * other check. Inserts are written to the action log through Amalkard, while updates are saved
 * without a log entry.
 */
using System;
using System.Data;
using System.Windows.Forms;
using fensaro;
using DevComponents.DotNetBar.Controls;
using FarsiMessageBox;
using Fensaro;
using Miritor;
using set_data = Fensaro.set_data;
using Microsoft.VisualBasic.CompilerServices;
namespace Bravara
{
	public partial class Frm_AR_Am_Arse_Darsad1 : Form
	{
		/// <summary>
		/// Writes to Table_ER_ZarayebParvaneQ from the Q fields. The method returns nothing, and
		/// each failed check shows one message and ends the call without touching the database.
		/// </summary>
		public void SaveZaribParvaneQ()
		{
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				DataTable dataTable = new DataTable();
				// Reads the first row, so Table_Setting must hold at least one row or Rows[0]
				// throws. The duplicate check applies only when ZaribFlag reads back as the text
				// "False".
				dataTable = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				if (Operators.CompareString(dataTable.Rows[0][0].ToString(), "False", false) == 0)
				{
					// The year is the first four characters of set_data.date_roze. If date_roze
					// starts with 1399, rows between 1399/01/01 and 1399/12/30 match, compared as
					// text. A row is matched by code_dy, list IdZ and the KarbariQ index. The
					// query does not exclude the record being edited.
					dataTable = ClsFunction.FunQry(false, string.Concat(new object[]
					{
						"select  Id FROM Table_ER_ZarayebParvaneQ  where  code_dy='",
						ClsFunction.code_dy,
						"' and IdZ='",
						this.CodeList,
						"'  and KarbariQ='",
						Conversions.ToString(this.KarbariQ.SelectedIndex),
						"'  and  DateAs>='",
						Conversions.ToString(set_data.date_roze.Substring(0, 4)),
						"/01/01'  and  DateTa<='",
						Conversions.ToString(set_data.date_roze.Substring(0, 4)),
						"/12/30' "
					}));
					// The block needs both an existing row and NewButton enabled, so saving an
					// edit is never stopped by this check.
					bool flag2 = dataTable.Rows.Count > 0 && this.NewButton.Enabled;
					checked
					{
						if (flag2)
						{
							// When flagC is not "0", the save is cancelled without a message.
							if (Operators.CompareString(this.flagC, "0", false) == 0)
							{
								MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
							}
							return;
						}
					}
				}
			}
			// CodeList 0 means no coefficient list is selected, and nothing can be saved against
			// it.
			if (this.CodeList == 0)
			{
				MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else
			{
				if (Operators.CompareString(this.TabageQ.Text.Trim(), "", false) == 0)
				{
					MsgBox.ShowMessage(0, "لطفا طبقه را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				}
				else
				{
					// Either a percentage or a coefficient is enough, and the check fails only
					// when both give 0. For example, Darsad "5" with an empty Zarib passes.
					if (ClsFunction.Val(this.DarsadQ.Text.Trim()) == 0.0 && ClsFunction.Val(this.ZaribQ.Text.Trim()) == 0.0)
					{
						MsgBox.ShowMessage(0, "لطفا درصد یا ضریب را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
					}
					else
					{
						// A zero or non-numeric "from" width is rejected, because Val of such text
						// gives 0.
						if (ClsFunction.Val(this.ArzeAzQ.Text.Trim()) == 0.0)
						{
							MsgBox.ShowMessage(0, "لطفا عرض معبر از را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						}
						else
						{
							if (ClsFunction.Val(this.ArzeTaQ.Text.Trim()) == 0.0)
							{
								MsgBox.ShowMessage(0, "لطفا عرض معبر تا را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
							}
							else
							{
								// The widths are compared as numbers through Val, not as text. For
								// example, from "8" and to "12" passes, because 8 > 12 is false.
								if (ClsFunction.Val(this.ArzeAzQ.Text.Trim()) > ClsFunction.Val(this.ArzeTaQ.Text.Trim()))
								{
									MsgBox.ShowMessage(0, "(عرض معبر از) از (عرض معبر تا) بزرگتر می باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
									this.ArzeAzQ.Focus();
								}
								else
								{
									if (!ClsFunction.IsDate(this.DateazQ.Text))
									{
										MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
									}
									else
									{
										// The end date may be left empty. Only non-empty text that
										// is not a valid date is rejected.
										if (!ClsFunction.IsDate(this.DatetaQ.Text) && Operators.CompareString(this.DatetaQ.Text.Trim(), "", false) != 0)
										{
											MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
										}
										else
										{
											// The dates are compared as strings, so the order
											// holds only for the same zero-padded yyyy/mm/dd form.
											// For example, 1399/03/10 against 1399/02/01 is
											// greater and is rejected. An empty end date skips
											// this check.
											if (string.Compare(this.DateazQ.Text, this.DatetaQ.Text) == 1 && Operators.CompareString(this.DatetaQ.Text.Trim(), "", false) != 0)
											{
												MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
											}
											else
											{
												// The confirmation prompt appears only in
												// interactive mode. When flagC is not "0", the save
												// proceeds without asking.
												if (Operators.CompareString(this.flagC, "0", false) == 0)
												{
													DialogResult dialogResult = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
													if (dialogResult != DialogResult.Yes)
													{
														// Any answer other than Yes ends the call with
														// nothing written.
														this.Co2.Focus();
														return;
													}
												}
												// NewButton being enabled marks a new record. The
												// edit branch below tests the opposite of the same
												// flag.
												bool isNew = this.NewButton.Enabled;
												checked
												{
													if (isNew)
													{
														// The new Id comes from MaxIdBedomDeh scoped to this
														// IdZ, so Ids are numbered per coefficient list.
														// Karbari stores the combo index, text goes through
														// toPersianSQL into N'' literals, dates have their
														// quotes doubled, and numbers are stored as the
														// values Val returns.
														ClsFunction.FunQry(false, string.Concat(new string[]
														{
															" insert into Table_ER_ZarayebParvaneQ(  IdZ, Id, Karbari, Tabage, DateAs, DateTa, Darsad, Zarib, ArzeMabarAz, ArzeMabarTa, Sharh,code_dy)values(N'",
															Conversions.ToString(this.CodeList),
															"','",
															Conversions.ToString(ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebParvaneQ", "", "   and IdZ='" + Conversions.ToString(this.CodeList) + "' ")),
															"','",
															Conversions.ToString(this.KarbariQ.SelectedIndex),
															"','",
															ClsFunction.toPersianSQL(this.TabageQ.Text.Trim()),
															"','",
															this.DateazQ.Text.Replace("'", "''"),
															"','",
															this.DatetaQ.Text.Replace("'", "''"),
															"','",
															Conversions.ToString(ClsFunction.Val(this.DarsadQ.Text)),
															"','",
															Conversions.ToString(ClsFunction.Val(this.ZaribQ.Text)),
															"','",
															Conversions.ToString(ClsFunction.Val(this.ArzeAzQ.Text)),
															"','",
															Conversions.ToString(ClsFunction.Val(this.ArzeTaQ.Text)),
															"',N'",
															ClsFunction.toPersianSQL(this.SharhQ.Text.Trim()),
															"','",
															ClsFunction.code_dy,
															"')  "
														}));
														// Runs before Amalkard, which logs
														// Sharh_save_deleteDaftarche as the action
														// description.
														this.Sharh_Save_DeleteDaftarche();
														// The log time is taken from Classfrm.dRemoteDate
														// and converted to the Shamsi calendar. Time parts
														// are not zero-padded, so 9:05:03 is logged as
														// "9:5:3".
														ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Conversions.ToString(Classfrm.dRemoteDate.Second), "ثبت", "دهیاری", this.Text.Trim(), this.Sharh_save_deleteDaftarche, "");
														// Cleared after logging so the description is not
														// carried into the next logged action.
														this.Sharh_save_deleteDaftarche = "";
														this.dgcount = 1;
													}
													bool isEdit = !this.NewButton.Enabled;
													if (isEdit)
													{
														// The update is limited by code_dy, the Id in TIdQ
														// and IdZ together, so only that one record of this
														// list is changed. Numeric columns are written
														// unquoted as the values Val returns.
														ClsFunction.FunQry(false, string.Concat(new string[]
														{
															"update Table_ER_ZarayebParvaneQ set Sharh=N'",
															ClsFunction.toPersianSQL(this.SharhQ.Text.Trim()),
															"',Karbari='",
															Conversions.ToString(this.KarbariQ.SelectedIndex),
															"', Tabage=N'",
															ClsFunction.toPersianSQL(this.TabageQ.Text.Trim()),
															"'  ,DateAs='",
															this.DateazQ.Text.Trim().Replace("'", "''"),
															"',DateTa='",
															this.DatetaQ.Text.Trim().Replace("'", "''"),
															"',Darsad=",
															Conversions.ToString(ClsFunction.Val(this.DarsadQ.Text.Trim())),
															",Zarib=",
															Conversions.ToString(ClsFunction.Val(this.ZaribQ.Text.Trim())),
															",ArzeMabarAz=",
															Conversions.ToString(ClsFunction.Val(this.ArzeAzQ.Text.Trim())),
															",ArzeMabarTa=",
															Conversions.ToString(ClsFunction.Val(this.ArzeTaQ.Text.Trim())),
															" where  code_dy='",
															ClsFunction.code_dy,
															"'  and   Id = '",
															this.TIdQ.Text.Trim().Replace("'", "''"),
															"' and  IdZ='",
															Conversions.ToString(this.CodeList),
															"'  "
														}));
														this.dgcount = 1;
													}
													if (Operators.CompareString(this.flagC, "0", false) == 0)
													{
														// Fields are cleared only in interactive mode, so a
														// call with flagC other than "0" leaves the entered
														// values in place.
														this.ResetDarsadParvaneQ();
													}
												}
											}
										}
									}
								}
							}
						}
					}
				}
			}
		}

		/// <summary>
		/// Writes a fire-service coefficient row to Table_ER_ZarayebListAtash. The flow matches the
		/// licence save, but the checks are on area, amount and dates, and each failure moves focus
		/// to the failing field.
		/// </summary>
		public void SaveZaribAtash()
		{
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				DataTable dataTable = new DataTable();
				dataTable = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				if (Operators.CompareString(dataTable.Rows[0][0].ToString(), "False", false) == 0)
				{
					// Matches existing rows on the CoKA index within the current year, using the
					// same text date range as the licence check. This check also blocks only while
					// NewButton is enabled.
					dataTable = ClsFunction.FunQry(false, string.Concat(new object[]
					{
						"select  Id FROM Table_ER_ZarayebListAtash  where  code_dy='",
						ClsFunction.code_dy,
						"' and  IdZ='",
						this.CodeList,
						"'  and CoKA='",
						this.CoKA.SelectedIndex,
						"' and TDateAsA>='",
						Conversions.ToString(set_data.date_roze.Substring(0, 4)),
						"/01/01'  and  TDateTaA<='",
						Conversions.ToString(set_data.date_roze.Substring(0, 4)),
						"/12/30' "
					}));
					bool flag2 = dataTable.Rows.Count > 0 && this.NewButton.Enabled;
					checked
					{
						if (flag2)
						{
							if (Operators.CompareString(this.flagC, "0", false) == 0)
							{
								MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
							}
							return;
						}
					}
				}
			}
			if (this.CodeList == 0)
			{
				MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else
			{
				// Area and amount must each give a non-zero value through Val. Empty or
				// non-numeric text counts as 0 and is rejected.
				if (ClsFunction.Val(this.TMasahatTaA.Text.Trim()) == 0.0)
				{
					MsgBox.ShowMessage(0, "لطفا مساحت را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
					this.TMasahatTaA.Focus();
				}
				else
				{
					if (ClsFunction.Val(this.TMabAt.Text.Trim()) == 0.0)
					{
						MsgBox.ShowMessage(0, "لطفا مبلغ وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						this.TMabAt.Focus();
					}
					else
					{
						if (!ClsFunction.IsDate(this.TDateAsA.Text))
						{
							MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
							this.TDateAsA.Focus();
						}
						else
						{
							// The end date is optional. A non-empty value must pass IsDate.
							if (!ClsFunction.IsDate(this.TDateTaA.Text) && Operators.CompareString(this.TDateTaA.Text.Trim(), "", false) != 0)
							{
								MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
								this.TDateTaA.Focus();
							}
							else
							{
								if (string.Compare(this.TDateAsA.Text, this.TDateTaA.Text) == 1 && Operators.CompareString(this.TDateTaA.Text.Trim(), "", false) != 0)
								{
									MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
									this.TDateAsA.Focus();
								}
								else
								{
									if (Operators.CompareString(this.flagC, "0", false) == 0)
									{
										DialogResult dialogResult = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
										// Any answer other than Yes moves focus to CoKA and ends
										// the call without saving.
										if (dialogResult != DialogResult.Yes)
										{
											this.CoKA.Focus();
											return;
										}
									}
									bool isNew = this.NewButton.Enabled;
									checked
									{
										if (isNew)
										{
											// The Id is again numbered per IdZ through
											// MaxIdBedomDeh. The insert stores area and amount as
											// the numbers Val returns.
											ClsFunction.FunQry(false, string.Concat(new string[]
											{
												" insert into Table_ER_ZarayebListAtash(  IdZ, Id, CoKA, TDateAsA, TDateTaA, TMasahatTaA,TMabAt, TSharhA,code_dy)values(N'",
												Conversions.ToString(this.CodeList),
												"','",
												Conversions.ToString(ClsFunction.MaxIdBedomDeh("Table_ER_ZarayebListAtash", "", "  and IdZ='" + Conversions.ToString(this.CodeList) + "'")),
												"','",
												Conversions.ToString(this.CoKA.SelectedIndex),
												"','",
												this.TDateAsA.Text.Replace("'", "''"),
												"','",
												this.TDateTaA.Text.Replace("'", "''"),
												"','",
												Conversions.ToString(ClsFunction.Val(this.TMasahatTaA.Text)),
												"','",
												Conversions.ToString(ClsFunction.Val(this.TMabAt.Text)),
												"',N'",
												ClsFunction.toPersianSQL(this.TSharhA.Text.Trim()),
												"','",
												ClsFunction.code_dy,
												"')  "
											}));
											// No description helper runs before this log call, so
											// it records whatever Sharh_save_deleteDaftarche
											// currently holds.
											ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Conversions.ToString(Classfrm.dRemoteDate.Second), "ثبت", "دهیاری", this.Text.Trim(), this.Sharh_save_deleteDaftarche, "");
											this.Sharh_save_deleteDaftarche = "";
											this.dgcount = 1;
										}
										bool isEdit = !this.NewButton.Enabled;
										if (isEdit)
										{
											// The update writes area, amount and description as
											// trimmed text with quotes doubled, not through Val or
											// toPersianSQL. For example, an amount typed as
											// "1,000" is stored as that text. The row is matched
											// by the Id in TIdDPA, IdZ and code_dy.
											ClsFunction.FunQry(false, string.Concat(new string[]
											{
												"update Table_ER_ZarayebListAtash set CoKA='",
												Conversions.ToString(this.CoKA.SelectedIndex),
												"', TDateAsA='",
												this.TDateAsA.Text.Trim().Replace("'", "''"),
												"', TDateTaA='",
												this.TDateTaA.Text.Trim().Replace("'", "''"),
												"', TMasahatTaA='",
												this.TMasahatTaA.Text.Trim().Replace("'", "''"),
												"',TMabAt='",
												this.TMabAt.Text.Trim().Replace("'", "''"),
												"', TSharhA=N'",
												this.TSharhA.Text.Trim().Replace("'", "''"),
												"' where Id = '",
												this.TIdDPA.Text.Trim().Replace("'", "''"),
												"' and  IdZ='",
												Conversions.ToString(this.CodeList),
												"' and code_dy='",
												ClsFunction.code_dy,
												"'  "
											}));
											this.dgcount = 1;
										}
										if (Operators.CompareString(this.flagC, "0", false) == 0)
										{
											// The fire-service fields are reset only in
											// interactive mode.
											this.ResetDarsadAtash();
										}
									}
								}
							}
						}
					}
				}
			}
		}
	}
}
