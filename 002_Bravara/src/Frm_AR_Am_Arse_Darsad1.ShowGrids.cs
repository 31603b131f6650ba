/*
 * Loads the levy lists and each list's coefficient rows into grid controls, limited to the current
 * village code (code_dy) and to the list id held in CodeList. Each ResetX method clears its grid's
 * filter, empties its id box, reloads through the matching DgshowX, and leaves New and Save
 * enabled with Edit and Delete disabled. Each DgshowX builds a SQL string, narrowed to the current
 * year when ChSal is checked, and runs it through ClsFunction.FunQry. It then swaps numeric
 * category codes for labels, rebinds the grid read-only and positions the row according to
 * dgcount. The Shown handler logs the visit, resets the levy and daftarche views, and re-captions
 * controls for village codes beginning with 04.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Data.SqlClient;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {
        #region public
        #endregion
        /// <summary>
        /// dgcount decides where each DgshowX leaves the current row after rebinding: 1 moves to
        /// the last row, 0 takes the -3 branch, and any other value keeps the position the binding
        /// gives. CodeList is compared with IdZ in every coefficient query, so the grids show only
        /// rows of the list with that id.
        /// </summary>
        public int dgcount = 0; public int CodeList = 0;
        public string ZaribFlag = "0";
        private string flagC = "0";

        public Frm_AR_Am_Arse_Darsad1()
        {
            InitializeComponent();
            // The grids' columns in the order their cells are read (their layouts are not in the source):
            // the levy lists by Id and kind label, a list's coefficients by Id.
            foreach (string column in new[] { "Id", "Noe", "Name", "Sharh", "NoeA" })
                Dg.RootTable.Columns.Add(column).DataMember = column;
            // Positions here are used by the Shown handler: index 2 is NoeGroh and index 3 is
            // Darsad, which it shows and re-captions for codes starting with 04.
            foreach (string column in new[] { "Id", "IdZ", "NoeGroh", "Darsad", "DateAs", "DateTa", "Shath", "NoeAvarez" })
                DgDaftarche.RootTable.Columns.Add(column).DataMember = column;
        }

        #region form events

        private void Frm_AR_Am_Arse_Darsad_Shown(object sender, EventArgs e)
        {
            // Records the visit with the user id, the server date converted to the Shamsi
            // calendar, and a time built from unpadded parts, so 09:05:07 is written as 9:5:7. The
            // form title identifies the screen in the log.
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", Text.Trim(), "", "");
            // Setting dgcount to 0 before the reloads makes each grid take the dgcount == 0 branch
            // rather than jumping to its last row.
            dgcount = 0;
            Resetarzesh();
            ResetDaftarche();
            TName.Focus();
            // Substring(0, 2) needs code_dy to have at least two characters; the same prefix test
            // recurs in ResetFH and Resetarzesh.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                // For this prefix, column 3 (Darsad) is shown as a coefficient and column 2
                // (NoeGroh) is made visible, while the CoNt picker, its label and DgTablo's first
                // column are hidden.
                DgDaftarche.RootTable.Columns[3].Caption = "ضریب";
                DgDaftarche.RootTable.Columns[2].Visible = true;
                CoNt.Visible = false;
                labelX51.Visible = false;
                DgTablo.RootTable.Columns[0].Visible = false;
            }
        }

        /// <summary>
        /// Returns the DgPA page to its idle state: filter cleared, id box emptied, grid reloaded,
        /// and only New and Save available.
        /// </summary>
        public void ResetPalmosana()
        {
            // Any exception from clearing the filter is swallowed, so the rest of the reset still
            // runs.
            try { DgPA.RootTable.FilterCondition = null; }
            catch { }
            TDeh.Text = ClsFunction.Name_dy;
            // Assigning a space first makes the final empty string a real change even when the box
            // was already empty, so a TextChanged handler on it runs every time.
            TIdZP.Text = " ";
            TIdZP.Text = "";
            tab1.Tabs[0].Visible = true;
            DgshowPalmosana();
            DgPA.Enabled = true;
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveButton.Enabled = true;
            TDateAsPA.Focus();
        }
        public void DgshowPalmosana()
        {
            toolStripButton1.Visible = true;
            string sqldt = "";
            // With date_roze "1402/05/10", the clause keeps TDateAsPA from "1402/01/01" through
            // "1402/12/30". The dates are compared as text, so this holds only while they are
            // stored as zero-padded yyyy/mm/dd.
            if (ChSal.Checked) sqldt = "  and  TDateAsPA>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsPA<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            DataTable dt = new DataTable();
            // The statement combines the CodeList filter, the optional year clause and the code_dy
            // filter. Ordering by Id makes the last grid row the one with the highest Id, which is
            // the row the dgcount == 1 branch selects.
            dt = ClsFunction.FunQry
                   (false, "select IdZ, Id, TDateAsPA, TDateTaPA, TZibanaAs, TZibanaTa, TMabPz, TSharhPA  FROM            Table_ER_ZarayebLisParvaneAlmosana where  IdZ='" + CodeList + "' "
                    + sqldt
                    + " and code_dy='" + ClsFunction.code_dy + "'  order by Id");

            try
            {
                // Clearing the source before assigning the new table makes the grid bind from
                // scratch; errors while unbinding are ignored.
                DgPA.DataSource = null;
            }
            catch { }
            DgPA.DataSource = dt;
            // Sort keys are cleared so rows appear in the query's Id order, and editing is turned
            // off so cells cannot be changed in place.
            DgPA.RootTable.SortKeys.Clear();
            DgPA.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            // With dgcount 1, the last row is selected. On an empty table, RowCount - 1 is -1, and
            // any exception from that assignment is swallowed.
            if (dgcount == 1)
            {
                try
                {
                    DgPA.Row = (DgPA.RowCount - 1);
                }
                catch { }
            }
            // With dgcount 0, the row is set to -3 and any rejection is ignored.
            if (dgcount == 0)
            {
                try
                {
                    DgPA.Row = -3;
                }
                catch { }
            }
        }

        /// <summary>
        /// Follows the ResetPalmosana sequence for the DgTA grid and its TIdTk box, ending with
        /// focus on CoKF.
        /// </summary>
        public void ResetTA()
        {
            try { DgTA.RootTable.FilterCondition = null; }
            catch { }
            TDeh.Text = ClsFunction.Name_dy;
            TIdTk.Text = " ";
            TIdTk.Text = "";
            tab1.Tabs[0].Visible = true;
            DgshowTA();
            DgTA.Enabled = true;
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveButton.Enabled = true;
            CoKF.Focus();
        }
        public void DgshowTA()
        {
            toolStripButton1.Visible = true;
            string sqldt = "";
            // Applies the same current-year text range as DgshowPalmosana, here on TDateAsTa.
            if (ChSal.Checked) sqldt = "  and  TDateAsTa>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsTa<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            DataTable dt = new DataTable();
            // CoKF and CoKD are cast to nvarchar so their DataTable columns are strings and can
            // receive the text labels written below; a numeric column would reject them.
            dt = ClsFunction.FunQry
                   (false, "select  IdZ, Id,  cast  (CoKF as nvarchar(200)) as CoKF , cast  (CoKD as nvarchar(200)) as CoKD, TDarsadTa, TDateAsTa, TDateTaTa, TSharhTa FROM            Table_ER_ZarayebListTagirkarbari where  IdZ='" + CodeList + "' "
                    + sqldt
                    + " and code_dy='" + ClsFunction.code_dy + "'  order by Id");

            if (dt.Rows.Count > 0)
            {
                // Each check reads the cell again, so once a code is replaced the later checks see
                // the label and no second replacement happens. Codes outside 0–5 stay as digits.
                for (int i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    if (dt.Rows[i][2].ToString().Trim() == "0") dt.Rows[i][2] = "مسکونی";
                    if (dt.Rows[i][2].ToString().Trim() == "1") dt.Rows[i][2] = "تجاری";
                    if (dt.Rows[i][2].ToString().Trim() == "2") dt.Rows[i][2] = "باغ، زراعی، فضای سبز و بایر";
                    if (dt.Rows[i][2].ToString().Trim() == "3") dt.Rows[i][2] = "کارگاهی و صنعتی";
                    if (dt.Rows[i][2].ToString().Trim() == "4") dt.Rows[i][2] = "پارکینگ";
                    if (dt.Rows[i][2].ToString().Trim() == "5") dt.Rows[i][2] = "سایر";

                    // Column 3 numbers the same labels differently from column 2. Code 2 in column
                    // 2 is the garden label, but in column 3 it is the workshop and industrial
                    // label. The garden label there is code 5, so the two mappings cannot be
                    // shared.
                    if (dt.Rows[i][3].ToString().Trim() == "0") dt.Rows[i][3] = "مسکونی";
                    if (dt.Rows[i][3].ToString().Trim() == "1") dt.Rows[i][3] = "تجاری";
                    if (dt.Rows[i][3].ToString().Trim() == "2") dt.Rows[i][3] = "کارگاهی و صنعتی";
                    if (dt.Rows[i][3].ToString().Trim() == "3") dt.Rows[i][3] = "پارکینگ";
                    if (dt.Rows[i][3].ToString().Trim() == "4") dt.Rows[i][3] = "سایر";
                    if (dt.Rows[i][3].ToString().Trim() == "5") dt.Rows[i][3] = "باغ ";

                }
            }
            try
            {
                DgTA.DataSource = null;
            }
            catch { }
            DgTA.DataSource = dt;
            DgTA.RootTable.SortKeys.Clear();
            DgTA.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            if (dgcount == 1)
            {
                try
                {
                    DgTA.Row = (DgTA.RowCount - 1);
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgTA.Row = -3;
                }
                catch { }
            }

        }

        /// <summary>
        /// Follows the ResetPalmosana sequence for DgFH and TIdVs, with one extra layout change for
        /// some village codes.
        /// </summary>
        public void ResetFH()
        {
            try { DgFH.RootTable.FilterCondition = null; }
            catch { }
            TDeh.Text = ClsFunction.Name_dy;
            TIdVs.Text = " ";
            TIdVs.Text = "";
            tab1.Tabs[0].Visible = true;
            DgshowFH();
            DgFH.Enabled = true;
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveButton.Enabled = true;
            // For codes starting with 26, the amount field is presented as a coefficient: the
            // label text changes, labelX42 is hidden, and TMabSVs accepts at most three
            // characters.
            if (ClsFunction.code_dy.Substring(0, 2) == "26")
            {
                labelX43.Text = "ضریب";
                labelX42.Visible = false;
                TMabSVs.MaxLength = 3;
            }
            CoVs.Focus();
        }
        public void DgshowFH()
        {
            toolStripButton1.Visible = true;
            string sqldt = "";
            if (ChSal.Checked) sqldt = "  and  TDateAsVs>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsVs<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            DataTable dt = new DataTable();
            // CoVs is cast to nvarchar so the activity labels below can be stored in that column.
            dt = ClsFunction.FunQry
                   (false, "select  IdZ, Id,  cast  (CoVs as nvarchar(200)) as  CoVs , TMabSVs, TDateAsVs, TDateTaVs, TSharhVs  FROM            Table_ER_ZarayebListFaaliyat where  IdZ='" + CodeList + "' "
                    + sqldt
                    + " and code_dy='" + ClsFunction.code_dy + "'  order by Id");

            if (dt.Rows.Count > 0)
            {
                // Codes 0–22 are mapped. Comparison is on the whole trimmed string, so "10" does
                // not match the "1" check and gets its own label.
                for (int i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    if (dt.Rows[i][2].ToString().Trim() == "0") dt.Rows[i][2] = "جایگاههای فروش مواد نفتی و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "1") dt.Rows[i][2] = "خواربار، خشکبار، تره بار، لبنیات و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "2") dt.Rows[i][2] = "انواع اغذیه، رستوران ها و قصابی ها، قنادی ها، نانوایی ها و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "3") dt.Rows[i][2] = "فروشندگان لوازم خانگی و صنعتی و صنایع دستی و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "4") dt.Rows[i][2] = "تالارهای پذیرایی";
                    if (dt.Rows[i][2].ToString().Trim() == "5") dt.Rows[i][2] = "فروشندگان پوشاک، قماش کیف و کفش و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "6") dt.Rows[i][2] = "خدمات عمومی و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "7") dt.Rows[i][2] = "خدمات اتومبیل شامل تعمیرگاه\u200Cها و امثال آن همچنین خدمات حمل و نقل شخصی و آژانس";
                    if (dt.Rows[i][2].ToString().Trim() == "8") dt.Rows[i][2] = "تعمیرکاران لوازم برقی، الکتریکی، صوتی و تصویری و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "9") dt.Rows[i][2] = "فروشندگان قطعات اتومبیل و موتورسیکلت و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "10") dt.Rows[i][2] = "شال کوبی و کمباین های مخصوص برداشت گندم";
                    if (dt.Rows[i][2].ToString().Trim() == "11") dt.Rows[i][2] = "مصالح ساختمانی و ابزارآلات و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "12") dt.Rows[i][2] = "سایر مشاغل";
                    if (dt.Rows[i][2].ToString().Trim() == "13") dt.Rows[i][2] = "صنف مشاورین املاک و خودرو و نظایر آنها";
                    if (dt.Rows[i][2].ToString().Trim() == "14") dt.Rows[i][2] = "بانک های دولتی و خصوصی ،صندوق های قرض الحسنه و مسسات مالی و اعتباری";
                    if (dt.Rows[i][2].ToString().Trim() == "15") dt.Rows[i][2] = "عوارض شغلی سالیانه محل فعالیت فعالان اقتصادی(مشمول وغیر مشمول صنفی)";
                    if (dt.Rows[i][2].ToString().Trim() == "16") dt.Rows[i][2] = "خدمات عمومی و پزشکی و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "17") dt.Rows[i][2] = "فروشندگان لوازم تحریر";
                    if (dt.Rows[i][2].ToString().Trim() == "18") dt.Rows[i][2] = "آرایشی و بهداشتی و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "19") dt.Rows[i][2] = "درودگران";
                    if (dt.Rows[i][2].ToString().Trim() == "20") dt.Rows[i][2] = "سازندگان مبل، صندلی،صنایع فلزی و نظایر آن";
                    if (dt.Rows[i][2].ToString().Trim() == "21") dt.Rows[i][2] = "کلیه خدمات کشاورزی";
                    if (dt.Rows[i][2].ToString().Trim() == "22") dt.Rows[i][2] = "فروشندگان طلا،جواهر و ساعت";

                }
            }
            try
            {
                DgFH.DataSource = null;
            }
            catch { }
            DgFH.DataSource = dt;
            DgFH.RootTable.SortKeys.Clear();
            DgFH.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            if (dgcount == 1)
            {
                try
                {
                    DgFH.Row = (DgFH.RowCount - 1);
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgFH.Row = -3;
                }
                catch { }
            }

        }

        /// <summary>
        /// Follows the ResetPalmosana sequence for DgTablo and TIdTab.
        /// </summary>
        public void ResetTablo()
        {
            try { DgTablo.RootTable.FilterCondition = null; }
            catch { }
            TDeh.Text = ClsFunction.Name_dy;
            TIdTab.Text = " ";
            TIdTab.Text = "";
            tab1.Tabs[0].Visible = true;
            DgshowTablo();
            DgTablo.Enabled = true;
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveButton.Enabled = true;
            CoVs.Focus();
        }
        public void DgshowTablo()
        {
            toolStripButton1.Visible = true;
            string sqldt = "";
            if (ChSal.Checked) sqldt = "  and  TDateAsT>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsT<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";

            DataTable dt = new DataTable();
            // CoNt is cast to nvarchar so the sign-type labels below can replace the numeric
            // codes.
            dt = ClsFunction.FunQry
                   (false, "select  IdZ, Id, cast( CoNt as nvarchar(200)) as CoNt , TZaribt, TDateAsT, TDateTaT, TSharhT FROM            Table_ER_ZarayebListTablo where  IdZ='" + CodeList + "' "
                    + sqldt
                    + " and  code_dy='" + ClsFunction.code_dy + "'   order by Id");

            if (dt.Rows.Count > 0)
            {
                // Only codes 0–5 have labels; any other value remains as its digits.
                for (int i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    if (dt.Rows[i][2].ToString().Trim() == "0") dt.Rows[i][2] = "تابلوهای نصب شده بررونما ،دیوار جانبی";
                    if (dt.Rows[i][2].ToString().Trim() == "1") dt.Rows[i][2] = "تابلوهای تجاری نصب شده در سر در واحد های تبلیغ کالاهای تجاری ایرانی";
                    if (dt.Rows[i][2].ToString().Trim() == "2") dt.Rows[i][2] = "تابلوهای تجاری نصب شده در سر در واحد های تبلیغ کالاهای تجاری خارجی";
                    if (dt.Rows[i][2].ToString().Trim() == "3") dt.Rows[i][2] = "تابلوهای تجاری نصب شده در سر درب با تبلیغ اشتراکی کالاهای داخلی وخارجی";
                    if (dt.Rows[i][2].ToString().Trim() == "4") dt.Rows[i][2] = "تابلوهای تجاری نصب شده در پمپ بنزین هاوپمپ گاز وسایر فضاهای روباز";
                    if (dt.Rows[i][2].ToString().Trim() == "5") dt.Rows[i][2] = "تابلوهای روان یاLED";


                }
            }
            try
            {
                DgTablo.DataSource = null;
            }
            catch { }
            DgTablo.DataSource = dt;
            DgTablo.RootTable.SortKeys.Clear();
            DgTablo.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            if (dgcount == 1)
            {
                try
                {
                    DgTablo.Row = (DgTablo.RowCount - 1);
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgTablo.Row = -3;
                }
                catch { }
            }

        }

        /// <summary>
        /// Follows the ResetPalmosana sequence for DgKM and TIdM, ending with focus on IdM.
        /// </summary>
        public void ResetKM()
        {
            try { DgKM.RootTable.FilterCondition = null; }
            catch { }
            TDeh.Text = ClsFunction.Name_dy;
            TIdM.Text = " ";
            TIdM.Text = "";
            tab1.Tabs[0].Visible = true;
            DgshowKM();
            DgKM.Enabled = true;
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveButton.Enabled = true;
            IdM.Focus();
        }

        public void DgshowKM()
        {
            toolStripButton1.Visible = true;
            string sqldt = "";
            if (ChSal.Checked) sqldt = "  and  TDateAsM>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsM<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";

            DataTable dt = new DataTable();
            // The correlated subquery replaces IdM with the Name of the Table_EP_Tarif row that
            // has the given FormName, the same village code and Id equal to IdM. When no such row
            // exists, the column comes back NULL. No code-to-label loop is needed here.
            dt = ClsFunction.FunQry
                   (false, "select IdZ, Id,(SELECT        Name  FROM            Table_EP_Tarif WHERE        (FormName = N'انواع ادوات') and   code_dy='" + ClsFunction.code_dy.Trim() + "' and Id= Table_ER_ZarayebListMashin.IdM  ) as  IdM, TmabSa, TDateAsM, TDateTaM, TSharhM   FROM            Table_ER_ZarayebListMashin  where  IdZ='" + CodeList + "' "
                    + sqldt
                    + "  and code_dy='" + ClsFunction.code_dy + "'  order by Id");

            try
            {
                DgKM.DataSource = null;
            }
            catch { }
            DgKM.DataSource = dt;
            DgKM.RootTable.SortKeys.Clear();
            DgKM.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            if (dgcount == 1)
            {
                try
                {
                    DgKM.Row = (DgKM.RowCount - 1);
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgKM.Row = -3;
                }
                catch { }
            }
        }

        /// <summary>
        /// Follows the ResetPalmosana sequence for DgJT and TIdVn.
        /// </summary>
        public void ResetJT()
        {
            try { DgJT.RootTable.FilterCondition = null; }
            catch { }
            TDeh.Text = ClsFunction.Name_dy;
            TIdVn.Text = " ";
            TIdVn.Text = "";
            tab1.Tabs[0].Visible = true;
            DgshowJT();
            DgJT.Enabled = true;
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveButton.Enabled = true;
            TIdVn.Focus();
        }

        public void DgshowJT()
        {
            toolStripButton1.Visible = true;
            string sqldt = "";
            if (ChSal.Checked) sqldt = "  and  TDateAsVn>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDateAsVn<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            DataTable dt = new DataTable();
            // CoVn is cast to nvarchar so the vehicle labels below can be written into it.
            dt = ClsFunction.FunQry
                   (false, " select IdZ, Id,cast( CoVn as nvarchar(200)) as  CoVn, TmabJVn, TDateAsVn, TDateTaVn, TSharhVn  FROM            Table_ER_ZarayebListJVN  where  IdZ='" + CodeList + "' "
                    + sqldt
                    + " and code_dy='" + ClsFunction.code_dy + "'   order by Id");


            if (dt.Rows.Count > 0)
            {
                // Codes 0–3 are mapped; other values keep their digits.
                for (int i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    if (dt.Rows[i][2].ToString().Trim() == "0") dt.Rows[i][2] = "وانت، نیسان، تریلی با تراکتور";
                    if (dt.Rows[i][2].ToString().Trim() == "1") dt.Rows[i][2] = "خاور، کمپرسی تک";
                    if (dt.Rows[i][2].ToString().Trim() == "2") dt.Rows[i][2] = "کمپرسی ده چرخ و بالاتر";
                    if (dt.Rows[i][2].ToString().Trim() == "3") dt.Rows[i][2] = "تن";
                }
            }
            try
            {
                DgJT.DataSource = null;
            }
            catch { }
            DgJT.DataSource = dt;
            DgJT.RootTable.SortKeys.Clear();
            DgJT.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            if (dgcount == 1)
            {
                try
                {
                    DgJT.Row = (DgJT.RowCount - 1);
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgJT.Row = -3;
                }
                catch { }
            }
        }

        /// <summary>
        /// Rebuilds the levy-type combo for the village code prefix, hides the detail tabs and the
        /// year checkbox, resets the id box and reloads the levy list into Dg.
        /// </summary>
        public void Resetarzesh()
        {
            DataTable dt = new DataTable();

            // There are three item lists: prefix 26, prefix 04, and all others. The same index
            // names different items under different prefixes. For example, "مبالغ فعالیت و حرفه"
            // is index 2 for 04 but index 5 in the other two lists.
            if (ClsFunction.code_dy.Substring(0, 2) != "26")
            {
                // Clearing first keeps repeated calls from appending a second copy of the items.
                Co1.Items.Clear();
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    Co1.Items.Add("حصار کشی");
                    Co1.Items.Add("عوارض صدور پروانه ساختمان ");
                    Co1.Items.Add("مبالغ فعالیت و حرفه");
                    Co1.Items.Add("ضریب تابلوهای تبلیغاتی");
                    Co1.Items.Add("کرایه ماشین آلات");
                    Co1.Items.Add("تفکیک عرصه");
                    Co1.Items.Add("عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی");
                    Co1.Items.Add("عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی");
                    Co1.Items.Add("عوارض مستحدثات واقع در محوطه املاک (آلاچیق، پارکینگ مسقف، استخر)");
                    Co1.Items.Add("عوارض صدور مجوز احداث و نصب تاسیسات روستایی ( دکلها ، تجهیزات و آنتن های مخابراتی ، ترانسفورماتور ها و نظائر آنها )");
                    Co1.Items.Add("قطع درختان");
                }
                else
                {
                    Co1.Items.Add("حصار کشی");
                    Co1.Items.Add("عوارض صدور پروانه ساختمان ");
                    Co1.Items.Add("آتش نشانی");
                    Co1.Items.Add("کارمزد پروانه المثنی");
                    Co1.Items.Add("تغییر کاربری اراضی");
                    Co1.Items.Add("مبالغ فعالیت و حرفه");
                    Co1.Items.Add("ضریب تابلوهای تبلیغاتی");
                    Co1.Items.Add("کرایه ماشین آلات");
                    Co1.Items.Add("جریمه تخلیه نخاله");
                    // This empty entry takes index 9, so "تفکیک عرصه" sits at index 10 here, as it
                    // does in the prefix-26 list. From index 11 on, the two lists differ.
                    Co1.Items.Add("");
                    Co1.Items.Add("تفکیک عرصه");
                    Co1.Items.Add("عوارض فعالیت های فصلی و دائم");
                    Co1.Items.Add("عوارض الحاق به محدوده روستا");
                }


            }else{
                Co1.Items.Clear();

                Co1.Items.Add("حصار کشی");
                Co1.Items.Add("عوارض صدور پروانه ساختمان ");
                Co1.Items.Add("آتش نشانی");
                Co1.Items.Add("کارمزد پروانه المثنی");
                Co1.Items.Add("تغییر کاربری اراضی");
                Co1.Items.Add("مبالغ فعالیت و حرفه");
                Co1.Items.Add("ضریب تابلوهای تبلیغاتی");
                Co1.Items.Add("کرایه ماشین آلات");
                Co1.Items.Add("جریمه تخلیه نخاله");
                Co1.Items.Add("قطع درختان");
                Co1.Items.Add("تفکیک عرصه");
                Co1.Items.Add("حفاری");
                Co1.Items.Add("عوارض فعالیت های فصلی و دائم");
                Co1.Items.Add("عوارض الحاق به محدوده روستا");
            }
            // Every tab listed here starts hidden after a reset, together with the ChSal year
            // checkbox. While ChSal stays hidden, its checked state still decides whether the
            // DgshowX queries apply the year clause.
            tabItem5.Visible = false;
            tabItem4.Visible = false;
            tabItem8.Visible = false;
            tabItem10.Visible = false;
            tabItem12.Visible = false;
            tabItem13.Visible = false;
            tabItem16.Visible = false;
            tabItem18.Visible = false;
            tabItem19.Visible = false;
            ChSal.Visible = false;
            tabItem22.Visible = false;
            tabItem23.Visible = false;
            tabItem24.Visible = false;
            tabItem28.Visible = false;
            tabItem29.Visible = false;
            tabItem32.Visible = false;
            tabItem34.Visible = false;
            tabItem36.Visible = false;


            try { Dg.RootTable.FilterCondition = null; }
            catch { }
            TDeh.Text = ClsFunction.Name_dy;
            // Index 0 exists in every branch, since each list begins with the same first item.
            Co1.SelectedIndex = 0;
            // The space-then-empty assignment ensures TId raises a change even when it was already
            // empty; TId is also re-enabled for typing a new entry.
            TId.Text = " ";
            TId.Text = "";
            TId.Enabled = true; 
            DgshowArzesh();
            Dg.Enabled = true;
            NewButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveButton.Enabled = true;
            // Unlike the other resets, which make tab 0 visible, this one hides tab 1.
            tab1.Tabs[1].Visible = false;
            TName.Focus();
        }

        #endregion
        #region arzesh

       
        #endregion
        #region daftarche

        DataTable dtr = new DataTable();
        #endregion
        public string Sharh_save_deleteArzesh = "";
        public string Sharh_save_deleteDaftarche = "";
        DataTable dtr2 = new DataTable();
        public int lengh = 0;
    }

}
