/*
 * Loads, prices and locks fee records of type 20 (Noe='20') on a Windows Forms screen. Entering an
 * id in TId20 rebuilds the category grid for the land use in Co1_20. It then either fills the form
 * from the saved master row and its ordered area rows and locks it, or resets the form for a new
 * entry. BtnMohasebe20_Click prices each grid row from a dated base price and the category's Zarib
 * and Darsad, adds the other fee fields, and subtracts TMT20 to give TMabkol20. Saved area rows
 * are written back into the grid by position, so the category query and the saved rows must keep
 * the same order.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using fensaro;
using Control = System.Windows.Forms.Control;
using DataTable = System.Data.DataTable;
using DevComponents.DotNetBar.Controls;
using DevComponents.DotNetBar;
using Fensaro;


namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        #region



        /// <summary>
        /// Reacts to every change of the id text. The grid is always rebuilt from the categories of
        /// the current land use, then the id decides between showing a saved record read-only and
        /// preparing an empty, editable one.
        /// </summary>
        private void TId20_TextChanged(object sender, EventArgs e)
        {
            // The grid is refilled before any saved record is read, so the saved area rows below
            // have rows to land in. Each row starts as (position, category, 0 area, 0 fee).
            dataGridView5.Rows.Clear();
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "  SELECT Tabage" +
                               "  FROM   Table_ER_ZarayebParvaneQ " +
                               "  where  code_dy='" + ClsFunction.code_dy + "' and Karbari='" + Co1_20.SelectedIndex + "' " +
                               "order by Id ");
            if (dt.Rows.Count > 0)
            {
                for (int i = 0; i < dt.Rows.Count; i++)
                {
                    dataGridView5.Rows.Add(i, dt.Rows[i]["Tabage"].ToString().Trim(), 0, 0);

                }
            }

            // Setting Text from "0" to "" raises TextChanged again. That second pass sees an empty
            // id, takes the else branch, queries Id='' and, finding nothing, resets the form for a
            // new record.
            if (TId20.Text.Trim() == "0")
            {
                TId20.Text = "";
            }
            else
            {
                TAvarez.ReadOnly = true;
                DataTable dtm = new DataTable();
                // The master row goes into the form-level dtr rather than a local table, so it
                // stays readable after this handler returns. Quotes in the typed id are doubled
                // before it is put in the SQL text.
                dtr = ClsFunction.FunQry(false, "  select  code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,          TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2   from Table_AR_MohasebeFardiParvane where  Noe='20' and   Id='" + TId20.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dtr.Rows.Count > 0)
                {
                    // The saved land use goes back into the combo first; a different one raises
                    // Co1_20_SelectedIndexChanged, which rebuilds the grid for its categories.
                    Co1_20.SelectedIndex = Convert.ToInt32(dtr.Rows[0]["Co1_2"].ToString());
                    // Saved area and fee rows come back ordered by R. That order must match the
                    // grid's category order, because the loop below pairs them by index only.
                    dtm = ClsFunction.FunQry(false, "  SELECT       Masahat, MPRBazSh " +
                                     " FROM            Table_AR_MohasebeFardiParvaneM  where   NoeA='20' and   Id='" + TId20.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "'  ORDER BY R ");
                    if (dtm.Rows.Count > 0)
                    {
                        // Row i of the saved data fills grid row i. If there are more saved rows
                        // than categories for this land use, indexing the grid throws.
                        for (int i = 0; i <= dtm.Rows.Count - 1; i++)
                        {
                            dataGridView5.Rows[i].Cells[2].Value = ClsFunction.Val(dtm.Rows[i][0].ToString());
                            dataGridView5.Rows[i].Cells[3].Value = ClsFunction.Val(dtm.Rows[i][1].ToString());
                        }
                    }
                    // Both numeric columns are locked, so a loaded record cannot be re-priced
                    // through the grid until something makes column 2 editable again.
                    dataGridView5.Columns[2].ReadOnly = true;
                    dataGridView5.Columns[3].ReadOnly = true;

                    // Ids are read from the first master row and the displayed values from the
                    // last one. With a single matching row they are the same row.
                    CZavabet20.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["CoZavabet"].ToString());
                    ChSaken20.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TShSabti20.Tag = dtr.Rows[0]["CodeKhanevar"].ToString();

                    TNameShakhash20.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh20 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar20 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash20.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TShSabti20.Text = dtr.Rows[dtr.Rows.Count - 1]["TShSabti"].ToString();

                    TDate20.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay20.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    TMasahatK20.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    TArzeMabar20.Text = dtr.Rows[dtr.Rows.Count - 1]["TArzeMabar"].ToString();


                    TSumAvarez20.Text = dtr.Rows[dtr.Rows.Count - 1]["TSumAvarez"].ToString();
                    TAvarezFazayeSabz20.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezFazayeSabz"].ToString();
                    TAvarezAtash20.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezAtash"].ToString();
                    TAvarezKarshenasi20.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezKarshenasi"].ToString();
                    TMabAvarez20.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT20.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT20.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol20.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh20.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    // With no Shart_T column in the result, or an empty value, the discount combo
                    // falls back to index 3, the same default a new record gets.
                    if (!dtr.Columns.Contains("Shart_T") || dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif20.SelectedIndex = 3;
                    }
                    else { comboTakhfif20.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString()); }


                    // Every input and both calculation buttons are disabled for a loaded record.
                    // Only EditButton and the two tool-strip buttons stay usable, and TId20 is
                    // disabled too.
                    comboTakhfif20.Enabled = false;
                    TNameShakhash20.Enabled = false;
                    TShSabti20.Enabled = false;
                    Co1_20.Enabled = false;
                    TDate20.Enabled = false;
                    MohatPay20.Enabled = false;
                    TMasahatK20.Enabled = false;
                    TArzeMabar20.Enabled = false;
                    CZavabet20.Enabled = false;
                    ChSaken20.Enabled = false;
                    TSumAvarez20.Enabled = false;
                    TAvarezFazayeSabz20.Enabled = false;
                    TAvarezAtash20.Enabled = false;
                    TAvarezKarshenasi20.Enabled = false;
                    TMabAvarez20.Enabled = false;
                    TDT20.Enabled = false;
                    TMT20.Enabled = false;
                    TMabkol20.Enabled = false;
                    TSharh20.Enabled = false;
                    BtnMohasebe20.Enabled = false;
                    BtnDel20.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId20.Enabled = false;
                }
                else
                {
                    // No saved record has this id, so the person and household ids are reset to
                    // "0" and the form is set up for a new entry under the same id.
                    CodeKhanevar20 = "0";
                    IdShaksh20 = "0";

                    TNameShakhash20.Text = "";
                    TNameShakhash20.Tag = "";
                    TSharh20.Text = "";

                    DataTable dtb = new DataTable();
                    // The bank name and shobe.fax come from the first enabled branch (En = 1). It
                    // must be one whose code_a, code_sha, code_b1, code_da and code_dy, trimmed
                    // and joined with '/', equal ClsFunction.code_dy.
                    dtb = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy + "'  and    (shobe.En = 1) ");
                    if (dtb.Rows.Count > 0)
                    {
                        TSharh20.Text = "واریز به شماره حساب " + dtb.Rows[0][1].ToString().Trim() + " بانک " + dtb.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                    }

                    // For a new record, areas in column 2 are typed in by the user. Column 3 stays
                    // read-only because BtnMohasebe20_Click writes the fees there.
                    dataGridView5.Columns[2].ReadOnly = false;
                    dataGridView5.Columns[3].ReadOnly = true;

                    // Both the record date and the payment deadline start at set_data.date_roze.
                    TDate20.Text = set_data.date_roze;
                    MohatPay20.Text = set_data.date_roze;
                    TNameShakhash20.Clear();
                    TShSabti20.Clear();
                    Co1_20.SelectedIndex = 0;
                    TMasahatK20.Clear();
                    TArzeMabar20.Clear();
                    CZavabet20.SelectedIndex = 0;
                    ChSaken20.Checked = false;
                    TSumAvarez20.Clear();
                    TAvarezFazayeSabz20.Clear();
                    TAvarezAtash20.Clear();
                    TAvarezKarshenasi20.Clear();
                    TMabAvarez20.Clear();
                    TDT20.Clear();
                    TMT20.Clear();
                    TMabkol20.Clear();
                    TSharh20.Clear();

                    // The discount combo defaults to index 3. The fee and total boxes stay
                    // disabled because they are only filled by the calculation.
                    comboTakhfif20.Enabled = true;
                    comboTakhfif20.SelectedIndex = 3;
                    BtnMohasebe20.Enabled = true;
                    BtnDel20.Enabled = true;
                    BtnMohasebe2.Enabled = true;
                    buttonX1.Enabled = true;
                    TNameShakhash20.Enabled = true;
                    TShSabti20.Enabled = true;
                    Co1_20.Enabled = true;
                    TDate20.Enabled = true;
                    MohatPay20.Enabled = true;
                    TMasahatK20.Enabled = true;
                    TArzeMabar20.Enabled = true;
                    CZavabet20.Enabled = true;
                    ChSaken20.Enabled = true;
                    TSumAvarez20.Enabled = false;
                    TAvarezFazayeSabz20.Enabled = false;
                    TAvarezAtash20.Enabled = false;
                    TAvarezKarshenasi20.Enabled = false;
                    TMabAvarez20.Enabled = false;
                    TDT20.Enabled = false;
                    TMT20.Enabled = false;
                    TMabkol20.Enabled = false;
                    TSharh20.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = false;
                    toolStripButton3.Enabled = false;
                    TId20.Enabled = true;

                }
                // Both branches end by copying the total, id, person id and deadline into form
                // fields. For a new record these are the cleared total (""), the typed id, "0" and
                // today's date.
                Mablagh_Kol = TMabkol20.Text.Trim();
                IdAvarez = TId20.Text.Trim();
                Idfard = IdShaksh20;
                MohlateEgdam = MohatPay20.Text;
            }
        }
        /// <summary>
        /// Prices every grid row and fills in the totals. Any exception, such as a failed lookup
        /// or a bad number, is shown to the user in a message.
        /// </summary>
        private void BtnMohasebe20_Click(object sender, EventArgs e)
        {
            try
            {
                DataTable dt = new DataTable();
                DataTable dtA = new DataTable();

                double sumA = 0;

                string Noe = "0";



                double mab = 0;

                // The land-use index is folded into three price groups. Indexes 0 and 1 map to Noe
                // "0", index 2 to "1", and anything above 2 to "2".
                if (Co1_20.SelectedIndex < 2) Noe = "0";
                if (Co1_20.SelectedIndex == 2) Noe = "1";
                if (Co1_20.SelectedIndex > 2) Noe = "2";
                // Quotes in the date and width are doubled once here, and these escaped copies are
                // reused in every query below.
                string date = TDate20.Text.Replace("'", "''");
                string arzeMabar = TArzeMabar20.Text.Replace("'", "''");
                // The base price is the row for this price group whose DateAs..DateTa range covers
                // the date, with an empty DateTa meaning open-ended. ORDER BY Id DESC makes the
                // highest Id win when ranges overlap.
                dt = ClsFunction.FunQry(false, " select Mab, TAsArzMabar, TTaArzMabar, TZaArzMabar, TAsArzMabar2, TTaArzMabar2, TZaArzMabar2 from Table_ER_ArzeshMamelat where " +
                      "       code_dy='" + ClsFunction.code_dy + "'  and    Noe='" + Noe + "'   and    DateAs <='" + date + "'  and  (DateTa >='" + date + "' or DateTa='')  ORDER BY   Id DESC  ");
                // With no matching base price, mab is 0, so every row fee below also comes out 0.
                if (dt.Rows.Count > 0) mab = ClsFunction.Val(dt.Rows[0]["Mab"].ToString().Trim());
                else mab = 0;

                dtA = new DataTable();
                double z = 0;
                // One lookup per grid row. A row whose area cell is null makes ToString throw, and
                // the catch shows the message instead of finishing the totals.
                for (int i = 0; i < dataGridView5.Rows.Count; i++)
                {
                    // The coefficient row must match the category text, IdZ '2', a width range
                    // containing TArzeMabar20, and a date range containing TDate20. The first row
                    // after ordering, the highest Id, is used.
                    dtA = ClsFunction.FunQry(false, "select Darsad, Zarib from    Table_ER_ZarayebParvaneQ where  code_dy='" + ClsFunction.code_dy + "' and Tabage=N'" + dataGridView5.Rows[i].Cells[1].Value.ToString().Trim().Replace("'", "''") + "' and  IdZ='2' and ArzeMabarAz <='" + arzeMabar + "'  and  ArzeMabarTa >='" + arzeMabar + "'  and    DateAs <='" + date + "'  and  (DateTa >='" + date + "' or DateTa='')  ORDER BY  IdZ DESC , Id DESC");
                    if (dtA.Rows.Count > 0)
                    {
                        // Darsad is a percentage. For example, Darsad 50 gives 0.5.
                        double darsad = ClsFunction.Val(dtA.Rows[0]["Darsad"].ToString().Trim()) / 100;
                        double zarib = ClsFunction.Val(dtA.Rows[0]["Zarib"].ToString().Trim());
                        double MAsahat = ClsFunction.Val(dataGridView5.Rows[i].Cells[2].Value.ToString());
                        // With mab 1000, area 120, Zarib 2 and Darsad 50, the fee is 1000 × 120 ×
                        // 2 × 0.5 = 120000. Math.Round uses round-half-to-even, so 2.5 becomes 2
                        // and 3.5 becomes 4.
                        z = Math.Round(mab * MAsahat * zarib * darsad);
                        dataGridView5.Rows[i].Cells[3].Value = z;
                    }
                    else
                    {
                        // A category with no coefficient row in range gets a 0 fee. z is reset so
                        // the previous row's value is not added again.
                        dataGridView5.Rows[i].Cells[3].Value = 0;
                        z = 0;
                    }
                    sumA += z;
                }


                // The grid total and the results of mohasebe2AvarezFs and mohasebe2Kar, both
                // priced from the record date, fill their boxes. The sum below reads these boxes
                // back.
                TSumAvarez20.Text = sumA.ToString();
                TAvarezFazayeSabz20.Text = mohasebe2AvarezFs(TDate20.Text).ToString();
                TAvarezKarshenasi20.Text = mohasebe2Kar(TDate20.Text).ToString();

                DataTable dtat = new DataTable();
                string filter2 = "";
                // The fire band must cover the date and have an upper area bound TMasahatTaA at
                // least TMasahatK20. CoKA is '0' for land-use indexes 0 and 1 and '1' otherwise.
                filter2 = "  and  TDateAsA<='" + date + "'  and  TDateTaA>='" + date + "' and TMasahatTaA>='" + ClsFunction.Val(TMasahatK20.Text) + "'   ";
                if (Co1_20.SelectedIndex < 2) filter2 += " and CoKA='0' ";
                else filter2 += "  and CoKA='1'  ";
                // Sorting by TMasahatTaA ascending picks the smallest band that still covers the
                // area. For example, with bands up to 100, 300 and 500 and an area of 250, the 300
                // band is used.
                dtat = ClsFunction.FunQry(false, "select TMabAt  from    Table_ER_ZarayebListAtash  where    code_dy='" + ClsFunction.code_dy + "' and IdZ='3'   " + filter2 + "  ORDER BY TMasahatTaA   ");
                // If no fire band matches, the fire fee is 0.
                if (dtat.Rows.Count > 0) TAvarezAtash20.Text = ClsFunction.Val(dtat.Rows[0][0].ToString()).ToString();
                else TAvarezAtash20.Text = "0";
                // TMabAvarez20 is the sum of the four fee boxes. For example, 120000 + 5000 + 3000
                // + 2000 = 130000.
                TMabAvarez20.Text = (ClsFunction.Val(TSumAvarez20.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz20.Text.Trim()) + ClsFunction.Val(TAvarezAtash20.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi20.Text.Trim())).ToString();
                // TMabkol20 is that sum minus TMT20. With 130000 and TMT20 10000, the total is
                // 120000. An empty TMT20 is passed through ClsFunction.Val like the other boxes.
                TMabkol20.Text = (ClsFunction.Val(TMabAvarez20.Text.Trim()) - ClsFunction.Val(TMT20.Text)).ToString();
            }
            catch (Exception ex)
            { FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign); }
        }
        /// <summary>
        /// Any finished cell edit reprices the whole grid and all totals, so a changed area is
        /// reflected immediately.
        /// </summary>
        private void dataGridView5_CellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            // Null sender and arguments are passed because the click handler reads neither.
            BtnMohasebe20_Click(null, null);
        }

        /// <summary>
        /// Runs when the land use changes. It rebuilds the grid for the new categories, and
        /// whenever the id is not "0" it also puts the form back into new-entry state.
        /// </summary>
        private void Co1_20_SelectedIndexChanged(object sender, EventArgs e)
        {
            dataGridView5.Rows.Clear();
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "  SELECT Tabage" +
                               "  FROM   Table_ER_ZarayebParvaneQ " +
                               "  where  code_dy='" + ClsFunction.code_dy + "' and Karbari='" + Co1_20.SelectedIndex + "' " +
                               "order by Id ");
            if (dt.Rows.Count > 0)
            {
                for (int i = 0; i < dt.Rows.Count; i++)
                {
                    dataGridView5.Rows.Add(i, dt.Rows[i]["Tabage"].ToString().Trim(), 0, 0);

                }
            }

            // As in TId20_TextChanged, turning "0" into "" raises TextChanged, which runs the full
            // load-or-reset logic for an empty id.
            if (TId20.Text.Trim() == "0")
            {
                TId20.Text = "";
            }
            else
            {
                DataTable dtm = new DataTable();

                // Saved areas for this id are laid back into the new grid by position. If the land
                // use changed, they now sit beside a different list of categories.
                dtm = ClsFunction.FunQry(false, "  SELECT       Masahat, MPRBazSh " +
                                     " FROM            Table_AR_MohasebeFardiParvaneM  where   NoeA='20'  and   Id='" + TId20.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "'  ORDER BY R ");
                if (dtm.Rows.Count > 0)
                {
                    for (int i = 0; i <= dtm.Rows.Count - 1; i++)
                    {
                        dataGridView5.Rows[i].Cells[2].Value = ClsFunction.Val(dtm.Rows[i][0].ToString());
                        dataGridView5.Rows[i].Cells[3].Value = ClsFunction.Val(dtm.Rows[i][1].ToString());
                    }
                }







                // From here on, the form is reset exactly as for a new record, apart from the
                // land-use combo and the discount combo, which keep their current values.
                CodeKhanevar20 = "0";
                IdShaksh20 = "0";

                TNameShakhash20.Text = "";
                TNameShakhash20.Tag = "";
                TSharh20.Text = "";

                DataTable dtb = new DataTable();
                dtb = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy + "'  and    (shobe.En = 1) ");
                if (dtb.Rows.Count > 0)
                {
                    TSharh20.Text = "واریز به شماره حساب " + dtb.Rows[0][1].ToString().Trim() + " بانک " + dtb.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                }

                // The area column is made editable again even if a loaded record had locked it, so
                // the user can re-enter areas for the new categories.
                dataGridView5.Columns[2].ReadOnly = false;
                dataGridView5.Columns[3].ReadOnly = true;

                TDate20.Text = set_data.date_roze;
                MohatPay20.Text = set_data.date_roze;
                TNameShakhash20.Clear();
                TShSabti20.Clear();
                TMasahatK20.Clear();
                TArzeMabar20.Clear();
                CZavabet20.SelectedIndex = 0;
                ChSaken20.Checked = false;
                TSumAvarez20.Clear();
                TAvarezFazayeSabz20.Clear();
                TAvarezAtash20.Clear();
                TAvarezKarshenasi20.Clear();
                TMabAvarez20.Clear();
                TDT20.Clear();
                TMT20.Clear();
                TMabkol20.Clear();
                TSharh20.Clear();

                BtnMohasebe2.Enabled = true;
                buttonX1.Enabled = true;
                TNameShakhash20.Enabled = true;
                TShSabti20.Enabled = true;
                Co1_20.Enabled = true;
                TDate20.Enabled = true;
                MohatPay20.Enabled = true;
                TMasahatK20.Enabled = true;
                TArzeMabar20.Enabled = true;
                CZavabet20.Enabled = true;
                ChSaken20.Enabled = true;
                TSumAvarez20.Enabled = false;
                TAvarezFazayeSabz20.Enabled = false;
                TAvarezAtash20.Enabled = false;
                TAvarezKarshenasi20.Enabled = false;
                TMabAvarez20.Enabled = false;
                TDT20.Enabled = false;
                TMT20.Enabled = false;
                TMabkol20.Enabled = false;
                TSharh20.Enabled = true;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                toolStripButton1.Enabled = false;
                toolStripButton3.Enabled = false;
                TId20.Enabled = true;
            }
        }
        #endregion

        /// <summary>
        /// On load, Co1_21 gets an aqua background and ChSal starts checked.
        /// </summary>
        private void Frm_AR_MohasebeFardi_Load(object sender, EventArgs e)
        {
            Co1_21.BackColor = Color.Aqua;
            ChSal.Checked = true;
        }

        private void PrintToolStripButton_Click(object sender, EventArgs e)
        {

        }


    }
}
