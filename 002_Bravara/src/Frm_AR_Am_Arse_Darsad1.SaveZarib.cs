/*
 * Saves a coefficient record (Table_ER_Zarayeb) from the form's fields, inserting or updating
 * depending on whether NewButton is enabled. Input is checked in a fixed order: a one-per-year
 * rule for codes starting "04", then the selected coefficient, the amount or percent, and the
 * dates. Only after all checks pass does it write and reset. When flagC is not "0", the messages
 * and the confirmation prompt are skipped, but the checks still stop the save.
 */
namespace Bravara
{
	using System;
	using System.Data;
	using System.Data.SqlClient;
	using System.Web.Services;
	using System.Windows.Forms;
	using System.Xml.Serialization;
	using Janus.Windows.UI.CommandBars;

	public partial class Frm_AR_Am_Arse_Darsad1 : Form
	{
		/// <summary>
		/// Doubles single quotes so the text can sit inside a quoted SQL literal, and turns null
		/// into an empty string; for example, O'Neil becomes O''Neil.
		/// </summary>
		private static string SqlTextZarib(string value)
		{
			return value == null ? "" : value.Replace("'", "''");
		}

		public void SaveZarib()
		{
			DataTable dataTable;
			DialogResult dialogResult;
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				dataTable = new DataTable();
				// This reads the first cell of the first row, so Table_Setting is expected to
				// return at least one row.
				dataTable = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				if (dataTable.Rows[0][0].ToString() == "False")
				{
					// Looks for another record (Id differs from TIdD) with the same charge type,
					// coefficient, group and code_dy inside the current year. The year is taken
					// from the first four characters of date_roze, so "1402/05/10" gives the range
					// '1402/01/01' to '1402/12/30'.
					dataTable = ClsFunction.FunQry(false, string.Concat(new object[] { "select  Id FROM Table_ER_Zarayeb  where Id <> '", SqlTextZarib(TIdD.Text.Trim()), "'  and  NoeAvarez='", comboAV.SelectedIndex.ToString(), "' and  IdZ='", CodeList, "' and NoeGroh= '", Co2.SelectedIndex.ToString(), "' and code_dy='", ClsFunction.code_dy, "' and  DateAs>='", Fensaro.set_data.date_roze.Substring(0, 4), "/01/01'  and  DateTa<='", Fensaro.set_data.date_roze.Substring(0, 4), "/12/30' " }));
					// Any match blocks the save, whether or not the message is shown.
					if (dataTable.Rows.Count > 0)
					{
						if (flagC == "0")
						{
							FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ثبت جدید در این سال را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						}
						return;
					}
				}
			}
			if (CodeList == 0)
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب را انتخاب  نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				return;
			}
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				if (ClsFunction.Val(TDarsad.Text.Trim()) == 0)
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا مبلغ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
					return;
				}
				// Thousands separators are removed only on the "04" path, where the value is an
				// amount, so the stored Darsad holds plain digits.
				TDarsad.Text = TDarsad.Text.Replace(",", "");
			}
			else if (ClsFunction.Val(TDarsad.Text.Trim()) == 0)
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا درصد را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				return;
			}
			if (!ClsFunction.IsDate(TAzMetrajh.Text))
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else if (!ClsFunction.IsDate(TTaMetrajh.Text) & TTaMetrajh.Text.Trim() != "")
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else if (string.Compare(TAzMetrajh.Text, TTaMetrajh.Text) == 1 & TTaMetrajh.Text.Trim() != "")
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else
			{
				if (flagC == "0")
				{
					dialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
					if (dialogResult != DialogResult.Yes)
					{
						Co2.Focus();
						return;
					}
				}
				if (NewButton.Enabled)
				{
					// The new Id comes from MaxIdBedomDeh, limited to rows with the same IdZ, so
					// Ids are numbered within each coefficient.
					ClsFunction.FunQry(false, string.Concat(new object[] { " insert into Table_ER_Zarayeb(  Id,IdZ, NoeGroh, Darsad, DateAs, DateTa, Shath,NoeAvarez,code_dy)values('", ClsFunction.MaxIdBedomDeh("Table_ER_Zarayeb", "", string.Concat("  and IdZ='", CodeList, "'")), "',N'", CodeList, "','", Co2.SelectedIndex.ToString(), "','", SqlTextZarib(TDarsad.Text), "','", SqlTextZarib(TAzMetrajh.Text), "','", SqlTextZarib(TTaMetrajh.Text), "',N'", ClsFunction.toPersianSQL(TSharhlist.Text.Trim()), "','", comboAV.SelectedIndex.ToString(), "','", ClsFunction.code_dy, "')  " }));
                    Sharh_Save_DeleteDaftarche();
					string iDKarbar = ClsFunction.IdKarbar;
					string str = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
					// Records the action in the activity log with the server time converted to a
					// Shamsi date; the time parts are not zero-padded, so it can read 9:5:3.
					// Sharh_save_deleteDaftarche is cleared afterwards so its text is not logged
					// again.
					ClsFunction.Amalkard(iDKarbar, str, string.Concat(Classfrm.dRemoteDate.Hour.ToString(), ":", Classfrm.dRemoteDate.Minute.ToString(), ":", Classfrm.dRemoteDate.Second), "ثبت", "دهیاری", Text.Trim(), Sharh_save_deleteDaftarche,"");
                    Sharh_save_deleteDaftarche = "";
					dgcount = 1;
				}
				if (!NewButton.Enabled)
				{
					// The WHERE clause also matches IdZ and code_dy, so the update changes nothing
					// if the selected coefficient differs from the one the record was saved under.
					ClsFunction.FunQry(false, string.Concat(new object[] { "update Table_ER_Zarayeb set NoeGroh= '", Co2.SelectedIndex.ToString(), "', Shath=N'", ClsFunction.toPersianSQL(TSharhlist.Text.Trim()), "',DateAs='", SqlTextZarib(TAzMetrajh.Text.Trim()), "',DateTa='", SqlTextZarib(TTaMetrajh.Text.Trim()), "',Darsad='", SqlTextZarib(TDarsad.Text.Trim()), "', NoeAvarez='", comboAV.SelectedIndex.ToString(), "' where Id = '", SqlTextZarib(TIdD.Text.Trim()), "' and  IdZ='", CodeList, "' and code_dy='", ClsFunction.code_dy, "'  " }));
					dgcount = 1;
				}
				if (flagC == "0")
				{
					ResetDaftarche();
				}
			}
		}
	}
}
