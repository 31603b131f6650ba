/*
 * Loads an existing charge record of type 14, 15 or 16 into the form, or prepares the form for a
 * new one, whenever the user types in the matching Id box. Each TextChanged handler first clears a
 * lone "0". It then queries Table_AR_MohasebeFardiParvane by type, Id and ClsFunction.code_dy,
 * passing each value through SqlText before splicing it into the query. If rows come back, the
 * handler fills that type's controls and locks them, leaving Edit enabled. If none come back, it
 * resets and unlocks the input controls and prefills the description from the active bank branch.
 * All three handlers share dtr, TZirBana, the toolbar buttons and the fields Mablagh_Kol,
 * IdAvarez, Idfard and MohlateEgdam, so whichever handler ran last decides their values.
 */
#region" using "

using System;
using System.Linq;
using System.Data.SqlClient;
using System.Data;
using System.Windows.Forms;


#endregion

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Prepares a value for use inside a single-quoted SQL literal. Null becomes an empty
        /// string and every single quote is doubled, so O'Neil becomes O''Neil. Every query in this
        /// file runs the typed Id and ClsFunction.code_dy through it before concatenation.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        #region  " Noeavarez = 14 "
        /// <summary>
        /// Fires on every edit of the type 14 Id box, so each keystroke of a partly typed Id
        /// triggers its own lookup.
        /// </summary>
        private void TId14_TextChanged(object sender, EventArgs e)
        {
            // A lone 0 is cleared instead of looked up. Setting Text raises TextChanged again. On
            // that second pass the empty text is not "0", so the handler runs the query with an
            // empty Id.
            if (TId14.Text.Trim() == "0")
            {
                TId14.Text = "";
            }
            else
            {
                // Set on every lookup, whether or not a record is found; this handler never turns
                // it back off.
                TAvarez.ReadOnly = true;
                // dtr is a form-level table shared with the type 15 and 16 handlers, so each
                // lookup replaces whatever rows the previous one left there.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='14' and   Id='" + SqlText(TId14.Text.Trim()) + "' and code_dy='" + SqlText(ClsFunction.code_dy) + "'") ;
                if (dtr.Rows.Count > 0)
                {
                    // Identity values (CodeKhanevar, IdShaksh) come from the first row, while the
                    // displayed values come from the last row. With one match these are the same
                    // row; with several, the owner comes from the first row and the figures from
                    // the last. The family code is kept in Idkhanevade, in TShSabti14.Tag and in
                    // CodeKhanevar14, and only this handler sets Idkhanevade.
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    // Convert.ToBoolean throws InvalidCastException on DBNull, so a null ChSaken2
                    // stops the load at this point.
                    ChSaken14.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TShSabti14.Tag = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TShSabti14.Text = dtr.Rows[dtr.Rows.Count - 1]["TShSabti"].ToString();
                    TNameShakhash14.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh14 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar14 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    // Generic storage columns are reused under type 14's own boxes: TMasahatK
                    // fills TTolh, TMsahatHamkaf fills TArzh, TAvarezHamkaf fills TMabTon, and so
                    // on down to TMsahatDovom in TMTon.
                    TTolh.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    TArzh.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatHamkaf"].ToString();
                    TMabTon.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezHamkaf"].ToString();
                    TZekhamath.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatAval"].ToString();
                    THA.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezAval"].ToString();
                    TMMokab.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatPAval"].ToString();
                    THB.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezPAval"].ToString();
                    TMTon.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatDovom"].ToString();
                    TNameShakhash14.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TDate14.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay14.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    TAvarezKarshenasi14.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezKarshenasi"].ToString();
                    TMabAvarez14.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT14.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT14.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol14.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh14.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    // An empty Shart_T selects item 3, the same default the reset branch uses. Any
                    // other value is parsed as the item index, so non-numeric text throws
                    // FormatException and a number outside the list throws
                    // ArgumentOutOfRangeException.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif14.SelectedIndex = 3;
                    }
                    else
                    {
                        comboTakhfif14.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }
                    // With a stored record shown, every input and result control is locked, so the
                    // values can't be changed in place; only Edit and the two toolbar buttons stay
                    // usable.
                    comboTakhfif14.Enabled = false;
                    TNameShakhash14.Enabled = false;
                    TShSabti14.Enabled = false;
                    TDate14.Enabled = false;
                    MohatPay14.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken14.Enabled = false;
                    TTolh.Enabled = false;
                    TArzh.Enabled = false;
                    TMabTon.Enabled = false;
                    TZekhamath.Enabled = false;
                    THA.Enabled = false;
                    TMMokab.Enabled = false;
                    THB.Enabled = false;
                    TMTon.Enabled = false;
                    TAvarezKarshenasi14.Enabled = false;
                    TMabAvarez14.Enabled = false;
                    TDT14.Enabled = false;
                    TMT14.Enabled = false;
                    TMabkol14.Enabled = false;
                    TSharh14.Enabled = false;

                    // Save is off and Edit is on for a loaded record, the reverse of the reset
                    // branch below.
                    BtnMohasebe14.Enabled = false;
                    BtnDel14.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    // Disabling the Id box also prevents further typing, and so further lookups,
                    // until something re-enables it.
                    TId14.Enabled = false;
                }
                else
                {
                  
                    // No record matched, so every type 14 field is blanked and values from an
                    // earlier lookup don't carry into the new entry.
                    ChSaken14.Checked = false;
                    TShSabti14.Tag = "";
                    TNameShakhash14.Tag = "";
                    IdShaksh14 = "";
                    TNameShakhash14.Text = "";
                    TShSabti14.Text = "";
                    // The entry date and the payment deadline both start at
                    // Fensaro.set_data.date_roze.
                    TDate14.Text = Fensaro.set_data.date_roze;
                    MohatPay14.Text = Fensaro.set_data.date_roze;
                    TTolh.Text = "";
                    TArzh.Text = "";
                    TMabTon.Text = "";
                    TZekhamath.Text = "";
                    THA.Text = "";
                    TMMokab.Text = "";
                    THB.Text = "";
                    TMTon.Text = "";
                    TAvarezKarshenasi14.Text = "";
                    TMabAvarez14.Text = "";
                    TDT14.Text = "";
                    TMT14.Text = "";
                    TMabkol14.Text = "";
                    TSharh14.Text = "";
                    comboTakhfif14.Enabled = true;
                    comboTakhfif14.SelectedIndex = 3;

                    // In new mode only TTolh, TArzh, TMabTon and TZekhamath take measurements,
                    // plus the party, date, flag and description fields. THA, TMMokab, THB, TMTon
                    // and the totals from TAvarezKarshenasi14 to TMabkol14 stay disabled, although
                    // the load branch fills them from stored data.
                    TTolh.Enabled = true;
                    TArzh.Enabled = true;
                    TMabTon.Enabled = true;
                    TZekhamath.Enabled = true;
                    THA.Enabled = false;
                    TMMokab.Enabled = false;
                    THB.Enabled = false;
                    TMTon.Enabled = false;
                    TNameShakhash14.Enabled = true;
                    TShSabti14.Enabled = true;
                    TDate14.Enabled = true;
                    MohatPay14.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken14.Enabled = true;
                    TAvarezKarshenasi14.Enabled = false;
                    TMabAvarez14.Enabled = false;
                    TDT14.Enabled = false;
                    TMT14.Enabled = false;
                    TMabkol14.Enabled = false;
                    TSharh14.Enabled = true;
                    BtnMohasebe14.Enabled = true;
                    BtnDel14.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId14.Enabled = true;
                    // Called only after ChSaken14 has been unchecked and enabled, so it runs
                    // against the reset state.
                    ChSakenClik14();
                    DataTable dtrshoba = new DataTable();
                    // Joins bank to shobe on six code columns and keeps the branch whose trimmed
                    // code parts, joined with slashes, equal ClsFunction.code_dy. For example,
                    // code_a '1 ', code_sha ' 2', code_b1 '3', code_da '4' and code_dy '5' give
                    // '1/2/3/4/5'. shobe.En = 1 limits the result to enabled branches.
                    dtrshoba=ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + SqlText(ClsFunction.code_dy) + "'  and    (shobe.En = 1) ");
                    // Only the first matching branch is used; with none, TSharh14 keeps the empty
                    // text set above.
                    if (dtrshoba.Rows.Count > 0)
                    {
                        // By SELECT order, column 1 is shobe.fax and column 0 is bank.name_b. The
                        // description is fixed text, then the fax value, more text, the bank name,
                        // more text and ClsFunction.Name_dy.
                        TSharh14.Text = "واریز به شماره حساب " + dtrshoba.Rows[0][1].ToString().Trim() + " بانک " + dtrshoba.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy + "";
                    }
                }
                // Runs after either branch and copies this type's values into the shared form
                // fields. For a new record Mablagh_Kol and Idfard are therefore empty.
                Mablagh_Kol = TMabkol14.Text.Trim();
                IdAvarez = TId14.Text.Trim();
                Idfard = IdShaksh14;
                MohlateEgdam = MohatPay14.Text;
            }
        }
        #endregion

        #region  " Noeavarez = 15 "

        /// <summary>
        /// Same flow as the type 14 handler. Here the query adds a looked-up name for the stored
        /// item, and the field mapping differs.
        /// </summary>
        private void TId15_TextChanged(object sender, EventArgs e)
        {
            if (TId15.Text.Trim() == "0")
            {
                TId15.Text = "";
            }
            else
            {
                TAvarez.ReadOnly = true;
                // The subquery returns, as IdMn, the Name from Table_EP_Tarif whose Id equals this
                // row's TMasahatK, for the fixed FormName and the current code_dy. For type 15,
                // TMasahatK therefore holds a Table_EP_Tarif Id rather than a measurement.
                dtr = ClsFunction.FunQry(false, "  select  *,(SELECT        Name  FROM            Table_EP_Tarif WHERE        (FormName = N'انواع ادوات') and   code_dy='" + SqlText(ClsFunction.code_dy.Trim()) + "' and Id= Table_AR_MohasebeFardiParvane.TMasahatK  ) as  IdMn  from Table_AR_MohasebeFardiParvane  where   Noe='15' and   Id='" + SqlText(TId15.Text.Trim()) + "' and code_dy='" + SqlText(ClsFunction.code_dy) + "'") ;
                if (dtr.Rows.Count > 0)
                {
                    // As in type 14, identity values come from the first row and displayed values
                    // from the last. Type 15 stores CodeKhanevar15 but sets no Idkhanevade and no
                    // Tag for it.
                    ChSaken15.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TNameShakhash15.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh15 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar15 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash15.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TDate15.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay15.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    // TNameM shows the looked-up name and TNoeM shows the Id itself. Math.Round
                    // uses its default round-half-to-even, so a stored 2.5 shows as 2 and 3.5 as
                    // 4.
                    TNameM.Text = dtr.Rows[dtr.Rows.Count - 1]["IdMn"].ToString();
                    TNoeM.Text =Math.Round( ClsFunction.Val(dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString())).ToString();
                    TSaatKarkard.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatHamkaf"].ToString();
                    TMabArzesh15.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezKarshenasi"].ToString();
                    TMabArzesh15.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezKarshenasi"].ToString();
                    // Type 15's mapping differs from the other two types: TMabAvarez2 goes to
                    // TMabkol15, TAvarezAtash to TMabAvarez15, and TMabkol2 to TMabkolN15.
                    TMabkol15.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TMabAvarez15.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezAtash"].ToString();
                    TDT15.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT15.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkolN15.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh15.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif15.SelectedIndex = 3;
                    }
                    else
                    {
                        comboTakhfif15.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }
                    // TNameM gets text in both branches, but neither branch changes its Enabled
                    // state.
                    comboTakhfif15.Enabled = false;
                    TNameShakhash15.Enabled = false;
                    TDate15.Enabled = false;
                    MohatPay15.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken15.Enabled = false;
                    TNoeM.Enabled = false;
                    TSaatKarkard.Enabled = false;
                    TMabArzesh15.Enabled = false;
                    TMabAvarez15.Enabled = false;
                    TDT15.Enabled = false;
                    TMT15.Enabled = false;
                    TMabkol15.Enabled = false;
                    TSharh15.Enabled = false;
                    BtnMohasebe15.Enabled = false;
                    BtnDel15.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId15.Enabled = false;

                }
                else
                {
                    // Resets for a new type 15 entry. Unlike the type 14 and 16 handlers, this
                    // branch also empties TZirBana, which the others only enable or disable.
                    TNameM.Text = "";
                    TNoeM.Text = "";
                    TSaatKarkard.Text = "";
                    TMabArzesh15.Text = "";
                    ChSaken15.Checked = false;
                    TNameShakhash15.Tag = "";
                    IdShaksh15 = "";
                    TNameShakhash15.Text = "";
                    TDate15.Text = Fensaro.set_data.date_roze;
                    MohatPay15.Text = Fensaro.set_data.date_roze;
                    TZirBana.Text = "";
                    TMabAvarez15.Text = "";
                    TDT15.Text = "";
                    TMT15.Text = "";
                    TMabkol15.Text = "";
                    TSharh15.Text = "";
                    comboTakhfif15.Enabled = true;
                    comboTakhfif15.SelectedIndex = 3;
                    // TNoeM, TSaatKarkard and TMabArzesh15 are the inputs here, and the results
                    // TMabAvarez15, TDT15, TMT15 and TMabkol15 stay disabled. TMabkolN15 is
                    // neither cleared nor toggled, so it keeps its last text.
                    TNoeM.Enabled = true;
                    TSaatKarkard.Enabled = true;
                    TMabArzesh15.Enabled = true;
                    TNameShakhash15.Enabled = true;
                    TDate15.Enabled = true;
                    MohatPay15.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken15.Enabled = true;
                    TMabAvarez15.Enabled = false;
                    TDT15.Enabled = false;
                    TMT15.Enabled = false;
                    TMabkol15.Enabled = false;
                    TSharh15.Enabled = true;
                    BtnMohasebe15.Enabled = true;
                    BtnDel15.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId15.Enabled = true;
                    ChSakenClik15();
                    DataTable dtrshoba = new DataTable();
                    dtrshoba=ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + SqlText(ClsFunction.code_dy) + "'  and    (shobe.En = 1) ");
                    if (dtrshoba.Rows.Count > 0)
                    {
                        TSharh15.Text = "واریز به شماره حساب " + dtrshoba.Rows[0][1].ToString().Trim() + " بانک " + dtrshoba.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy + "";
                    }
                }

                // For a loaded record, TMabkol15 holds the TMabAvarez2 column, so Mablagh_Kol
                // takes that value rather than TMabkol2.
                Mablagh_Kol = TMabkol15.Text.Trim();
                IdAvarez = TId15.Text.Trim();
                Idfard = IdShaksh15;
                MohlateEgdam = MohatPay15.Text;
            }
        }

        #endregion

        #region  " Noeavarez = 16 "
        /// <summary>
        /// Same flow for type 16, with the Co1_16 selector and the TTon box added.
        /// </summary>
        private void TId16_TextChanged(object sender, EventArgs e)
        {
            if (TId16.Text.Trim() == "0")
            {
                TId16.Text = "";
            }
            else
            {
                TAvarez.ReadOnly = true;
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='16' and   Id='" + SqlText(TId16.Text.Trim()) + "' and code_dy='" + SqlText(ClsFunction.code_dy) + "'") ;
                if (dtr.Rows.Count > 0)
                {
                    // Co1_2 comes from the first row and goes through Convert.ToInt16. An empty or
                    // non-numeric value throws FormatException, and an index beyond the list
                    // throws ArgumentOutOfRangeException.
                    Co1_16.SelectedIndex =Convert.ToInt16( dtr.Rows[0]["Co1_2"].ToString());
                    ChSaken16.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TNameShakhash16.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh16 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar16 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash16.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TDate16.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay16.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    // TTon is filled from TMasahatK, but this branch doesn't set its Visible
                    // state, so it shows only if it is already visible.
                    TTon.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    TMabAvarez16.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT16.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT16.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol16.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh16.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif16.SelectedIndex = 3;
                    }
                    else
                    {
                        comboTakhfif16.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }
                    comboTakhfif16.Enabled = false;
                    TNameShakhash16.Enabled = false;
                    TDate16.Enabled = false; 
                    MohatPay16.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken16.Enabled = false;
                    Co1_16.Enabled = false;
                    TTon.Enabled = false;
                    TMabAvarez16.Enabled = false;
                    TDT16.Enabled = false;
                    TMT16.Enabled = false;
                    TMabkol16.Enabled = false;
                    TSharh16.Enabled = false;
                    BtnMohasebe16.Enabled = false;
                    BtnDel16.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId16.Enabled = false;

                }
                else
                {
                    // A new type 16 entry starts with Co1_16 on its first item and with TTon and
                    // labelX22 hidden, and TTon is emptied.
                    Co1_16.SelectedIndex = 0;
                    ChSaken16.Checked = false;
                    labelX22.Enabled = true;
                    TTon.Visible = false;
                    labelX22.Visible = false;
                    TTon.Enabled = false;
                    TTon.Clear();
                    TNameShakhash16.Tag = "";
                    IdShaksh16 = "";
                    TNameShakhash16.Text = "";
                    TDate16.Text = Fensaro.set_data.date_roze;
                    MohatPay16.Text = Fensaro.set_data.date_roze;
                    TMabAvarez16.Text = "";
                    TDT16.Text = "";
                    TMT16.Text = "";
                    TMabkol16.Text = "";
                    TSharh16.Text = "";
                    comboTakhfif16.Enabled = true;
                    comboTakhfif16.SelectedIndex = 3;
                    TNameShakhash16.Enabled = true;
                    TDate16.Enabled = true;
                    MohatPay16.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken16.Enabled = true;
                    Co1_16.Enabled = true;
                    // TTon is enabled again here but remains hidden, since its Visible was set
                    // false earlier in this branch.
                    TTon.Enabled = true;
                    TMabAvarez16.Enabled = false;
                    TDT16.Enabled = false;
                    TMT16.Enabled = false;
                    TMabkol16.Enabled = false;
                    TSharh16.Enabled = true;
                    BtnMohasebe16.Enabled = true;
                    BtnDel16.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId16.Enabled = true;
                    ChSakenClik16();
                    DataTable dtrshoba = new DataTable();
                    dtrshoba=ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + SqlText(ClsFunction.code_dy) + "'  and    (shobe.En = 1) ");
                    if (dtrshoba.Rows.Count > 0)
                    {
                        TSharh16.Text = "واریز به شماره حساب " + dtrshoba.Rows[0][1].ToString().Trim() + " بانک " + dtrshoba.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy + "";
                    }
                }
                // Copies the type 16 values into the shared fields, overwriting anything the type
                // 14 or 15 handler left there.
                Mablagh_Kol = TMabkol16.Text.Trim();
                IdAvarez = TId16.Text.Trim();
                Idfard = IdShaksh16;
                MohlateEgdam = MohatPay16.Text;
            }
        }

        #endregion
    }
}
