/*
 * Puts the form's rate tabs into edit mode and deletes their rows, with an extra guard for
 * accounts whose code_dy starts with "04". For such accounts each Edit method reads ZaribFlag from
 * Table_Setting. When the flag is False and Table_AR_MohasebeFardiParvane already holds a
 * current-year record of the matching Noe, it shows an error and stops. Otherwise it asks for
 * confirmation and unlocks the tab's input fields, while locking the tab's grid and the first tab.
 * DeleteButton_Click picks one Delete method by the selected tab index; each confirms, deletes by
 * the tab's Id box (mostly together with CodeList), sets dgcount to 0 and calls that tab's Reset
 * method. Some of them also write an activity log through ClsFunction.Amalkard.
 */
using System;
using System.Linq;
using System.Data;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.Data.SqlClient;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {
		// Methods
		public void EditZaribTablo()
		{
			// Only accounts whose code_dy begins with "04" go through the usage check; all others
			// are offered editing straight away. code_dy must hold at least two characters, or
			// Substring throws.
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				DataTable table2;
				DataTable table3;
				
				table2 = new DataTable();
				table3 = new DataTable();
				// Table_Setting must return at least one row, or Rows[0] below throws. ZaribFlag
				// is compared as text, so a bit column reads as "True" or "False" here.
				table2 = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				// Looks for computed records of Noe 11 for the selected CoNt index in the current
				// year. The year is the first four characters of date_roze, and the bounds are
				// text such as YYYY/01/01 to YYYY/12/30, so the match depends on TDate2 being
				// stored in that zero-padded form.
				table3 = ClsFunction.FunQry(false, ("  select  Id  from Table_AR_MohasebeFardiParvane  where code_dy='" + ClsFunction.code_dy + "'  and  Noe='11' and Co1_2='" + this.CoNt.SelectedIndex.ToString() + "'  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'"));
				// Editing is blocked only when the flag is False and at least one such record
				// exists; with a True flag, rates that are already in use can still be edited.
				if (table2.Rows[0][0].ToString() == "False")
				{
					if (table3.Rows.Count != 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						return;
					}
				}
			}

			// Non-"04" accounts and "04" accounts that passed the check land here; any answer
			// other than Yes just returns focus to CoNt and changes nothing.
			DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			if (result != DialogResult.Yes)
			{
				this.CoNt.Focus();
			}
			else
			{
				// Edit mode: Save and Delete become available, New and Edit are disabled, and the
				// grid and the first tab are locked so the selected row cannot change during the
				// edit.
				this.NewButton.Enabled = false;
				this.SaveButton.Enabled = true;
				this.DeleteButton.Enabled = true;
				this.EditButton.Enabled = false;
				this.DgTablo.Enabled = false;
				this.tab1.Tabs[0].Visible = false;
				this.CoNt.Enabled = true;
				this.TZaribt.Enabled = true;
				// For "04" accounts the validity dates stay locked, so only the rate and the
				// description can change; other accounts may also edit the date range.
				if (ClsFunction.code_dy.Substring(0, 2) == "04")
				{
					this.TDateTaT.Enabled = false;
					this.TDateAsT.Enabled = false;
				}
				else
				{
					this.TDateTaT.Enabled = true;
					this.TDateAsT.Enabled = true;
				}
				this.TSharhT.Enabled = true;
				this.CoNt.Focus();
			}
		}
		/// <summary>
		/// Same guard and edit-mode switch as EditZaribTablo, for the IdM tab. The usage lookup is
		/// by Noe 15 and TMasahatK equal to the IdM text, with single quotes doubled so the text
		/// can sit inside the SQL literal.
		/// </summary>
		public void EditZaribKm()
		{
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				DataTable table2;
				DataTable table3;
				
				table2 = new DataTable();
				table3 = new DataTable();
				table2 = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				table3 = ClsFunction.FunQry(false, ("  select  Id  from Table_AR_MohasebeFardiParvane  where code_dy='" + ClsFunction.code_dy + "'  and  Noe='15' and TMasahatK='" + this.IdM.Text.Replace("'", "''") + "'  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'"));
				if (table2.Rows[0][0].ToString() == "False")
				{
					if (table3.Rows.Count != 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						return;
					}
				}
			}
			DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			if (result != DialogResult.Yes)
			{
				this.IdM.Focus();
			}
			else
			{
				this.NewButton.Enabled = false;
				this.SaveButton.Enabled = true;
				this.DeleteButton.Enabled = true;
				this.EditButton.Enabled = false;
				this.DgKM.Enabled = false;
				this.tab1.Tabs[0].Visible = false;
				this.IdM.Enabled = true;
				this.TmabSa.Enabled = true;
				if (ClsFunction.code_dy.Substring(0, 2) == "04")
				{
					this.TDateAsM.Enabled = false;
					this.TDateTaM.Enabled = false;
				}
				else
				{
					this.TDateAsM.Enabled = true;
					this.TDateTaM.Enabled = true;
				}
				this.TSharhM.Enabled = true;
				this.IdM.Focus();
			}
		}
		/// <summary>
		/// Same flow as EditZaribTablo for the CoVn tab: usage is checked against Noe 16 with Co1_2
		/// equal to the CoVn selected index, and a confirmed edit unlocks CoVn, TmabJVn and the
		/// description.
		/// </summary>
		public void EditZaribJt()
		{
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				DataTable table2;
				DataTable table3;
				
				table2 = new DataTable();
				table3 = new DataTable();
				table2 = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				table3 = ClsFunction.FunQry(false, ("  select  Id  from Table_AR_MohasebeFardiParvane  where code_dy='" + ClsFunction.code_dy + "'  and  Noe='16' and Co1_2='" + this.CoVn.SelectedIndex.ToString() + "'  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'"));
				if (table2.Rows[0][0].ToString() == "False")
				{
					if (table3.Rows.Count != 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						return;
					}
				}
			}
			DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			if (result != DialogResult.Yes)
			{
				this.CoVn.Focus();
			}
			else
			{
				this.NewButton.Enabled = false;
				this.SaveButton.Enabled = true;
				this.DeleteButton.Enabled = true;
				this.EditButton.Enabled = false;
				this.DgKM.Enabled = false;
				this.tab1.Tabs[0].Visible = false;
				this.CoVn.Enabled = true;
				this.TmabJVn.Enabled = true;
				if (ClsFunction.code_dy.Substring(0, 2) == "04")
				{
					this.TDateAsVn.Enabled = false;
					this.TDateTaVn.Enabled = false;
				}
				else
				{
					this.TDateAsVn.Enabled = true;
					this.TDateTaVn.Enabled = true;
				}
				this.TSharhVn.Enabled = true;
				this.CoVn.Focus();
			}
		}
		/// <summary>
		/// Same guard and edit-mode switch for the DgZaribOR tab, except that the usage lookup
		/// needs an Avarez code derived from CodeList instead of a control value.
		/// </summary>
		public void EditZaribOR()
		{
			DataTable table;
			int codeList;
			
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				DataTable table2;
				
				table = new DataTable();
				table2 = new DataTable();
				table = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				// Maps CodeList to the Avarez value looked up on Noe 21 records: 15 gives 29
				// (0x1d), 16 gives 30, 17 gives 31 and 18 gives 32. Any other CodeList keeps 0,
				// and the query then looks for Avarez='0'.
				codeList = 0;
				if (this.CodeList == 15)
				{
					codeList = 0x1d;
				}
				if (this.CodeList == 0x10)
				{
					codeList = 30;
				}
				if (this.CodeList == 0x11)
				{
					codeList = 0x1f;
				}
				if (this.CodeList == 0x12)
				{
					codeList = 0x20;
				}
				// Only the Avarez code, Noe 21 and the current-year range narrow this lookup; no
				// value typed on the form is part of it.
				table2 = ClsFunction.FunQry(false, ("  select  Id  from Table_AR_MohasebeFardiParvane  where code_dy='" + ClsFunction.code_dy + "'  and Avarez='" + codeList.ToString() + "' and Noe='21'  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'"));
				// Here the flag table is named table and the usage result table2; the blocking
				// rule is the same: a False flag plus at least one row.
				if (table.Rows[0][0].ToString() == "False")
				{
					if (table2.Rows.Count != 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						return;
					}
				}
			}
			DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			if (result != DialogResult.Yes)
			{
				this.TName.Focus();
			}
			else
			{
				// Only DarsadZ, the description and, outside "04" accounts, the two dates are
				// unlocked. The grid DgZaribOR and the first tab are locked for the duration of
				// the edit.
				this.NewButton.Enabled = false;
				this.SaveButton.Enabled = true;
				this.DeleteButton.Enabled = true;
				this.EditButton.Enabled = false;
				this.DgZaribOR.Enabled = false;
				this.tab1.Tabs[0].Visible = false;
				this.DarsadZ.Enabled = true;
				if (ClsFunction.code_dy.Substring(0, 2) == "04")
				{
					this.Tarikh_Az.Enabled = false;
					this.Tarikh_Ta.Enabled = false;
				}
				else
				{
					this.Tarikh_Az.Enabled = true;
					this.Tarikh_Ta.Enabled = true;
				}
				this.SharhZA.Enabled = true;
				this.DarsadZ.Focus();
			}
		}
		/// <summary>
		/// Edit guard for the DgGateOr tab: usage is checked on Noe 23 alone within the current
		/// year. While ZaribFlag is False, any such record for the account blocks editing of every
		/// row on this tab.
		/// </summary>
		public void EditGDrakht_Or()
		{
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				DataTable table2;
				DataTable table3;
				
				table2 = new DataTable();
				table3 = new DataTable();
				table2 = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				table3 = ClsFunction.FunQry(false, ("  select  Id  from Table_AR_MohasebeFardiParvane  where code_dy='" + ClsFunction.code_dy + "'  and  Noe='23' and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'"));
				if (table2.Rows[0][0].ToString() == "False")
				{
					if (table3.Rows.Count != 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						return;
					}
				}
			}
			DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			if (result != DialogResult.Yes)
			{
				// A declined confirmation returns focus to TDateAsA1, not to the first editable
				// field.
				this.TDateAsA1.Focus();
			}
			else
			{
				this.NewButton.Enabled = false;
				this.SaveButton.Enabled = true;
				this.DeleteButton.Enabled = true;
				this.EditButton.Enabled = false;
				this.DgGateOr.Enabled = false;
				this.tab1.Tabs[0].Visible = false;
				// NoeD, OmreD and MablaghD become editable together with the description; the date
				// pair follows the same "04" rule as the other Edit methods.
				this.NoeD.Enabled = true;
				this.OmreD.Enabled = true;
				this.MablaghD.Enabled = true;
				if (ClsFunction.code_dy.Substring(0, 2) == "04")
				{
					this.DateAzD.Enabled = false;
					this.DateTaD.Enabled = false;
				}
				else
				{
					this.DateAzD.Enabled = true;
					this.DateTaD.Enabled = true;
				}
				this.SharhD.Enabled = true;
				this.NoeD.Focus();
			}
		}
		/// <summary>
		/// Calls one Delete method per tab index from 0 to 17. Each branch tests a different index,
		/// so at most one runs per click, and an index outside that range deletes nothing.
		/// </summary>
		private void DeleteButton_Click(object sender, EventArgs e)
		{
			if (this.tab1.SelectedTabIndex == 0)
			{
				this.DeleteList();
			}
			if (this.tab1.SelectedTabIndex == 1)
			{
				this.DeleteDaftarche();
			}
			if (this.tab1.SelectedTabIndex == 2)
			{
				this.DeleteDarajeParvane();
			}
			if (this.tab1.SelectedTabIndex == 3)
			{
				this.DeleteDarajeAtash();
			}
			if (this.tab1.SelectedTabIndex == 4)
			{
				this.DeletePa();
			}
			if (this.tab1.SelectedTabIndex == 5)
			{
				this.DeleteTa();
			}
			if (this.tab1.SelectedTabIndex == 6)
			{
				this.Deletefh();
			}
			if (this.tab1.SelectedTabIndex == 7)
			{
				this.DeleteTablo();
			}
			if (this.tab1.SelectedTabIndex == 8)
			{
				this.DeleteKm();
			}
			if (this.tab1.SelectedTabIndex == 9)
			{
				this.DeleteJT();
			}
			if (this.tab1.SelectedTabIndex == 10)
			{
				this.DeleteGdr();
			}
			if (this.tab1.SelectedTabIndex == 11)
			{
				this.DeletetafkilArse();
			}
			if (this.tab1.SelectedTabIndex == 12)
			{
				this.DeleteHafari();
			}
			if (this.tab1.SelectedTabIndex == 13)
			{
				this.DeleteMfa();
			}
			if (this.tab1.SelectedTabIndex == 14)
			{
				this.DeleteElag();
			}
			if (this.tab1.SelectedTabIndex == 15)
			{
				this.DeleteDarajeParvaneQ();
			}
			if (this.tab1.SelectedTabIndex == 0x10)
			{
				this.DeleteZarayebOR();
			}
			if (this.tab1.SelectedTabIndex == 0x11)
			{
				this.DeleteGdr_OR();
			}
		}
		/// <summary>
		/// Confirms, then deletes the Table_ER_ZarayebListMashagel row whose Id is in TId13 and
		/// whose IdZ is the current CodeList. The IdZ match limits the delete to the open list even
		/// if another list uses the same Id.
		/// </summary>
		public void DeleteMfa()
		{
			if (FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
			{
				this.CoVn.Focus();
			}
			else
			{
				ClsFunction.FunQry(false, ("delete from      Table_ER_ZarayebListMashagel   where Id='" + this.TId13.Text.Trim().Replace("'", "''") + "' and IdZ='" + this.CodeList + "'    "));
				// dgcount 0 makes the grid refresh leave no data row selected, unlike 1 which
				// jumps to the last row (see DgshowGDr_Or). It is set before the tab's Reset
				// method runs.
				this.dgcount = 0;
				this.ResetMashgalF();
			}
		}
		/// <summary>
		/// Same confirm, delete and reset pattern for Table_ER_ZarayebListElhagBeRosta, keyed on
		/// TId14 and CodeList; no activity log is written.
		/// </summary>
		public void DeleteElag()
		{
			if (FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
			{
				this.CoVn.Focus();
			}
			else
			{
				ClsFunction.FunQry(false, ("delete from      Table_ER_ZarayebListElhagBeRosta   where Id='" + this.TId14.Text.Trim().Replace("'", "''") + "' and IdZ='" + this.CodeList + "'    "));
				this.dgcount = 0;
				this.ResetElhag();
			}
		}
		/// <summary>
		/// Deletes from Table_ER_ZarayebListGathderakht by the TIdGDr text and CodeList, then
		/// resets the tab; no log entry.
		/// </summary>
		public void DeleteGdr()
		{
			if (FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
			{
				this.CoVn.Focus();
			}
			else
			{
				ClsFunction.FunQry(false, ("delete from      Table_ER_ZarayebListGathderakht   where Id='" + this.TIdGDr.Text.Trim().Replace("'", "''") + "' and IdZ='" + this.CodeList + "'    "));
				this.dgcount = 0;
				this.ResetGDr();
			}
		}
		/// <summary>
		/// Deletes from Table_ER_ZarayebListTafkikarse by the TIdTafkikArse text and CodeList, then
		/// resets the tab; no log entry.
		/// </summary>
		public void DeletetafkilArse()
		{
			if (FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
			{
				this.CoVn.Focus();
			}
			else
			{
				ClsFunction.FunQry(false, ("delete from       Table_ER_ZarayebListTafkikarse   where Id='" + this.TIdTafkikArse.Text.Trim().Replace("'", "''") + "' and IdZ='" + this.CodeList + "'    "));
				this.dgcount = 0;
				this.ResetTafArse();
			}
		}
		/// <summary>
		/// Deletes from Table_ER_ZarayebListhafari by the TIdHafari text and CodeList, then resets
		/// the tab; no log entry.
		/// </summary>
		public void DeleteHafari()
		{
			if (FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
			{
				this.CoVn.Focus();
			}
			else
			{
				ClsFunction.FunQry(false, ("delete from         Table_ER_ZarayebListhafari   where Id='" + this.TIdHafari.Text.Trim().Replace("'", "''") + "' and IdZ='" + this.CodeList + "'    "));
				this.dgcount = 0;
				this.ResetHafari();
			}
		}
		/// <summary>
		/// Deletes from Table_ER_ZarayebListAtash by the Id in TIdDP and CodeList, then writes an
		/// activity log entry before resetting.
		/// </summary>
		public void DeleteDarajeAtash()
		{
			if (FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
			{
				this.Karbari.Focus();
			}
			else
			{
				ClsFunction.FunQry(false, ("delete  from Table_ER_ZarayebListAtash  where Id='" + this.TIdDP.Text.Trim().Replace("'", "''") + "' and IdZ='" + this.CodeList + "' "));
				// The log entry takes the user id, the remote date converted to Shamsi by
				// MiladiToShamsi, and a time built as hour:minute:second without zero padding,
				// e.g. 9:5:7. Its description is whatever Sharh_save_deleteDaftarche holds at that
				// moment, and the field is cleared afterwards so the text is not logged again.
				string idKarbar = ClsFunction.IdKarbar;
				string miladiToShamsi = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                object[] textArray1 = new object[] { Classfrm.dRemoteDate.Hour.ToString(), ":", Classfrm.dRemoteDate.Minute.ToString(), ":", Classfrm.dRemoteDate.Second };
				ClsFunction.Amalkard(idKarbar, miladiToShamsi, string.Concat(textArray1), "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
				Sharh_save_deleteDaftarche = "";
				this.dgcount = 0;
				this.ResetDarsadAtash();
			}
		}
		/// <summary>
		/// Like DeleteDarajeAtash but on Table_ER_ZarayebParvane. code_dy is added to the WHERE
		/// clause, so only the current account's row with that Id and CodeList is removed.
		/// </summary>
		public void DeleteDarajeParvane()
		{
			if (FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
			{
				this.Karbari.Focus();
			}
			else
			{
				ClsFunction.FunQry(false, ("delete  from Table_ER_ZarayebParvane  where  code_dy='" + ClsFunction.code_dy + "'  and Id='" + this.TIdDP.Text.Trim().Replace("'", "''") + "' and IdZ='" + this.CodeList + "' "));
				string idKarbar = ClsFunction.IdKarbar;
				string miladiToShamsi = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                object[] textArray1 = new object[] { Classfrm.dRemoteDate.Hour.ToString(), ":", Classfrm.dRemoteDate.Minute.ToString(), ":", Classfrm.dRemoteDate.Second };
				ClsFunction.Amalkard(idKarbar, miladiToShamsi, string.Concat(textArray1), "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
				Sharh_save_deleteDaftarche = "";
				this.dgcount = 0;
				this.ResetDarsadParvane();
			}
		}
		/// <summary>
		/// Deletes one entry of the current list from Table_ER_Zarayeb by the TIdD text, updates
		/// the list's flag and logs the action.
		/// </summary>
		public void DeleteDaftarche()
		{
			
			if (FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
			{
				this.Co2.Focus();
			}
			else
			{
				ClsFunction.FunQry(false, ("delete from Table_ER_Zarayeb  where Id='" + this.TIdD.Text.Trim().Replace("'", "''") + "' and IdZ='" + this.CodeList + "' "));
				DataTable table = new DataTable();
				// After the delete, checks whether any Table_ER_Zarayeb row still belongs to this
				// list. When the last one is gone, the list's Khosusiat in Table_ER_ZarayebList is
				// set back to '0'.
				table = ClsFunction.FunQry(false, ("select Id from Table_ER_Zarayeb where IdZ='" + this.CodeList + "' "));
				if (table.Rows.Count == 0)
				{
					ClsFunction.FunQry(false, (" update Table_ER_ZarayebList set Khosusiat='0' where Id='" + this.CodeList + "' "));
				}
				// Fills Sharh_save_deleteDaftarche with the log description; it must run before
				// Amalkard reads that field.
				this.Sharh_Save_DeleteDaftarche();
				string idKarbar = ClsFunction.IdKarbar;
				string miladiToShamsi = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                object[] textArray1 = new object[] { Classfrm.dRemoteDate.Hour.ToString(), ":", Classfrm.dRemoteDate.Minute.ToString(), ":", Classfrm.dRemoteDate.Second };
				ClsFunction.Amalkard(idKarbar, miladiToShamsi, string.Concat(textArray1), "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
				Sharh_save_deleteDaftarche = "";
				this.dgcount = 0;
				this.ResetDaftarche();
			}
		}
		/// <summary>
		/// Deletes a list from Table_ER_ZarayebList only when no Table_ER_Zarayeb row refers to it
		/// through IdZ; otherwise it shows an error and deletes nothing. The key here is the TId
		/// text, not CodeList.
		/// </summary>
		public void DeleteList()
		{
			DataTable table = new DataTable();
			table = ClsFunction.FunQry(false, ("select Id from Table_ER_Zarayeb where  IdZ='" + this.TId.Text.Trim().Replace("'", "''") + "'"));
			if (table.Rows.Count > 0)
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "برای کد مورد نظر اطلاعات وارد شده و قابل حذف نمیباشد ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else
			{
				if (FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
				{
					this.TName.Focus();
				}
				else
				{
					ClsFunction.FunQry(false, ("delete from Table_ER_ZarayebList  where Id='" + this.TId.Text.Trim().Replace("'", "''") + "' "));
					// Builds Sharh_save_deleteArzesh, which is passed to Amalkard and then
					// cleared.
					this.Sharh_Save_DeleteArzesh();
					string idKarbar = ClsFunction.IdKarbar;
					string miladiToShamsi = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                    object[] textArray1 = new object[] { Classfrm.dRemoteDate.Hour.ToString(), ":", Classfrm.dRemoteDate.Minute.ToString(), ":", Classfrm.dRemoteDate.Second };
					ClsFunction.Amalkard(idKarbar, miladiToShamsi, string.Concat(textArray1), "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteArzesh, "");
					Sharh_save_deleteArzesh = "";
					this.dgcount = 0;
					this.Resetarzesh();
				}
			}
		}
		/// <summary>
		/// Deletes from Table_ER_ZarayebLisParvaneAlmosana by the TIdZP text and CodeList, then
		/// resets the tab; no log entry.
		/// </summary>
		public void DeletePa()
		{
			if (FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
			{
				this.TDateAsPA.Focus();
			}
			else
			{
				ClsFunction.FunQry(false, ("delete from      Table_ER_ZarayebLisParvaneAlmosana  where Id='" + this.TIdZP.Text.Trim().Replace("'", "''") + "' and IdZ='" + this.CodeList + "' "));
				this.dgcount = 0;
				this.ResetPalmosana();
			}
		}
		/// <summary>
		/// Deletes from Table_ER_ZarayebListTagirkarbari by the TIdTk text and CodeList, then
		/// resets the tab; no log entry.
		/// </summary>
		public void DeleteTa()
		{
			if (FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
			{
				this.TDateAsPA.Focus();
			}
			else
			{
				ClsFunction.FunQry(false, ("delete from          Table_ER_ZarayebListTagirkarbari  where Id='" + this.TIdTk.Text.Trim().Replace("'", "''") + "' and IdZ='" + this.CodeList + "' "));
				this.dgcount = 0;
				this.ResetTA();
			}
		}

	}
}
