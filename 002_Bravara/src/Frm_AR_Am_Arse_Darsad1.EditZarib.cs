/*
 * Switches one coefficient tab of the form into edit mode after running its guards. Each method
 * may run its own checks first: it may read the ZaribFlag setting from Table_Setting, look for
 * calculation rows already recorded for the current year under ClsFunction.code_dy, or test a Flag
 * column used as an edit lock. Any failed check shows an error box and stops. Otherwise the user
 * is asked to confirm, and only a Yes answer switches the shared toolbar (New and Edit off, Save
 * and Delete on), disables the tab's grid, hides a tab of tab1 and enables that tab's input
 * fields. In the methods that handle date ranges, the dates stay disabled whenever code_dy begins
 * with "04", the same prefix that turns on the usage checks.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using System.Data.SqlClient;
using System.Data.OleDb;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {
        /// <summary>
        /// Enters edit mode for the DgTafkikArse tab. Editing is refused when all three of these
        /// hold: code_dy starts with "04", ZaribFlag reads "False", and at least one Noe='18'
        /// record exists in Table_AR_MohasebeFardiParvane for this code_dy and the current year
        /// with cno1's selected index in Co1_2. In every other case the user is asked to confirm.
        /// </summary>
        public void EditZaribTafkikArse()
        {
            DataTable DtCode = new DataTable();
            // Substring(0, 2) needs code_dy to hold at least two characters. Any other prefix
            // skips both the settings read and the usage query and goes straight to the
            // confirmation.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                System.Data.DataTable DTFlag;
                System.Data.DataTable DtId;
                DTFlag = new DataTable();
                DtId = new DataTable();
                // The flag is read below from the first row's first column, so Table_Setting must
                // return at least one row for Rows[0] to be read.
                DTFlag = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");


                // cno1.SelectedIndex is written in as the Co1_2 value, so the combo's item order
                // must match the stored codes, and it is -1 when nothing is selected. The year is
                // the first four characters of Fensaro.set_data.date_roze. For a year YYYY, TDate2
                // is compared as text against 'YYYY/01/01' and 'YYYY/12/30'.
                DtId = ClsFunction.FunQry(false, "  select  Id  from Table_AR_MohasebeFardiParvane" +
                    "  where code_dy='" + ClsFunction.code_dy + "'" +
                    "  and  Noe='18'" +
                    " and Co1_2='" + cno1.SelectedIndex + "'" +
                    "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'" +
                    "  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'");

                // The flag is compared as text against "False". Only that value, together with at
                // least one matching row, blocks editing, so a true flag lets the edit proceed
                // even when records exist.
                if (DTFlag.Rows[0][0].ToString() == "False")
                {
                    if (DtId.Rows.Count != 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                        return;
                    }
                }

            }
            DialogResult Res;
            Res = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

            // Any answer other than Yes leaves every control as it was and only moves focus back
            // to cno1.
            if (Res != System.Windows.Forms.DialogResult.Yes)
            {
                this.cno1.Focus();
            }
            else
            {

                // New and Edit are switched off so neither can be started again during this edit,
                // while Save and Delete become the ways to finish or discard it.
                this.NewButton.Enabled = false;
                this.SaveButton.Enabled = true;
                this.DeleteButton.Enabled = true;
                this.EditButton.Enabled = false;

                // Disabling the grid and hiding the first tab of tab1 keeps the user from picking
                // another row or switching tabs while the fields hold the record being edited.
                this.DgTafkikArse.Enabled = false;
                this.tab1.Tabs[0].Visible = false;
                this.cno1.Enabled = true;
                // The date range stays locked for a "04" prefix, the same prefix that turns on the
                // usage check above. For that prefix only the area and percentage fields below can
                // change.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    this.TDateTaA2.Enabled = false;
                    this.TDateAsA2.Enabled = false;
                }
                else
                {
                    this.TDateTaA2.Enabled = true;
                    this.TDateAsA2.Enabled = true;
                }

                this.TMetrazAs.Enabled = true;
                this.TMetrazTa.Enabled = true;
                this.TDarsadTafkikarse.Enabled = true;
                this.TSharhTafkikarse.Enabled = true;
                this.cno1.Focus();

            }

        }
        /// <summary>
        /// Follows the same flow as EditZaribTafkikArse for the DgKM tab, but its usage query
        /// filters only on code_dy and the year. No Noe or combo value narrows it, so under a
        /// "False" ZaribFlag any record of Table_AR_MohasebeFardiParvane for that year blocks this
        /// edit.
        /// </summary>
        public void EditZaribHafari()
        {
            DataTable DtCode = new DataTable();

            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                System.Data.DataTable DTFlag;
                System.Data.DataTable DtId;
                DTFlag = new DataTable();
                DtId = new DataTable();
                DTFlag = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");


                // The year bounds are built exactly as in the other usage queries: a text range
                // from 'YYYY/01/01' to 'YYYY/12/30'.
                DtId = ClsFunction.FunQry(false, "  select  Id  from Table_AR_MohasebeFardiParvane" +
                    "  where code_dy='" + ClsFunction.code_dy + "'" +

                    " and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'" +
                    "  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'");

                if (DTFlag.Rows[0][0].ToString() == "False")
                {
                    if (DtId.Rows.Count != 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                        return;
                    }
                }



            }
            DialogResult Res;
            Res = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

            if (Res != System.Windows.Forms.DialogResult.Yes)
            {
                this.CoVn.Focus();
            }
            else
            {

                this.NewButton.Enabled = false;
                this.SaveButton.Enabled = true;
                this.DeleteButton.Enabled = true;
                this.EditButton.Enabled = false;

                // Declining leaves focus on CoVn, while accepting enables conoe2 and moves focus
                // there.
                this.DgKM.Enabled = false;
                this.tab1.Tabs[0].Visible = false;
                this.conoe2.Enabled = true;
                // TDateTaA3 and TDateAsA3 follow the same "04" rule as the other tabs' date
                // ranges.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    this.TDateTaA3.Enabled = false;
                    this.TDateAsA3.Enabled = false;
                }
                else
                {
                    this.TDateTaA3.Enabled = true;
                    this.TDateAsA3.Enabled = true;
                }
                this.TMabMetr.Enabled = true;
                this.TSharhhafari.Enabled = true;
                this.conoe2.Focus();

            }

        }
        /// <summary>
        /// Edits a Table_ER_ZarayebList entry identified by TId. A Flag value of '1' on the row
        /// acts as an edit lock: a row that already carries it is rejected with an error box and
        /// nothing changes. Otherwise the row is marked after confirmation. No ZaribFlag or code_dy
        /// check applies here.
        /// </summary>
        public void EditList()
        {
            DataTable DtCode = new DataTable();

            // TId is trimmed and each single quote in it is doubled before it goes into the
            // literal, so a typed O'K is matched as 'O''K' in the SQL text.
            DtCode = ClsFunction.FunQry(false, "select * from Table_ER_ZarayebList where  Id='" + this.TId.Text.Trim().Replace("'", "''") + "' and Flag = '1' ");
            if (DtCode.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            }
            else
            {
                DialogResult Res;
                Res = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

                if (Res != System.Windows.Forms.DialogResult.Yes)
                {
                    this.TName.Focus();
                }
                else
                {
                    // The lock is written only after the user confirms, so a No answer leaves the
                    // row unmarked. Once it is set, the check above rejects this Id on every later
                    // call that finds Flag='1'.
                    ClsFunction.FunQry(false, "update Table_ER_ZarayebList set Flag='1' where Id='" + this.TId.Text.Trim().Replace("'", "''") + "' ");
                    // TId is disabled so the key used by the lock update stays fixed while the
                    // record is edited.
                    this.TId.Enabled = false;
                    this.TName.Enabled = true;
                    this.TSharh.Enabled = true;
                    this.NewButton.Enabled = false;
                    this.SaveButton.Enabled = true;
                    this.DeleteButton.Enabled = true;
                    this.EditButton.Enabled = false;

                    this.Dg.Enabled = false;
                    // Unlike the other methods, this one hides the second tab (index 1) of tab1.
                    this.tab1.Tabs[1].Visible = false;
                    this.TName.Focus();

                }
            }
        }
        /// <summary>
        /// Edits a Table_ER_Zarayeb row keyed by both TIdD and the form's CodeList value. It
        /// combines the Flag='1' lock of EditList with the "04"/ZaribFlag usage check. Here that
        /// check looks at Table_AR_MohasebeFardi rows whose ZaribAvarez equals comboAV's selected
        /// index and whose DateAvarez falls in the current year.
        /// </summary>
        public void EditZarib()
        {
            DataTable DtCode = new DataTable();
            // The lock check runs first. The usage check is reached only when no locked row
            // matches this Id and CodeList pair.
            DtCode = ClsFunction.FunQry(false, "select * from Table_ER_Zarayeb where  Id='" + this.TIdD.Text.Trim().Replace("'", "''") + "' and Flag = '1' and IdZ='" + CodeList + "' ");
            if (DtCode.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            }
            else
            {

                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    System.Data.DataTable DTFlag;
                    System.Data.DataTable DtId;
                    DTFlag = new DataTable();
                    DtId = new DataTable();
                    DTFlag = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");

                    // comboAV's index stands in for the stored ZaribAvarez code, so its item order
                    // must match those codes. The DateAvarez range uses the same 'YYYY/01/01' to
                    // 'YYYY/12/30' text bounds as the other queries.
                    DtId = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardi where code_dy='" + ClsFunction.code_dy + "' " +
                        " and ZaribAvarez ='" + this.comboAV.SelectedIndex + "' " +
                        " and  DateAvarez>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01' " +
                        " and  DateAvarez<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
                    // A return here leaves the Flag column unset, because the lock is written only
                    // after confirmation further down.
                    if (DTFlag.Rows[0][0].ToString() == "False")
                    {
                        if (DtId.Rows.Count != 0)
                        {
                            FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                            return;
                        }
                    }

                }
                DialogResult Res;
                Res = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

                if (Res != System.Windows.Forms.DialogResult.Yes)
                {
                    this.TName.Focus();
                }
                else
                {
                    // Both Id and IdZ restrict the update, so a row with the same Id under another
                    // CodeList keeps its own Flag.
                    ClsFunction.FunQry(false, "update Table_ER_Zarayeb set Flag='1' where Id='" + this.TIdD.Text.Trim().Replace("'", "''") + "' and IdZ='" + CodeList + "' ");



                    this.TTaMetrajh.Enabled = true;
                    this.TDarsad.Enabled = true;
                    this.TSharhlist.Enabled = true;
                    this.NewButton.Enabled = false;
                    this.SaveButton.Enabled = true;
                    this.DeleteButton.Enabled = true;
                    this.EditButton.Enabled = false;

                    // This tab's controls have no date pair, so none of its fields depend on the
                    // "04" prefix.
                    this.DgDaftarche.Enabled = false;
                    this.tab1.Tabs[0].Visible = false;
                    this.Co2.Enabled = true;
                    this.comboAV.Enabled = true;
                    this.TDarsad.Enabled = true;
                    this.TAzMetrajh.Enabled = true;
                    this.TTaMetrajh.Enabled = true;
                    this.TSharhlist.Enabled = true;
                    this.Co2.Focus();
                }
            }
        }
        /// <summary>
        /// Edits a Table_ER_ZarayebParvane entry chosen by the Zavabet and Karbari combos, with two
        /// guards run in order. The first is the "04"/ZaribFlag usage check against Noe='0' rows of
        /// Table_AR_MohasebeFardiParvane that match both combo indexes. The second runs for any
        /// code_dy and checks that no later entry exists for the same combination.
        /// </summary>
        public void EditZaribparvane()
        {
            DataTable DtCode = new DataTable();

            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                System.Data.DataTable DTFlag;
                System.Data.DataTable DtId;
                DTFlag = new DataTable();
                DtId = new DataTable();
                DTFlag = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");

                // Zavabet's index goes into CoZavabet and Karbari's into Co1_2, so both combos
                // must list their items in the order of the stored codes.
                DtId = ClsFunction.FunQry(false, "  select  Id  from Table_AR_MohasebeFardiParvane" +
                    "  where  code_dy='" + ClsFunction.code_dy + "'" +
                    "  and  Noe='0'" +
                    "and CoZavabet='" + this.Zavabet.SelectedIndex + "'" +
                    " and Co1_2='" + Karbari.SelectedIndex + "'" +
                    "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'" +
                    "  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'");
                if (DTFlag.Rows[0][0].ToString() == "False")
                {
                    if (DtId.Rows.Count != 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                        return;
                    }
                }
            }
            // Any row for the same code_dy, Zavabet, Karbari and CodeList whose Id compares
            // greater than TIdDP blocks the edit, so only the newest entry of a combination can
            // change. For example, if entries 5 and 7 share a combination, editing 7 finds nothing
            // and proceeds, while editing 5 finds 7 and is refused.
            DtCode = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZarayebParvane" +
                                "  where  code_dy='" + ClsFunction.code_dy + "' " +
                 " and  Zavabet='" + Zavabet.SelectedIndex + "' and IdZ='" + CodeList + "' " +
                 " and Karbari='" + Karbari.SelectedIndex + "' and Id >'" + this.TIdDP.Text.Trim().Replace("'", "''") + "'");
            DialogResult Res;

            // This guard depends on neither the code_dy prefix nor ZaribFlag. It applies even when
            // the usage check above was skipped or passed.
            if (DtCode.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "امکان ویرایش ندارید چون عوارض دیگری ثبت شده است", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            }
            else
            {
                Res = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

                if (Res != System.Windows.Forms.DialogResult.Yes)
                {
                    this.Karbari.Focus();
                }
                else
                {
                    this.NewButton.Enabled = false;
                    this.SaveButton.Enabled = true;
                    this.DeleteButton.Enabled = true;
                    this.EditButton.Enabled = false;

                    this.DgDarsadParvane.Enabled = false;
                    this.tab1.Tabs[0].Visible = false;

                    // Besides the two combos, GrohRosta becomes editable here. For a non-"04"
                    // prefix, DateAs and DateTa do as well.
                    this.GrohRosta.Enabled = true;
                    this.Karbari.Enabled = true;
                    this.Zavabet.Enabled = true;
                    if (ClsFunction.code_dy.Substring(0, 2) == "04")
                    {
                        this.DateAs.Enabled = false;
                        this.DateTa.Enabled = false;
                    }
                    else
                    {
                        this.DateAs.Enabled = true;
                        this.DateTa.Enabled = true;
                    }
                    // The seven Z-prefixed fields and Sharh open for editing whatever the prefix.
                    this.ZTH.Enabled = true;
                    this.ZTA.Enabled = true;
                    this.ZTD.Enabled = true;
                    this.ZPB.Enabled = true;
                    this.ZPS.Enabled = true;
                    this.ZPBH.Enabled = true;
                    this.ZPSH.Enabled = true;
                    this.Sharh.Enabled = true;
                    this.Karbari.Focus();
                }
            }

        }
        /// <summary>
        /// Enters edit mode for the DgDarsadParvaneQ tab with no guard at all: no lock, ZaribFlag
        /// or usage query runs, and the confirmation alone decides. A No answer moves focus to
        /// TName, while Yes enables the fields and focuses KarbariQ.
        /// </summary>
        public void EditZaribparvaneQ()
        {
            DataTable DtCode = new DataTable();

            DialogResult Res;
            Res = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

            if (Res != System.Windows.Forms.DialogResult.Yes)
            {
                this.TName.Focus();
            }
            else
            {
                this.NewButton.Enabled = false;
                this.SaveButton.Enabled = true;
                this.DeleteButton.Enabled = true;
                this.EditButton.Enabled = false;

                this.DgDarsadParvaneQ.Enabled = false;
                this.tab1.Tabs[0].Visible = false;
                this.KarbariQ.Enabled = true;
                this.TabageQ.Enabled = true;
                // DateazQ and DatetaQ follow the same "04" lock as the other date ranges.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    this.DateazQ.Enabled = false;
                    this.DatetaQ.Enabled = false;
                }
                else
                {
                    this.DateazQ.Enabled = true;
                    this.DatetaQ.Enabled = true;
                }
                this.DarsadQ.Enabled = true;
                this.ZaribQ.Enabled = true;
                this.ArzeAzQ.Enabled = true;
                this.ArzeTaQ.Enabled = true;
                this.SharhQ.Enabled = true;
                this.KarbariQ.Focus();
            }

        }
        /// <summary>
        /// Handles the DgDarsadAtash tab. Under a "04" prefix the ZaribFlag setting alone decides:
        /// the value "False" blocks editing without looking for any recorded calculations, unlike
        /// the methods that run a usage query.
        /// </summary>
        public void EditZaribAtatash()
        {
            DataTable DtCode = new DataTable();

            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                System.Data.DataTable DTFlag;
                DTFlag = new DataTable();
                // As in the other methods, Table_Setting must return a first row for Rows[0][0] to
                // be read.
                DTFlag = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");

                if (DTFlag.Rows[0][0].ToString() == "False")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }
            }
            DialogResult Res;
            Res = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

            if (Res != System.Windows.Forms.DialogResult.Yes)
            {
                this.CoKA.Focus();
            }
            else
            {

                this.NewButton.Enabled = false;
                this.SaveButton.Enabled = true;
                this.DeleteButton.Enabled = true;
                this.EditButton.Enabled = false;

                this.DgDarsadAtash.Enabled = false;
                this.tab1.Tabs[0].Visible = false;
                this.CoKA.Enabled = true;
                // For a "04" prefix only CoKA, TMasahatTaA, TMabAt and TSharhA become editable,
                // because the date pair stays disabled.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    this.TDateAsA.Enabled = false;
                    this.TDateTaA.Enabled = false;
                }
                else
                {
                    this.TDateAsA.Enabled = true;
                    this.TDateTaA.Enabled = true;
                }
                this.TMasahatTaA.Enabled = true;
                this.TMabAt.Enabled = true;
                this.TSharhA.Enabled = true;
                this.CoKA.Focus();
            }

        }
        /// <summary>
        /// Handles the DgPA tab with the same ZaribFlag-only guard as EditZaribAtatash. A "04"
        /// prefix with the flag set to "False" stops here before any confirmation.
        /// </summary>
        public void EditZaribPa()
        {
            DataTable DtCode = new DataTable();

            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                System.Data.DataTable DTFlag;
                DTFlag = new DataTable();
                DTFlag = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");

                if (DTFlag.Rows[0][0].ToString() == "False")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }
            }
            DialogResult Res;
            Res = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

            if (Res != System.Windows.Forms.DialogResult.Yes)
            {
                this.TDateAsPA.Focus();
            }
            else
            {

                this.NewButton.Enabled = false;
                this.SaveButton.Enabled = true;
                this.DeleteButton.Enabled = true;
                this.EditButton.Enabled = false;

                this.DgPA.Enabled = false;
                this.tab1.Tabs[0].Visible = false;
                // This tab has no combo, so the date pair and the four fields below are everything
                // that opens for editing.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    this.TDateAsPA.Enabled = false;
                    this.TDateTaPA.Enabled = false;
                }
                else
                {
                    this.TDateAsPA.Enabled = true;
                    this.TDateTaPA.Enabled = true;
                }
                this.TZibanaAs.Enabled = true;
                this.TZibanaTa.Enabled = true;
                this.TMabPz.Enabled = true;
                this.TSharhPA.Enabled = true;

                this.TDateAsPA.Focus();
            }

        }
        /// <summary>
        /// Handles the DgTA tab with the same ZaribFlag-only guard as EditZaribAtatash. In edit
        /// mode, CoKF, CoKD and TDarsadTa become editable along with the description field.
        /// </summary>
        public void EditZaribTa()
        {
            DataTable DtCode = new DataTable();

            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                System.Data.DataTable DTFlag;
                DTFlag = new DataTable();
                DTFlag = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");

                if (DTFlag.Rows[0][0].ToString() == "False")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                    return;
                }
            }
            DialogResult Res;
            Res = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

            if (Res != System.Windows.Forms.DialogResult.Yes)
            {
                this.CoKF.Focus();
            }
            else
            {
                this.NewButton.Enabled = false;
                this.SaveButton.Enabled = true;
                this.DeleteButton.Enabled = true;
                this.EditButton.Enabled = false;

                this.DgTA.Enabled = false;
                this.tab1.Tabs[0].Visible = false;
                // CoKF is enabled and focused on Yes, just as it is focused on No, so the cursor
                // lands in the same place either way.
                this.CoKF.Enabled = true;
                this.CoKD.Enabled = true;
                this.TDarsadTa.Enabled = true;
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    this.TDateAsTa.Enabled = false;
                    this.TDateTaTa.Enabled = false;
                }
                else
                {
                    this.TDateAsTa.Enabled = true;
                    this.TDateTaTa.Enabled = true;
                }
                this.TSharhTa.Enabled = true;
                this.CoKF.Focus();
            }

        }
        /// <summary>
        /// Handles the DgFH tab. The usage check looks for Noe='9' records whose Co1_2 equals
        /// CoVs's selected index within the current year. Because the index is read at call time,
        /// the CoVs selection when Edit is pressed decides which records are checked.
        /// </summary>
        public void EditZaribFh()
        {
            DataTable DtCode = new DataTable();

            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                System.Data.DataTable DTFlag;
                System.Data.DataTable DtId;
                DTFlag = new DataTable();
                DtId = new DataTable();
                DTFlag = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");

                // CoVs.SelectedIndex is written in as the stored Co1_2 code, so an empty selection
                // searches for -1. The date bounds are the same 'YYYY/01/01' to 'YYYY/12/30' text
                // range built from date_roze.
                DtId = ClsFunction.FunQry(false, "  select  Id  from Table_AR_MohasebeFardiParvane" +
                    "  where  code_dy='" + ClsFunction.code_dy + "'" +
                    "  and Noe='9'" +
                    " and Co1_2='" + CoVs.SelectedIndex + "'" +
                    "  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'" +
                    "  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'");

                // Editing is blocked only when ZaribFlag reads "False" and at least one row
                // matched.
                if (DTFlag.Rows[0][0].ToString() == "False")
                {
                    if (DtId.Rows.Count != 0)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
                        return;
                    }
                }



            }
            DialogResult Res;
            Res = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);

            if (Res != System.Windows.Forms.DialogResult.Yes)
            {
                this.CoVs.Focus();
            }
            else
            {

                this.NewButton.Enabled = false;
                this.SaveButton.Enabled = true;
                this.DeleteButton.Enabled = true;
                this.EditButton.Enabled = false;
                this.DgFH.Enabled = false;
                this.tab1.Tabs[0].Visible = false;
                this.CoVs.Enabled = true;

                this.TMabSVs.Enabled = true;
                // TDateAsVs and TDateTaVs stay disabled for a "04" prefix, so only CoVs, TMabSVs
                // and TSharhVs can change for that prefix.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    this.TDateAsVs.Enabled = false;
                    this.TDateTaVs.Enabled = false;
                }
                else
                {
                    this.TDateAsVs.Enabled = true;
                    this.TDateTaVs.Enabled = true;
                }
                this.TSharhVs.Enabled = true;
                this.CoVs.Focus();
            }

        }
    }
}
