/*
 * Three TextChanged handlers load or reset the form's tabs for record kinds 17, 18 and 19 (the Noe
 * column). Each looks up header rows in Table_AR_MohasebeFardiParvane by kind, typed id and
 * ClsFunction.code_dy. When a row is found, the tab shows it locked, with Edit on and Save off.
 * When none is found, the tab is reset to an editable new record, and its description is filled
 * from the enabled bank branch. Only the kind 17 handler also loads detail rows from
 * Table_AR_MohasebeFardiParvaneD into dataGridView4. All three write the shared dtr, TAvarez,
 * TZirBana, the toolbar buttons and the form-wide Mablagh_Kol, IdAvarez, Idfard and MohlateEgdam,
 * so whichever handler ran last decides those values.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace Bravara {
    public partial class Frm_AR_MohasebeFardi : Form {
        /// <summary>
        /// Runs whenever TId17 changes. A typed "0" is replaced by an empty box. Setting Text
        /// raises TextChanged again, and that second run goes on with an empty id, which is looked
        /// up like any other id.
        /// </summary>
        private void TId17_TextChanged(object sender, EventArgs e) {
            if (TId17.Text.Trim() == "0") {
                TId17.Text = "";
            }
            else {
                // Set the same way by all three handlers before the lookup, whatever its result.
                TAvarez.ReadOnly = true;

                // Clearing first means both branches start from an empty grid: the found branch
                // refills it from the detail table, and the new branch adds one blank row.
                dataGridView4.Rows.Clear();
                // Single quotes in the typed id and in code_dy are doubled so they stay inside the
                // SQL string literals. The result goes into the form-level dtr, which the 18 and
                // 19 handlers overwrite too.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='17' and   Id='" + TId17.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'");

                // Any matching header row means an existing record, shown read-only. No row means
                // a new record is started.
                if (dtr.Rows.Count > 0) {
                    DataTable dt_deatail = new DataTable();
                    // Detail rows are matched by Id and code_dy only, without Noe, and are ordered
                    // by R so the grid keeps their stored order.
                    dt_deatail = ClsFunction.FunQry(false, "  SELECT        Mohitbon, Tedad, BedoneMojavez, MabAvarez, MabJarime  FROM            Table_AR_MohasebeFardiParvaneD  where      Id='" + TId17.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'  ORDER BY R ");


                    if (dt_deatail.Rows.Count > 0) {
                        for (int i = 0; i <= dt_deatail.Rows.Count - 1; i++) {
                            // Columns are a running number from 1, then Mohitbon, Tedad,
                            // BedoneMojavez as a bool, MabAvarez, MabJarime, and last the sum of
                            // the two amounts after ClsFunction.Val. For example, MabAvarez 1500
                            // and MabJarime 300 put 1800 in the last column. BedoneMojavez goes
                            // through Convert.ToBoolean, which throws on DBNull.
                            dataGridView4.Rows.Add(i + 1, ClsFunction.Val(dt_deatail.Rows[i][0].ToString()), ClsFunction.Val(dt_deatail.Rows[i][1].ToString()), Convert.ToBoolean(dt_deatail.Rows[i][2]), ClsFunction.Val(dt_deatail.Rows[i][3].ToString()), ClsFunction.Val(dt_deatail.Rows[i][4].ToString()), ClsFunction.Val(dt_deatail.Rows[i][3].ToString()) + ClsFunction.Val(dt_deatail.Rows[i][4].ToString()));
                        }
                    }
                    // View mode locks grid columns 1 to 5. Column 0 and the sum column 6 keep
                    // whatever ReadOnly setting they already had.
                    dataGridView4.Columns[1].ReadOnly = true;
                    dataGridView4.Columns[2].ReadOnly = true;
                    dataGridView4.Columns[3].ReadOnly = true;
                    dataGridView4.Columns[4].ReadOnly = true;
                    dataGridView4.Columns[5].ReadOnly = true;

                    // Most shown values come from the last header row, while IdShaksh and
                    // CodeKhanevar come from the first. With a single row, both are the same row.
                    ChSaken17.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    // The person id is kept both in the name box's Tag and in IdShaksh17.
                    // IdShaksh17 is the one copied into Idfard at the end of the handler.
                    TNameShakhash17.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh17 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar17 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash17.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TDate17.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay17.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    TMabAvarez17.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT17.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT17.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol17.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh17.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();

                    // An empty Shart_T selects item 3, the same default a new record gets.
                    // Otherwise the stored text is parsed as the item index, so "1" selects item
                    // 1. Non-numeric text makes Convert.ToInt32 throw, and an index outside the
                    // list makes SelectedIndex throw.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "") {
                        comboTakhfif17.SelectedIndex = 3;
                    }
                    else {
                        comboTakhfif17.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }

                    // Every kind 17 input and the compute and delete buttons are disabled.
                    // TZirBana, shared with the other two tabs, is disabled as well.
                    comboTakhfif17.Enabled = false;
                    TNameShakhash17.Enabled = false;
                    TDate17.Enabled = false;
                    MohatPay17.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken17.Enabled = false;
                    TMabAvarez17.Enabled = false;
                    TDT17.Enabled = false;
                    TMT17.Enabled = false;
                    TMabkol17.Enabled = false;
                    TSharh17.Enabled = false;
                    BtnMohasebe17.Enabled = false;
                    BtnDel17.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;

                    // Locking TId17 stops further typing from firing this handler while the loaded
                    // record is shown.
                    TId17.Enabled = false;
                }
                else {
                    // One placeholder row numbered 1, with zero amounts and an unchecked flag,
                    // gives the user a row to fill in.
                    dataGridView4.Rows.Add(1, 0, 0, false, 0, 0, 0);
                    ChSaken17.Checked = false;
                    TNameShakhash17.Tag = "";
                    IdShaksh17 = "";
                    TNameShakhash17.Text = "";
                    // TDate17 and MohatPay17 both default to Fensaro.set_data.date_roze.
                    TDate17.Text = Fensaro.set_data.date_roze;
                    MohatPay17.Text = Fensaro.set_data.date_roze;

                    // Columns 1 to 3 become editable. Columns 4 and 5 follow ChSaken17, which was
                    // unchecked just above, so at this point they end up read-only.
                    dataGridView4.Columns[1].ReadOnly = false;
                    dataGridView4.Columns[2].ReadOnly = false;
                    dataGridView4.Columns[3].ReadOnly = false;
                    if (ChSaken17.Checked) {
                        dataGridView4.Columns[4].ReadOnly = false;
                        dataGridView4.Columns[5].ReadOnly = false;
                    }
                    else {
                        dataGridView4.Columns[4].ReadOnly = true;
                        dataGridView4.Columns[5].ReadOnly = true;
                    }
                    // These computed boxes are emptied, and below they stay disabled so the user
                    // cannot type into them.
                    TMabAvarez17.Text = "";
                    TDT17.Text = "";
                    TMT17.Text = "";
                    TMabkol17.Text = "";
                    TSharh17.Text = "";

                    // The combo goes back to item 3, the same index an empty Shart_T gives a
                    // loaded record.
                    comboTakhfif17.Enabled = true;
                    comboTakhfif17.SelectedIndex = 3;
                    TNameShakhash17.Enabled = true;
                    TDate17.Enabled = true;
                    MohatPay17.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken17.Enabled = true;
                    
                    // Amount, TDT, TMT and total stay disabled. The description, compute, delete
                    // and Save become available, and Edit is turned off.
                    TMabAvarez17.Enabled = false;
                    TDT17.Enabled = false;
                    TMT17.Enabled = false;
                    TMabkol17.Enabled = false;
                    TSharh17.Enabled = true;
                    BtnMohasebe17.Enabled = true;
                    BtnDel17.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;

                    TId17.Enabled = true;
                    // ChSakenClik17 runs only after the check box is cleared and the controls are
                    // enabled, so it sees the new-record state.
                    ChSakenClik17();
                    DataTable dt = new DataTable();

                    // The bank row is found by joining bank and shobe on five code pairs. The
                    // trimmed shobe codes, joined with slashes, are compared with
                    // ClsFunction.code_dy, and only branches with En = 1 count. For example, codes
                    // 1, 2, 3, 4 and 5 match a code_dy of "1/2/3/4/5".
                    dt = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy.Replace("'", "''") + "'  and    (shobe.En = 1) ");

               
                    // Only the first row is used, and with no match TSharh17 stays empty. The text
                    // puts shobe.fax (column 1) after the fixed lead-in, then the bank name
                    // (column 0), then ClsFunction.Name_dy.
                    if (dt.Rows.Count > 0)
                        TSharh17.Text = "واریز به شماره حساب " + dt.Rows[0][1].ToString().Trim() + " بانک " + dt.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                }
                // Setting CurrentCell to null removes the grid's current cell. Any exception from
                // it is swallowed so the shared fields below are still set.
                try {
                    dataGridView4.CurrentCell = null;
                }
                catch { }
                // Runs in both branches and replaces whatever the 18 or 19 handler left in these
                // form-wide fields. For a new record, Mablagh_Kol and Idfard come out empty.
                Mablagh_Kol = TMabkol17.Text.Trim();
                IdAvarez = TId17.Text.Trim();
                Idfard = IdShaksh17;
                MohlateEgdam = MohatPay17.Text;
                
            }
        }
        /// <summary>
        /// Follows the kind 17 flow for Noe 18, without a detail grid. It also fills Co1_18,
        /// TMasahatArse from TArzeMabar, Arzesh_Karshenasi from TAvarezKarshenasi, and TShSabti18.
        /// </summary>
        private void TId18_TextChanged(object sender, EventArgs e) {
            if (TId18.Text.Trim() == "0") {
                TId18.Text = "";
            }
            else {
                TAvarez.ReadOnly = true;

                // IdPI takes the trimmed id before the lookup, so it changes even for a new or
                // empty id. Neither of the other two handlers sets it.
                IdPI = TId18.Text.Trim();

                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='18' and   Id='" + TId18.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'");

                if (dtr.Rows.Count > 0) {
                    // The household code is read from the first row. It is stored in
                    // Idkhanevade, CodeKhanevar18 and TShSabti18.Tag, while the TShSabti18 text
                    // comes from the last row.
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    // Co1_2 from the first row is parsed as a 16-bit number and used as the item
                    // index. A value outside Co1_18's items makes SelectedIndex throw.
                    Co1_18.SelectedIndex = (short)Convert.ToInt16(dtr.Rows[0]["Co1_2"].ToString());
                    ChSaken18.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TNameShakhash18.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh18 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar18 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash18.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TDate18.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay18.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    TMasahatArse.Text = dtr.Rows[dtr.Rows.Count - 1]["TArzeMabar"].ToString();
                   
                    Arzesh_Karshenasi.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezKarshenasi"].ToString();
                    TMabAvarez18.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT18.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT18.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol18.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh18.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TShSabti18.Tag = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TShSabti18.Text = dtr.Rows[dtr.Rows.Count - 1]["TShSabti"].ToString();
                    
                    // Same Shart_T rule as kind 17: empty gives item 3, otherwise the parsed
                    // number is the index.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "") {
                        comboTakhfif18.SelectedIndex = 3;
                    }
                    else {
                        comboTakhfif18.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }
                    comboTakhfif18.Enabled = false;
                    // View mode locks the kind 18 inputs, including TShSabti18, Co1_18 and the
                    // shared TZirBana.
                    TMasahatArse.Enabled = false;
                    Arzesh_Karshenasi.Enabled = false;
                    TNameShakhash18.Enabled = false;
                    TDate18.Enabled = false;
                    MohatPay18.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken18.Enabled = false;
                    TShSabti18.Enabled = false;
                    Co1_18.Enabled = false;
                    TMabAvarez18.Enabled = false;
                    TDT18.Enabled = false;
                    TMT18.Enabled = false;
                    TMabkol18.Enabled = false;
                    TSharh18.Enabled = false;
                    BtnMohasebe18.Enabled = false;
                    BtnDel18.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;

                    TId18.Enabled = false;
                }
                else {
                    // A new record starts with Co1_18 at item 0. Idkhanevade, CodeKhanevar18 and
                    // TShSabti18.Tag are not reset in this branch and keep their earlier values.
                    Co1_18.SelectedIndex = 0;
                    ChSaken18.Checked = false;
                    TNameShakhash18.Tag = "";
                    IdShaksh18 = "";
                    TNameShakhash18.Text = "";
                    TDate18.Text = Fensaro.set_data.date_roze;
                    MohatPay18.Text = Fensaro.set_data.date_roze;
                    

                    TMasahatArse.Clear();
                    // TShSabti18 is emptied and enabled here. In view mode, by contrast, it is
                    // filled from the last row and locked.
                    TShSabti18.Clear();
                    TShSabti18.Enabled = true;
                    Arzesh_Karshenasi.Text = "";
                    TMabAvarez18.Text = "";
                    TDT18.Text = "";
                    TMT18.Text = "";
                    TMabkol18.Text = "";
                    TSharh18.Text = "";

                    comboTakhfif18.Enabled = true;
                    comboTakhfif18.SelectedIndex = 3;
                    TNameShakhash18.Enabled = true;
                    TDate18.Enabled = true;
                    MohatPay18.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken18.Enabled = true;
                    TMasahatArse.Enabled = true;
                    
                    Arzesh_Karshenasi.Enabled = true;
                    Co1_18.Enabled = true;
                    // As for kind 17, the computed amount and total boxes stay disabled while the
                    // inputs open up.
                    TMabAvarez18.Enabled = false;
                    TDT18.Enabled = false;
                    TMT18.Enabled = false;
                    TMabkol18.Enabled = false;
                    TSharh18.Enabled = true;
                    BtnMohasebe18.Enabled = true;
                    BtnDel18.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;

                    TId18.Enabled = true;

                    // ChSakenClik18 is called only after ChSaken18 is cleared and the controls are
                    // enabled.
                    ChSakenClik18();
                    DataTable dt = new DataTable();

                    // Same enabled-branch lookup as kind 17. Its first row, if any, builds
                    // TSharh18.
                    dt = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy.Replace("'", "''") + "'  and    (shobe.En = 1) ");

                    
                    if (dt.Rows.Count > 0)
                        TSharh18.Text = "واریز به شماره حساب " + dt.Rows[0][1].ToString().Trim() + " بانک " + dt.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                }

                // These shared fields now reflect the kind 18 tab until another of the three
                // handlers runs.
                Mablagh_Kol = TMabkol18.Text.Trim();
                IdAvarez = TId18.Text.Trim();
                Idfard = IdShaksh18;
                MohlateEgdam = MohatPay18.Text;

            }
        }
        /// <summary>
        /// Follows the kind 18 flow for Noe 19, but without IdPI or Idkhanevade. TMetrMorabe is
        /// filled from TArzeMabar, the same column kind 18 shows in TMasahatArse.
        /// </summary>
        private void TId19_TextChanged(object sender, EventArgs e) {
            if (TId19.Text.Trim() == "0") {
                TId19.Text = "";
            }
            else {
                TAvarez.ReadOnly = true;

                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='19' and   Id='" + TId19.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'");

                if (dtr.Rows.Count > 0) {
                    // As for kind 18, Co1_2 comes from the first row and must be a valid index of
                    // Co1_19.
                    Co1_19.SelectedIndex = (short)Convert.ToInt16(dtr.Rows[0]["Co1_2"].ToString());
                    ChSaken19.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TNameShakhash19.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh19 = dtr.Rows[0]["IdShaksh"].ToString();
                    // CodeKhanevar19 is taken from the first row. It is kept only in this field,
                    // with no Tag copy.
                    CodeKhanevar19 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash19.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TDate19.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay19.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    TMetrMorabe.Text = dtr.Rows[dtr.Rows.Count - 1]["TArzeMabar"].ToString();
                    TMabAvarez19.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT19.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT19.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol19.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh19.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();

                    // Same Shart_T rule: empty gives item 3, otherwise the stored number is the
                    // index.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "") {
                        comboTakhfif19.SelectedIndex = 3;
                    }
                    else {
                        comboTakhfif19.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }
                    // View mode locks the kind 19 inputs and the shared TZirBana, turns Save off
                    // and Edit on.
                    comboTakhfif19.Enabled = false;
                    TNameShakhash19.Enabled = false;
                    TMetrMorabe.Enabled = false;
                    TDate19.Enabled = false;
                    MohatPay19.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken19.Enabled = false;
                    Co1_19.Enabled = false;
                    TMabAvarez19.Enabled = false;
                    TDT19.Enabled = false;
                    TMT19.Enabled = false;
                    TMabkol19.Enabled = false;
                    TSharh19.Enabled = false;
                    BtnMohasebe19.Enabled = false;
                    BtnDel19.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;

                    TId19.Enabled = false;
                }
                else {
                    // New record: Co1_19 starts at item 0, both dates default to
                    // Fensaro.set_data.date_roze, and the amount and description boxes are
                    // emptied.
                    Co1_19.SelectedIndex = 0;
                    ChSaken19.Checked = false;
                    TNameShakhash19.Tag = "";
                    IdShaksh19 = "";
                    TNameShakhash19.Text = "";
                    TDate19.Text = Fensaro.set_data.date_roze;
                    MohatPay19.Text = Fensaro.set_data.date_roze;
                    TMabAvarez19.Text = "";
                    TDT19.Text = "";
                    TMT19.Text = "";
                    TMabkol19.Text = "";
                    TSharh19.Text = "";
                    TMetrMorabe.Text = "";

                    // Inputs, including TMetrMorabe and Co1_19, become editable, while the
                    // computed boxes stay disabled.
                    comboTakhfif19.Enabled = true;
                    comboTakhfif19.SelectedIndex = 3;
                    TMetrMorabe.Enabled = true;
                    TNameShakhash19.Enabled = true;
                    TDate19.Enabled = true;
                    MohatPay19.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken19.Enabled = true;
                    Co1_19.Enabled = true;
                    TMabAvarez19.Enabled = false;
                    TDT19.Enabled = false;
                    TMT19.Enabled = false;
                    TMabkol19.Enabled = false;
                    TSharh19.Enabled = true;
                    BtnMohasebe19.Enabled = true;
                    BtnDel19.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;

                    TId19.Enabled = true;

                    // ChSakenClik19 runs after the reset, as in the other two handlers.
                    ChSakenClik19();
                    DataTable dt = new DataTable();

                    // Same enabled-branch lookup as kinds 17 and 18, matched through the
                    // slash-joined shobe codes.
                    dt = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy.Replace("'", "''") + "'  and    (shobe.En = 1) ");

                    // With no matching branch, TSharh19 keeps the empty text set above.
                    if (dt.Rows.Count > 0)
                        TSharh19.Text = "واریز به شماره حساب " + dt.Rows[0][1].ToString().Trim() + " بانک " + dt.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                }

                // Kind 19 now owns the form-wide total, id, person id and payment date until
                // another handler runs.
                Mablagh_Kol = TMabkol19.Text.Trim();
                IdAvarez = TId19.Text.Trim();
                Idfard = IdShaksh19;
                MohlateEgdam = MohatPay19.Text;
            }
        }
       
    }
}
