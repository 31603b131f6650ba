/*
 * Fills the form's Janus grids from the rate tables, resets each tab's input controls, and routes
 * the Save button to the selected tab's save method. Most grid loaders build an optional
 * current-year filter from ChSal and date_roze, query rows for CodeList and code_dy, and swap
 * stored numeric codes for display labels. All of them then rebind, clear sort keys and use
 * dgcount to pick the selected row. The reset methods clear the grid filter, reload the grid and
 * put the toolbar in new-entry mode (NewButton on, DeleteButton off), which the save methods read
 * to choose insert over update.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Miritor;
using Fensaro;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using Janus.Windows.GridEX;
using DevComponents.DotNetBar;
using System.Data.SqlClient;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {

        /// <summary>
        /// Loads Table_ER_ZarayebList into Dg for the list tab. The Noe values shown depend on the
        /// first two characters of code_dy: 26 sees every row, 04 excludes Noe 11 and inactive
        /// rows, and any other prefix excludes Noe 9 and 11. Unlike the other loaders it hides
        /// toolStripButton1 and applies no year or CodeList filter.
        /// </summary>
        public void DgshowArzesh()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            string wher = "";string wher2 = "";
            toolStripButton1.Visible = false;
            if (ClsFunction.code_dy.Substring(0, 2) != "26" & ClsFunction.code_dy.Substring(0, 2) != "04")
            {
                wher = "  where Noe<>9 and Noe<>11  ";

            }
            // For 04 codes the named entries are set to Active '0' on every load, before the
            // query, so the Active filter below leaves them out.
            if (ClsFunction.code_dy.Substring(0, 2) == "04") ClsFunction.FunQry(false, "update Table_ER_ZarayebList set Active='0' where " + ClsFunction.toPersianSQL(" (Name=N'عوارض صدور پروانه ساختمانی المثنی' or Name=N'کارمزد پروانه المثنی' or Name=N'عوارض ایجاد درب اضافی' or Name=N'عوارض الحاق به محدوده روستا' or Name=N'عوارض تغییر کاربری اراضی'or Name=N'تغییر کاربری اراضی' or Name=N'عوارض فعالیت های فصلی و دائم' or Name=N'عوارض سطح روستا' or Name=N'جریمه تخلیه نخاله' or Name=N'عوارض خدمات مدیریت پسماندها غیر مسکونی' or Name=N'پلاک کوبی مسکونی' or Name=N'پلاک کوبی غیر مسکونی' or Name=N'عوارض اخذ مجوز تاکسی تلفنی' or Name=N'خدمات تصاویر دوربین های مداربسته' or Name=N'عوارض بازدید و کارشناسی خارج از حریم طرح هادی'  or Name=N'عوارض توسعه فضای سبز' or Name=N'عوارض آتش نشانی')") + " ");
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                // wher2 starts with "and", so it depends on wher having opened a where clause; for
                // 04 both are set together.
                wher2 = "  and  Active='true'  ";
                wher = "  where Noe<>11  ";
            }
            // The SQL CASE names only Noe 0, 1 and everything else. The loop below overwrites
            // column 2 for codes 0 to 17, so a code outside that range, such as 18, keeps the
            // CASE's fallback label.
            dt = ClsFunction.FunQry(false, "select Id,Noe As NoeA, case when Noe='0' then N'حصار کشی' else  case when Noe='1' then N'عوارض صدور پروانه ساختمان'   else N'عوارض آتش نشانی' end  end as  Noe, Name, Sharh  from Table_ER_ZarayebList " + wher + " " + wher2 + " order by Id");

            if (dt.Rows.Count > 0)
            {
                for (int s = 0; s < dt.Rows.Count; s++)
                {
                    if (dt.Rows[s][1].ToString().Trim() == "0") { dt.Rows[s][2] = "حصار کشی"; }
                    if (dt.Rows[s][1].ToString().Trim() == "1") { dt.Rows[s][2] = "عوارض صدور پروانه ساختمان"; }
                    if (dt.Rows[s][1].ToString().Trim() == "2") { dt.Rows[s][2] = "عوارض آتش نشانی"; }
                    if (dt.Rows[s][1].ToString().Trim() == "3") { dt.Rows[s][2] = "کارمزد پروانه المثنی"; }
                    if (dt.Rows[s][1].ToString().Trim() == "4") { dt.Rows[s][2] = "تغییر کاربری اراضی"; }
                    if (dt.Rows[s][1].ToString().Trim() == "5") { dt.Rows[s][2] = "مبالغ فعالیت و حرفه"; }
                    if (dt.Rows[s][1].ToString().Trim() == "6") { dt.Rows[s][2] = "ضریب تابلوهای تبلیغاتی"; }
                    if (dt.Rows[s][1].ToString().Trim() == "7") { dt.Rows[s][2] = "کرایه ماشین آلات"; }
                    if (dt.Rows[s][1].ToString().Trim() == "8") { dt.Rows[s][2] = "جریمه تخلیه نخاله"; }
                    if (dt.Rows[s][1].ToString().Trim() == "9") { dt.Rows[s][2] = "قطع درختان"; }
                    if (dt.Rows[s][1].ToString().Trim() == "10") { dt.Rows[s][2] = "تفکیک عرصه"; }
                    if (dt.Rows[s][1].ToString().Trim() == "11") { dt.Rows[s][2] = "حفاری"; }
                    if (dt.Rows[s][1].ToString().Trim() == "12") { dt.Rows[s][2] = "عوارض فعالیت های فصلی و دائم"; }
                    if (dt.Rows[s][1].ToString().Trim() == "13") { dt.Rows[s][2] = "عوارض الحاق به محدوده روستا"; }
                    if (dt.Rows[s][1].ToString().Trim() == "14") { dt.Rows[s][2] = "عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی"; }
                    if (dt.Rows[s][1].ToString().Trim() == "15") { dt.Rows[s][2] = "عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی"; }
                    if (dt.Rows[s][1].ToString().Trim() == "16") { dt.Rows[s][2] = "عوارض مستحدثات واقع در محوطه املاک (آلاچیق، پارکینگ مسقف، استخر)"; }
                    if (dt.Rows[s][1].ToString().Trim() == "17") { dt.Rows[s][2] = "عوارض صدور مجوز احداث و نصب تاسیسات روستایی ( دکلها ، تجهیزات و آنتن های مخابراتی ، ترانسفورماتور ها و نظائر آنها )"; }
                    
                }
            }
            try
            {
                // Detaches the old table before rebinding; any error the grid raises here is
                // ignored.
                Dg.DataSource = null;
            }
            catch { }
            Dg.DataSource = dt;
            // Clearing the sort keys keeps the query's order by Id, so RowCount - 1 below is the
            // row with the highest Id.
            Dg.RootTable.SortKeys.Clear();
            Dg.RootTable.AllowEdit = InheritableBoolean.True;
            // After a save, dgcount 1 moves the selection to the last row, while dgcount 0 sets a
            // fixed negative row instead. Any other value leaves the position alone, and
            // exceptions from either assignment are swallowed.
            if (dgcount == 1)
            {
                try { Dg.Row = Dg.RowCount - 1; }
                catch { }
            }
            if (dgcount == 0)
            { try { Dg.Row = -3; } catch { } }
        }

        /// <summary>
        /// Loads the Table_ER_ZarayebListAtash rows for CodeList and code_dy into DgDarsadAtash and
        /// shows toolStripButton1.
        /// </summary>
        public void dgshowDarsadAtash()
        {
            toolStripButton1.Visible = true;
            System.Data.DataTable dt = new System.Data.DataTable();
            string wher = "";
            // With ChSal checked, only rows whose TDateAsA falls in the year taken from the first
            // four characters of date_roze are shown. Unchecked, all years appear.
            if (ChSal.Checked) wher = "  and  TDateAsA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            // CoKA is cast to nvarchar so its column is created as text and can take the labels
            // written into it below.
            dt = ClsFunction.FunQry(false, "select IdZ, Id, cast( CoKA as nvarchar(10)) as CoKA ,  TDateAsA, TDateTaA, TMasahatTaA, TMabAt, TSharhA  from    Table_ER_ZarayebListAtash where  IdZ='" + CodeList + "' " + wher + " and code_dy='" + ClsFunction.code_dy + "'  order by Id");
            
            try
            {
                // The label loop shares a try with the detach, so an exception stops labelling and
                // leaves the remaining rows with their raw codes while the table is still bound.
                DgDarsadAtash.DataSource = null;
            
                if (dt.Rows.Count > 0)
                {
                    for (int t = 0; t <= dt.Rows.Count - 1; t++)
                    {
                        if (dt.Rows[t][2].ToString().Trim() == "0") { dt.Rows[t][2] = "واحد مسکونی"; }
                        if (dt.Rows[t][2].ToString().Trim() == "1") { dt.Rows[t][2] = "سایر واحدها"; }
                                              
                    }

                }
            }
            catch { }
           
            DgDarsadAtash.DataSource = dt;
            DgDarsadAtash.RootTable.AllowEdit = InheritableBoolean.True;
            DgDarsadAtash.RootTable.SortKeys.Clear();
            if (dgcount == 1)
            {
                try
                {
                    DgDarsadAtash.Row = DgDarsadAtash.RowCount - 1;
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgDarsadAtash.Row = -3;
                }
                catch { }
            }
        }

         /// <summary>
         /// Returns the Atash tab to new-entry mode. It reloads its grid, drops any filter, sets
         /// CoKA to its first item, clears and enables the inputs, and also reloads
         /// DgDarsadParvane.
         /// </summary>
         public void ResetDarsadAtash()
        {
            dgshowDarsadAtash();
          try{   DgDarsadAtash.RootTable.FilterCondition = null;}  catch { }
            CoKA.SelectedIndex = 0;
            // Setting a space and then empty makes Text change even when it was already empty, so
            // its TextChanged handlers run.
            TIdQ.Text = " "; TIdQ.Text = "";
            TDeh.Text = ClsFunction.Name_dy;
            TIdDPA.Enabled = true;
            DgDarsadAtash.Enabled = true;
            dgshowDarsadParvane();
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            tab1.Tabs[0].Visible = true;
            TIdDPA.Clear();
            TIdDPA.Text = " "; TIdDPA.Text = "";
            TMasahatTaA.Text = "";
            TMabAt.Text = "";
            TSharhA.Text = "";
            CoKA.Enabled = true;
            TMasahatTaA.Enabled = true;
            TMabAt.Enabled = true;
            TSharhA.Enabled = true;
            CoKA.Focus();
        }

        /// <summary>
        /// Returns the Parvane tab to new-entry mode. The three combos go to index 0, the ZT and ZP
        /// fields and Sharh are cleared and enabled, and DgDarsadParvane is reloaded.
        /// </summary>
        public void ResetDarsadParvane()
        {
         try{  DgDarsadParvane.RootTable.FilterCondition = null; } catch { } 
            TDeh.Text = ClsFunction.Name_dy;
            GrohRosta.SelectedIndex = 0;
            Karbari.SelectedIndex = 0;
            Zavabet.SelectedIndex = 0;
            // The same space-then-empty step makes TIdDP's change handlers fire.
            TIdDP.Text = " "; TIdDP.Text = "";
            TIdDP.Enabled = true;
            DgDarsadParvane.Enabled = true;
            dgshowDarsadParvane();
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            tab1.Tabs[0].Visible = true;
            ZTH.Text = "";
            ZTA.Text = "";
            ZTD.Text = "";
            ZPB.Text = "";
            ZPS.Text = "";
            ZPBH.Text = "";
            ZPSH.Text = "";
            Sharh.Text = "";
            GrohRosta.Enabled = true;
            Karbari.Enabled = true;
            Zavabet.Enabled = true;
            ZTH.Enabled = true;
            ZTA.Enabled = true;
            ZTD.Enabled = true;
            ZPB.Enabled = true;
            ZPS.Enabled = true;
            ZPBH.Enabled = true;
            ZPSH.Enabled = true;
            Sharh.Enabled = true;
            Karbari.Focus();
        }

        /// <summary>
        /// Loads Table_ER_ZarayebParvane rows for code_dy and CodeList into DgDarsadParvane,
        /// optionally limited to the current year by DateAs.
        /// </summary>
        public void dgshowDarsadParvane()
        {
            toolStripButton1.Visible = true;
            System.Data.DataTable dt = new System.Data.DataTable();
            string wher = "";
            if (ChSal.Checked) wher = "  and  DateAs>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  DateAs<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            // GrohRosta, Karbari and Zavabet are cast to nvarchar so columns 2, 3 and 4 can hold
            // label text. GrohRosta codes 0 to 4, Karbari 0 to 7 and Zavabet 0 to 1 are replaced,
            // and any other code stays as digits.
            dt = ClsFunction.FunQry(false, "select IdZ, Id, cast( GrohRosta as nvarchar(10)) as GrohRosta,  cast(Karbari as nvarchar(10)) as Karbari,  cast(Zavabet as nvarchar(10)) as Zavabet, DateAs, DateTa, ZTH, ZTA, ZTD, ZPB, ZPS, ZPBH, ZPSH, Sharh from    Table_ER_ZarayebParvane where  code_dy='" + ClsFunction.code_dy + "'  and  IdZ='" + CodeList + "' " + wher + "  order by Id");
            try
            {
                DgDarsadParvane.DataSource = null;

                if (dt.Rows.Count > 0)
                {
                    for (int t = 0; t <= dt.Rows.Count - 1; t++)
                    {
                        if (dt.Rows[t][2].ToString().Trim() == "0") { dt.Rows[t][2] = "الف"; }
                        if (dt.Rows[t][2].ToString().Trim() == "1") { dt.Rows[t][2] = "ب"; }
                        if (dt.Rows[t][2].ToString().Trim() == "2") { dt.Rows[t][2] = "ج"; }
                        if (dt.Rows[t][2].ToString().Trim() == "3") { dt.Rows[t][2] = "د"; }
                        if (dt.Rows[t][2].ToString().Trim() == "4") { dt.Rows[t][2] = "ه"; }
                        if (dt.Rows[t][3].ToString().Trim() == "0") { dt.Rows[t][3] = "مسکونی ، پارکینگ،انبار،مشاعات و غیره"; }
                        if (dt.Rows[t][3].ToString().Trim() == "1") { dt.Rows[t][3] = "مجتمع مسکونی (چند واحدی)"; }
                        if (dt.Rows[t][3].ToString().Trim() == "2") { dt.Rows[t][3] = "تجاری، مجتمع تجاری متمرکز"; }
                        if (dt.Rows[t][3].ToString().Trim() == "3") { dt.Rows[t][3] = "اداری"; }
                        if (dt.Rows[t][3].ToString().Trim() == "4") { dt.Rows[t][3] = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره"; }
                        if (dt.Rows[t][3].ToString().Trim() == "5") { dt.Rows[t][3] = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)"; }
                        if (dt.Rows[t][3].ToString().Trim() == "6") { dt.Rows[t][3] = "کاربری صنعتی، صنعتی-تأسیساتی"; }
                        if (dt.Rows[t][3].ToString().Trim() == "7") { dt.Rows[t][3] = "اصطبل، محل نگهداری دام، انبار، سایبان"; }
                        if (dt.Rows[t][4].ToString().Trim() == "0") { dt.Rows[t][4] = "مطابق ضوابط"; }
                        if (dt.Rows[t][4].ToString().Trim() == "1") { dt.Rows[t][4] = "خارج از ضوابط"; }

                    }

                }
            }
            catch { }

            DgDarsadParvane.DataSource = dt;
            DgDarsadParvane.RootTable.SortKeys.Clear();
            DgDarsadParvane.RootTable.AllowEdit = InheritableBoolean.True;
            if (dgcount == 1)
            {
                try
                {
                    DgDarsadParvane.Row = DgDarsadParvane.RowCount - 1;
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgDarsadParvane.Row = -3;
                }
                catch { }
            }
        }

        /// <summary>
        /// Resets the Daftarche tab to new-entry mode and reloads DgDaftarche. For code_dy values
        /// starting 04 it also shows comboAV and its label, changes two label texts and lets
        /// TDarsad take up to 15 characters.
        /// </summary>
        public void ResetDaftarche()
        {
          try{  DgDaftarche.RootTable.FilterCondition = null; } catch { } 
            TDeh.Text = ClsFunction.Name_dy;
            Co2.SelectedIndex = 0;
            comboAV.SelectedIndex = 0;
            // The space-then-empty step makes TIdD's change handlers fire even when it was already
            // blank.
            TIdD.Text = " "; TIdD.Text = "";
            TIdD.Enabled = true;            
            DgDaftarche.Enabled = true;
            dgshowDaftarche();
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            tab1.Tabs[0].Visible = true;
            TDarsad.Text = "";
            TSharhlist.Text = "";
            Co2.Enabled = true;
            TDarsad.Enabled = true;
            TSharhlist.Enabled = true;
            if (ClsFunction.code_dy.Substring(0, 2) == "04")            
            {
                comboAV.Visible = true;
                labelX100.Visible = true;
                labelX6.Text = "ضریب ";
                labelX2.Text = "";
                TDarsad.MaxLength = 15;
                if (TDarsad.Text != string.Empty)
                {
                    TDarsad.Text = long.Parse(TDarsad.Text.Replace(",", "")).ToString("#,0");
                    TDarsad.Select(TDarsad.TextLength, 0);
                }
            }
            Co2.Focus();
        }

        /// <summary>
        /// Loads Table_ER_Zarayeb rows for CodeList and code_dy into DgDaftarche, with the same
        /// optional DateAs year filter.
        /// </summary>
        public void dgshowDaftarche()
        {
            toolStripButton1.Visible = true;
            System.Data.DataTable dt = new System.Data.DataTable();
            string wher = "";
            if (ChSal.Checked) wher = "  and  DateAs>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  DateAs<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            // NoeGroh is cast to nvarchar so column 2 can take the letter labels for codes 0 to 4.
            // Column 7, NoeAvarez, gets labels for codes 0 to 5 in a second pass.
            dt = ClsFunction.FunQry(false, "select IdZ, Id, cast (NoeGroh as nvarchar(10)) as NoeGroh , Darsad, DateAs, DateTa, Shath,NoeAvarez  from Table_ER_Zarayeb where  IdZ='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' " + wher + "  order by Id");
            try
            {
                DgDaftarche.DataSource = null;
                if (dt.Rows.Count > 0)
                {
                    for (int t = 0; t <= dt.Rows.Count - 1; t++)
                    {
                        if (dt.Rows[t][2].ToString().Trim() == "0") { dt.Rows[t][2] = "الف"; }
                        if (dt.Rows[t][2].ToString().Trim() == "1") { dt.Rows[t][2] = "ب"; }
                        if (dt.Rows[t][2].ToString().Trim() == "2") { dt.Rows[t][2] = "ج"; }
                        if (dt.Rows[t][2].ToString().Trim() == "3") { dt.Rows[t][2] = "د"; }
                        if (dt.Rows[t][2].ToString().Trim() == "4") { dt.Rows[t][2] = "ه"; }

                    }
                    for (int t = 0; t <= dt.Rows.Count - 1; t++)
                    {
                        if (dt.Rows[t][7].ToString().Trim() == "0") { dt.Rows[t][7] = "عوارض بر دیوارکشی از نوع بتنی تا ارتفاع 1/5 متر"; }
                        if (dt.Rows[t][7].ToString().Trim() == "1") { dt.Rows[t][7] = "عوارض بر دیوار کشی از نوع بتنی با ارتفاع بیش از 1/5 متر"; }
                        if (dt.Rows[t][7].ToString().Trim() == "2") { dt.Rows[t][7] = "عوارض بر دیوارکشی از نوع آجری تا ارتفاع 1/5 متر"; }
                        if (dt.Rows[t][7].ToString().Trim() == "3") { dt.Rows[t][7] = "عوارض بر دیوارکشی از نوع آجری با ارتفاع بیش از 1/5 متر"; }
                        if (dt.Rows[t][7].ToString().Trim() == "4") { dt.Rows[t][7] = "عوارض بر دیوار کشی از نوع فلزی، فنس و غیره تا ارتفاع 1/5 متر"; }
                        if (dt.Rows[t][7].ToString().Trim() == "5") { dt.Rows[t][7] = "عوارض بر دیوار کشی از نوع فلزی ، فنس و غیره با ارتفاع بیش از 1/5 متر"; }
                    }

                }
            }
            catch { }

            DgDaftarche.DataSource = dt;
            DgDaftarche.RootTable.SortKeys.Clear();
            DgDaftarche.RootTable.AllowEdit = InheritableBoolean.True;
            if (dgcount == 1)
            {
                try
                {
                    DgDaftarche.Row = DgDaftarche.RowCount - 1;
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgDaftarche.Row = -3;
                }
                catch { }
            }
        }

         /// <summary>
         /// Resets the ParvaneQ tab: KarbariQ goes to index 0, the text fields are cleared and
         /// enabled, and DgDarsadParvaneQ is reloaded. Like ResetZaraibOR it also enables
         /// SaveButton and disables EditButton, which the other resets leave as they are.
         /// </summary>
         public void ResetDarsadParvaneQ()
        {
         try{  DgDarsadParvaneQ.RootTable.FilterCondition = null; } catch { } 
            TDeh.Text = ClsFunction.Name_dy;
            KarbariQ.SelectedIndex = 0;
            TabageQ.Text = "";
            TIdQ.Text = " ";TIdQ.Text = "";
            TIdQ.Enabled = true;
            DgDarsadParvaneQ.Enabled = true;
            dgshowDarsadParvaneQ();
            NewButton.Enabled = true;
            SaveButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            tab1.Tabs[0].Visible = true;
            DarsadQ.Text = "";
            ZaribQ.Text = "";
            ArzeAzQ.Text = "";
            ArzeTaQ.Text = "";
            SharhQ.Text = "";
            KarbariQ.Enabled = true;
            TabageQ.Enabled = true;
            DarsadQ.Enabled = true;
            ZaribQ.Enabled = true;
            ArzeAzQ.Enabled = true;
            ArzeTaQ.Enabled = true;
            SharhQ.Enabled = true;
            KarbariQ.Focus();
        }

        /// <summary>
        /// Loads Table_ER_ZarayebParvaneQ rows for code_dy and CodeList into DgDarsadParvaneQ.
        /// Karbari is cast to text, and codes 0 to 7 get the same labels as in dgshowDarsadParvane.
        /// </summary>
        public void dgshowDarsadParvaneQ()
        {
            toolStripButton1.Visible = true;
            System.Data.DataTable dt = new System.Data.DataTable();
            string wher = "";
            if (ChSal.Checked) wher = "  and  DateAs>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  DateAs<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            dt = ClsFunction.FunQry(false, "select IdZ, Id,  cast(Karbari as nvarchar(10)) as Karbari, Tabage, DateAs, DateTa, Darsad, Zarib, ArzeMabarAz, ArzeMabarTa, Sharh from    Table_ER_ZarayebParvaneQ where  code_dy='" + ClsFunction.code_dy + "'  and  IdZ='" + CodeList + "' " + wher + "  order by Id");
            try
            {
                DgDarsadParvaneQ.DataSource = null;
            
                if (dt.Rows.Count > 0)
                {
                    for (int t = 0; t <= dt.Rows.Count - 1; t++)
                    {
                        if (dt.Rows[t][2].ToString().Trim() == "0") { dt.Rows[t][2] = "مسکونی ، پارکینگ،انبار،مشاعات و غیره"; }
                        if (dt.Rows[t][2].ToString().Trim() == "1") { dt.Rows[t][2] = "مجتمع مسکونی (چند واحدی)"; }
                        if (dt.Rows[t][2].ToString().Trim() == "2") { dt.Rows[t][2] = "تجاری، مجتمع تجاری متمرکز"; }
                        if (dt.Rows[t][2].ToString().Trim() == "3") { dt.Rows[t][2] = "اداری"; }
                        if (dt.Rows[t][2].ToString().Trim() == "4") { dt.Rows[t][2] = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره"; }
                        if (dt.Rows[t][2].ToString().Trim() == "5") { dt.Rows[t][2] = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)"; }
                        if (dt.Rows[t][2].ToString().Trim() == "6") { dt.Rows[t][2] = "کاربری صنعتی، صنعتی-تأسیساتی"; }
                        if (dt.Rows[t][2].ToString().Trim() == "7") { dt.Rows[t][2] = "اصطبل، محل نگهداری دام، انبار، سایبان"; }
                    
                    }

                }
            }
            catch { }

            DgDarsadParvaneQ.DataSource = dt;
            DgDarsadParvaneQ.RootTable.SortKeys.Clear();
            DgDarsadParvaneQ.RootTable.AllowEdit = InheritableBoolean.True;
            if (dgcount == 1)
            {
                try
                {
                    DgDarsadParvaneQ.Row = DgDarsadParvaneQ.RowCount - 1;
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgDarsadParvaneQ.Row = -3;
                }
                catch { }
            }
        }

        /// <summary>
        /// Resets the OR tab. It clears and enables DarsadZ and SharhZA, reloads DgZaribOR, and
        /// sets the buttons for a new entry with SaveButton on and EditButton off.
        /// </summary>
        public void ResetZaraibOR()
        {
           try{  DgZaribOR.RootTable.FilterCondition = null; } catch { } 
            TDeh.Text = ClsFunction.Name_dy;
            TIdZarib.Text = " "; TIdZarib.Text = "";
            TIdZarib.Enabled = true;
            DgZaribOR.Enabled = true;
            dgshowZaraibOR();
            SaveButton.Enabled = true;
            EditButton.Enabled = false;
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            tab1.Tabs[0].Visible = true;
            DarsadZ.Text = "";
            SharhZA.Text = "";
            DarsadZ.Enabled = true;
            SharhZA.Enabled = true; 
            DarsadZ.Focus();
        }

        /// <summary>
        /// Loads Table_ER_ZarayebOr rows whose NoeZarib equals CodeList, for code_dy, optionally
        /// limited to the current year by Tarikh_Az. There are no coded columns, so the table is
        /// bound as queried.
        /// </summary>
        public void dgshowZaraibOR()
        {
            toolStripButton1.Visible = true;
            System.Data.DataTable dt = new System.Data.DataTable();
            string wher = "";
            if (ChSal.Checked) wher = "  and  Tarikh_Az>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  Tarikh_Az<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            dt = ClsFunction.FunQry(false, "select Id, DarsadZ, Tarikh_Az, Tarikh_Ta, SharhZA  from Table_ER_ZarayebOr where  NoeZarib='" + CodeList + "' and code_dy='" + ClsFunction.code_dy + "' " + wher + "  order by Id");
            try { DgZaribOR.DataSource = null; }
            catch { }
            DgZaribOR.DataSource = dt;
            DgZaribOR.RootTable.SortKeys.Clear();
            DgZaribOR.RootTable.AllowEdit = InheritableBoolean.True;
            if (dgcount == 1)
            {
                try
                {
                    DgZaribOR.Row = DgZaribOR.RowCount - 1;
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgZaribOR.Row = -3;
                }
                catch { }
            }
        }

        /// <summary>
        /// Calls the save method for the selected tab, indexes 1 to 17. Tab 0 is handled by
        /// SaveList in SaveButton_Click, and any other index saves nothing. Each index passes at
        /// most one test, so at most one save runs.
        /// </summary>
        public void savea()
        {
            //********   لیزت زرایب
            if (tab1.SelectedTabIndex == 1) SaveZarib();            
            //********   لیزت عوارض پروانه
            if (tab1.SelectedTabIndex == 2) SaveZaribParvane();            
            //********   لیزت عوارض پروانه اضاقه بنا
            if (tab1.SelectedTabIndex == 3) SaveZaribAtash();            
            //********   لیزت عوارض پروانه احداث پایه آنتن
            if (tab1.SelectedTabIndex == 4) SaveZaribPA();            
            //********   لیزت عوارض پروانه تخریب و تجدید
            if (tab1.SelectedTabIndex == 5) SaveZaribTA();
            //********   لیزت عوارض پروانه فاز های مختلف
            if (tab1.SelectedTabIndex == 6) SaveZaribFH();            
            //********   لیزت عوارض پروانه تابلوهای تبلیغاتی
            if (tab1.SelectedTabIndex == 7) SaveZaribTablo();            
            //********    لیزت عوارض پروانه کرایه ماشین آلات
            if (tab1.SelectedTabIndex == 8) SaveZaribKm();
            //******** لیزت عوارض پروانه جریمه تخلیه نخاله
            if (tab1.SelectedTabIndex == 9) SaveZaribJT();
            //********  لیزت گروه های درآمدی
            if (tab1.SelectedTabIndex == 10) SaveZaribGDra();
            //*********  لیزت عوارض تفکیک عرصه
            if (tab1.SelectedTabIndex == 11) SaveZaribTafkikArse();
            //********** لیزت عوارض پروانه حفاری
            if (tab1.SelectedTabIndex == 12) SaveZaribHafari();
            //*********** لیزت عوارض پروانه فعالیت های فصلی و دائم
            if (tab1.SelectedTabIndex == 13) SaveZaribMashgalF();
            //*********** لیزت عوارض الحاق به محدوده روستا
            if (tab1.SelectedTabIndex == 14) SaveZaribElhag();
            //********   لیزت عوارض پروانه ساخت المثنی
            if (tab1.SelectedTabIndex == 15) SaveZaribParvaneQ();
            // Tab 16 goes to SaveZaribOR and tab 17 to SaveGdOR.
            if (tab1.SelectedTabIndex == 16) SaveZaribOR();
             //***********  زرایب فاز های مختلف
            if (tab1.SelectedTabIndex == 17) SaveGdOR();
        }

        /// <summary>
        /// Setting flagC to "0" puts the save methods in interactive mode: they show refusals, ask
        /// for confirmation and reset the tab afterwards. Moving ActiveControl to the navigator and
        /// selecting SaveButton takes focus off the field being edited, so its Leave and validation
        /// handlers run before its value is read.
        /// </summary>
        private void SaveButton_Click(object sender, EventArgs e)
        {
             flagC = "0";
             this.ActiveControl = this.BindingNavigator1;
             SaveButton.Select();
             if (tab1.SelectedTabIndex == 0) SaveList();
            else
             { savea(); }

              
        }
    }
}
