/*
 * Three near-identical TextChanged handlers load or reset the entry for one assessment kind (Noe
 * 5, 6 or 7), keyed by the Id typed into that kind's Id box. Each one queries
 * Table_AR_MohasebeFardiParvane for that Id within the current code_dy. If rows come back, it
 * fills the kind's controls from them and locks them for viewing. Otherwise it clears the
 * controls, defaults both dates to today, unlocks input and prefills the description with bank
 * details. Both paths then copy the kind's total, Id, person id and deadline into the form-level
 * fields Mablagh_Kol, IdAvarez, Idfard and MohlateEgdam, so whichever handler ran last decides
 * them; dtr, Idkhanevade, TZirBana and the Save/Edit/toolbar buttons are shared too.
 */
using fensaro;
using System;
using System.Data;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Runs on every change to TId5, so each keystroke triggers a database lookup for the Id
        /// typed so far.
        /// </summary>
        private void TId5_TextChanged(object sender, EventArgs e)
        {
            // Surrounding spaces are ignored, so " 0 " is also treated as zero.
            if (TId5.Text.Trim() == "0")
            {
                // Assigning a new Text raises TextChanged again, and the re-entered call takes the
                // else path with an empty Id, so the lookup runs with Id=''.
                TId5.Text = "";
            }
            else
            {
                // TAvarez becomes read-only on both the found and the new-entry path.
                TAvarez.ReadOnly = true;
                // Single quotes are doubled so that the Id and code_dy stay inside their SQL
                // string literals. Noe='5' limits the lookup to this kind. The result overwrites
                // the shared dtr field that the other two handlers also use.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='5' and   Id='" + TId5.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'");
                if (dtr.Rows.Count > 0)
                {
                    // Identity values (CodeKhanevar, IdShaksh) come from the first row, but
                    // displayed values come from the last row. With three matching rows, the
                    // family and person codes come from row 0 and the amounts, dates and text from
                    // row 2. With one row they are the same.
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    // Convert.ToBoolean needs a value that converts to bool; a DBNull in ChSaken2
                    // makes it throw instead of leaving the box unchecked.
                    ChSaken5.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TShSabti5.Tag = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash5.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh5 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar5 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash5.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TShSabti5.Text = dtr.Rows[dtr.Rows.Count - 1]["TShSabti"].ToString();
                    TDate5.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay5.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    TZirBana.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    TSumAvarez5.Text = dtr.Rows[dtr.Rows.Count - 1]["TSumAvarez"].ToString();
                    TAvarezKarshenasi5.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezKarshenasi"].ToString();
                    TMabAvarez5.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT5.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT5.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol5.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh5.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    // An empty Shart_T selects item 3, the same default that a new entry gets.
                    // Otherwise the stored text is parsed as the item index, so it must be numeric
                    // and within the combo's item count.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                        comboTakhfif5.SelectedIndex = 3;
                    else
                        comboTakhfif5.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    // A loaded record is shown read-only: every input of kind 5, its calculate and
                    // delete buttons, Save, and the Id box itself (at the end of this block) are
                    // disabled, and only Edit and the two toolbar buttons stay usable.
                    comboTakhfif5.Enabled = false;
                    TNameShakhash5.Enabled = false;
                    TShSabti5.Enabled = false;
                    TDate5.Enabled = false;
                    MohatPay5.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken5.Enabled = false;
                    TSumAvarez5.Enabled = false;
                    TAvarezKarshenasi5.Enabled = false;
                    TMabAvarez5.Enabled = false;
                    TDT5.Enabled = false;
                    TMT5.Enabled = false;
                    TMabkol5.Enabled = false;
                    TSharh5.Enabled = false;
                    BtnMohasebe5.Enabled = false;
                    BtnDel5.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId5.Enabled = false;
                }
                else
                {
                    // No record exists for this Id, so the kind-5 inputs are reset for a new
                    // entry. Idkhanevade and CodeKhanevar5 are not cleared here and keep whatever
                    // an earlier lookup put in them.
                    ChSaken5.Checked = false;
                    TShSabti5.Tag = "";
                    TNameShakhash5.Tag = "";
                    IdShaksh5 = "";
                    // TMabkolN15 is cleared only by this kind-5 handler; the kind-6 and kind-7
                    // handlers have no matching step.
                    TMabkolN15.Clear();
                    TNameShakhash5.Text = "";
                    TShSabti5.Text = "";
                    // Both the assessment date and the payment deadline start at today's date,
                    // taken from Fensaro.set_data.date_roze.
                    TDate5.Text = Fensaro.set_data.date_roze;
                    MohatPay5.Text = Fensaro.set_data.date_roze;
                    TZirBana.Text = "";
                    TSumAvarez5.Text = "";
                    TAvarezKarshenasi5.Text = "";
                    TMabAvarez5.Text = "";
                    TDT5.Text = "";
                    TMT5.Text = "";
                    TMabkol5.Text = "";
                    TSharh5.Text = "";
                    // Item 3 is the same default discount condition that a record with an empty
                    // Shart_T shows.
                    comboTakhfif5.SelectedIndex = 3;
                    comboTakhfif5.Enabled = true;
                    TNameShakhash5.Enabled = true;
                    TShSabti5.Enabled = true;
                    TDate5.Enabled = true;
                    MohatPay5.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken5.Enabled = true;
                    comboTakhfif5.Enabled = true;
                    TSumAvarez5.Enabled = true;
                    TAvarezKarshenasi5.Enabled = true;
                    // TMabAvarez5, TDT5, TMT5 and TMabkol5 stay disabled even for a new entry, so
                    // the user cannot type into them on either path.
                    TMabAvarez5.Enabled = false;
                    TDT5.Enabled = false;
                    TMT5.Enabled = false;
                    TMabkol5.Enabled = false;
                    TSharh5.Enabled = true;
                    BtnMohasebe5.Enabled = true;
                    BtnDel5.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId5.Enabled = true;
                    // Called after ChSaken5 has been unchecked and the inputs re-enabled, so
                    // ChSakenClik5 sees the reset state rather than the previous record's.
                    ChSakenClik5();

                    DataTable dt2 = new DataTable();
                    // Joins bank and shobe on six key columns and keeps the enabled branch (En =
                    // 1) whose five trimmed codes, joined with '/', equal ClsFunction.code_dy. For
                    // example, codes a, b, c, d and e build "a/b/c/d/e", which must match code_dy
                    // exactly.
                    dt2 = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy.Replace("'", "''") + "'  and    (shobe.En = 1) ");
                    if (dt2.Rows.Count > 0)
                    {
                        // Only the first matching branch is used. Its second selected column
                        // (shobe.fax) fills the account-number slot and its first (bank.name_b)
                        // the bank-name slot, followed by ClsFunction.Name_dy. If no branch
                        // matches, TSharh5 stays empty.
                        TSharh5.Text = "واریز به شماره حساب " + dt2.Rows[0][1].ToString().Trim() + " بانک " + dt2.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                    }
                }
                // For a new entry TMabkol5 and IdShaksh5 were just cleared, so Mablagh_Kol and
                // Idfard become empty and MohlateEgdam becomes today's date.
                Mablagh_Kol = TMabkol5.Text.Trim();
                IdAvarez = TId5.Text.Trim();
                Idfard = IdShaksh5;
                MohlateEgdam = MohatPay5.Text;
            }
        }

        /// <summary>
        /// Same flow as the kind-5 handler with Noe='6'. The differences are that the area-related
        /// values go to TArzG, TTolG, TMsG and TArzD instead of TZirBana, and that Co1_6 is loaded
        /// too.
        /// </summary>
        private void TId6_TextChanged(object sender, EventArgs e)
        {
            if (TId6.Text.Trim() == "0")
            {
                TId6.Text = "";
            }
            else
            {
                TAvarez.ReadOnly = true;
                // Quote doubling keeps the Id and code_dy inside their SQL literals; the result
                // replaces the shared dtr.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='6' and   Id='" + TId6.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'");
                if (dtr.Rows.Count > 0)
                {
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    ChSaken6.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TShSabti6.Tag = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash6.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh6 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar6 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash6.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TShSabti6.Text = dtr.Rows[dtr.Rows.Count - 1]["TShSabti"].ToString();
                    TDate6.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay6.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    // Co1_2 is read from the first row, unlike the other displayed values.
                    // Convert.ToInt16 throws on empty or non-numeric text, and the parsed value
                    // must be a valid item index of Co1_6.
                    Co1_6.SelectedIndex = Convert.ToInt16(dtr.Rows[0]["Co1_2"].ToString());
                    // The four stored columns map as TMasahatK to TArzG, TArzeMabar to TTolG,
                    // TMsahatHamkaf to TMsG and TMsahatAval to TArzD.
                    TArzG.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    TTolG.Text = dtr.Rows[dtr.Rows.Count - 1]["TArzeMabar"].ToString();
                    TMsG.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatHamkaf"].ToString();
                    TArzD.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatAval"].ToString();
                    TSumAvarez6.Text = dtr.Rows[dtr.Rows.Count - 1]["TSumAvarez"].ToString();
                    TAvarezKarshenasi6.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezKarshenasi"].ToString();
                    TMabAvarez6.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT6.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT6.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol6.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh6.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    // An empty Shart_T selects item 3; otherwise the stored text must parse to a
                    // valid index of comboTakhfif6.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                        comboTakhfif6.SelectedIndex = 3;
                    else
                        comboTakhfif6.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    comboTakhfif6.Enabled = false;
                    TNameShakhash6.Enabled = false;
                    TShSabti6.Enabled = false;
                    TDate6.Enabled = false;
                    MohatPay6.Enabled = false;
                    // TZirBana is disabled here even though this handler never fills it, because
                    // the shared box is not used by kind 6.
                    TZirBana.Enabled = false;
                    ChSaken6.Enabled = false;
                    TSumAvarez6.Enabled = false;
                    TAvarezKarshenasi6.Enabled = false;
                    TMabAvarez6.Enabled = false;
                    TDT6.Enabled = false;
                    TMT6.Enabled = false;
                    TMabkol6.Enabled = false;
                    TSharh6.Enabled = false;
                    BtnMohasebe6.Enabled = false;
                    BtnDel6.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    // Disabling TId6 stops further edits to the Id, and so further lookups, while
                    // the record is shown.
                    TId6.Enabled = false;
                    TArzG.Enabled = false;
                    TTolG.Enabled = false;
                    TMsG.Enabled = false;
                    TArzD.Enabled = false;
                }
                else
                {
                    // The four kind-6 dimension boxes are emptied and unlocked first, followed by
                    // the same reset that the kind-5 handler does.
                    TArzG.Text = "";
                    TTolG.Text = "";
                    TMsG.Text = "";
                    TArzD.Text = "";
                    TArzG.Enabled = true;
                    TTolG.Enabled = true;
                    TMsG.Enabled = true;
                    TArzD.Enabled = true;
                    comboTakhfif6.Enabled = true;
                    comboTakhfif6.SelectedIndex = 3;
                    // As in the kind-5 handler, Idkhanevade and CodeKhanevar6 keep their earlier
                    // values on this path.
                    ChSaken6.Checked = false;
                    TShSabti6.Tag = "";
                    TNameShakhash6.Tag = "";
                    IdShaksh6 = "";
                    TNameShakhash6.Text = "";
                    TShSabti6.Text = "";
                    TDate6.Text = Fensaro.set_data.date_roze;
                    MohatPay6.Text = Fensaro.set_data.date_roze;
                    // The shared TZirBana box is cleared as well, which also wipes any value the
                    // kind-5 handler put there.
                    TZirBana.Text = "";
                    TSumAvarez6.Text = "";
                    TAvarezKarshenasi6.Text = "";
                    TMabAvarez6.Text = "";
                    TDT6.Text = "";
                    TMT6.Text = "";
                    TMabkol6.Text = "";
                    TSharh6.Text = "";
                    TNameShakhash6.Enabled = true;
                    TShSabti6.Enabled = true;
                    TDate6.Enabled = true;
                    MohatPay6.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken6.Enabled = true;
                    TSumAvarez6.Enabled = true;
                    TAvarezKarshenasi6.Enabled = true;
                    // The four result boxes stay locked for new entries, as in the kind-5 handler.
                    TMabAvarez6.Enabled = false;
                    TDT6.Enabled = false;
                    TMT6.Enabled = false;
                    TMabkol6.Enabled = false;
                    TSharh6.Enabled = true;
                    BtnMohasebe6.Enabled = true;
                    BtnDel6.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId6.Enabled = true;
                    // Runs after ChSaken6 has been unchecked so that it sees the reset state.
                    ChSakenClik6();
                    DataTable dt2 = new DataTable();
                    // Same bank and branch lookup as the kind-5 handler, matched on the '/'-joined
                    // branch codes equalling code_dy.
                    dt2 = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy.Replace("'", "''") + "'  and    (shobe.En = 1) ");
                    if (dt2.Rows.Count > 0)
                    {
                        // Uses the first matching branch only; with no match, TSharh6 stays empty.
                        TSharh6.Text = "واریز به شماره حساب " + dt2.Rows[0][1].ToString().Trim() + " بانک " + dt2.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                    }
                }
                // These form-level fields now describe kind 6, replacing whatever an earlier
                // kind's handler stored.
                Mablagh_Kol = TMabkol6.Text.Trim();
                IdAvarez = TId6.Text.Trim();
                Idfard = IdShaksh6;
                MohlateEgdam = MohatPay6.Text;
            }
        }

        /// <summary>
        /// Same flow with Noe='7'. Kind 7 loads Co1_7 and puts its area into TMsV instead of
        /// TZirBana.
        /// </summary>
        private void TId7_TextChanged(object sender, EventArgs e)
        {

            // Surrounding spaces are ignored; a zero is cleared, which raises TextChanged again
            // with an empty Id.
            if (TId7.Text.Trim() == "0")
            {
                TId7.Text = "";
            }
            else
            {
                TAvarez.ReadOnly = true;
                // Quoting and filtering follow the other two handlers; dtr is overwritten again.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='7' and   Id='" + TId7.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'");
                if (dtr.Rows.Count > 0)
                {
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    // ChSaken2 must convert to bool here too, or Convert.ToBoolean throws.
                    ChSaken7.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TShSabti7.Tag = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash7.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh7 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar7 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash7.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TShSabti7.Text = dtr.Rows[dtr.Rows.Count - 1]["TShSabti"].ToString();
                    TDate7.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay7.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    // As with kind 6, Co1_2 comes from the first row and must be a numeric, valid
                    // index of Co1_7.
                    Co1_7.SelectedIndex = Convert.ToInt16(dtr.Rows[0]["Co1_2"].ToString());
                    // TMasahatK goes to TMsV here, where kind 5 shows it in TZirBana and kind 6 in
                    // TArzG.
                    TMsV.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    TSumAvarez7.Text = dtr.Rows[dtr.Rows.Count - 1]["TSumAvarez"].ToString();
                    TAvarezKarshenasi7.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezKarshenasi"].ToString();
                    TMabAvarez7.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT7.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT7.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol7.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh7.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    // An empty Shart_T means item 3, otherwise the stored number is used as the
                    // index.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                        comboTakhfif7.SelectedIndex = 3;
                    else
                        comboTakhfif7.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    comboTakhfif7.Enabled = false;
                    TNameShakhash7.Enabled = false;
                    TShSabti7.Enabled = false;
                    TDate7.Enabled = false;
                    MohatPay7.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken7.Enabled = false;
                    TSumAvarez7.Enabled = false;
                    TAvarezKarshenasi7.Enabled = false;
                    TMabAvarez7.Enabled = false;
                    TDT7.Enabled = false;
                    TMT7.Enabled = false;
                    TMabkol7.Enabled = false;
                    TSharh7.Enabled = false;
                    BtnMohasebe7.Enabled = false;
                    BtnDel7.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    // Locking TId7 together with Co1_7 and TMsV keeps the loaded record fixed
                    // until Edit is used.
                    TId7.Enabled = false;
                    Co1_7.Enabled = false;
                    TMsV.Enabled = false;
                }
                else
                {
                    // For a new entry Co1_7 resets to its first item, whereas a new kind-6 entry
                    // leaves Co1_6 unchanged.
                    Co1_7.SelectedIndex = 0;
                    TMsV.Text = "";
                    Co1_7.Enabled = true;
                    TMsV.Enabled = true;
                    ChSaken7.Checked = false;
                    TShSabti7.Tag = "";
                    TNameShakhash7.Tag = "";
                    // IdShaksh7 is emptied, but Idkhanevade and CodeKhanevar7 keep their earlier
                    // values.
                    IdShaksh7 = "";
                    TNameShakhash7.Text = "";
                    TShSabti7.Text = "";
                    TDate7.Text = Fensaro.set_data.date_roze;
                    MohatPay7.Text = Fensaro.set_data.date_roze;
                    // Clears the shared TZirBana box although kind 7 does not use it.
                    TZirBana.Text = "";
                    TSumAvarez7.Text = "";
                    TAvarezKarshenasi7.Text = "";
                    TMabAvarez7.Text = "";
                    TDT7.Text = "";
                    TMT7.Text = "";
                    TMabkol7.Text = "";
                    TSharh7.Text = "";
                    comboTakhfif7.Enabled = true;
                    comboTakhfif7.SelectedIndex = 3;
                    TNameShakhash7.Enabled = true;
                    TShSabti7.Enabled = true;
                    TDate7.Enabled = true;
                    MohatPay7.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken7.Enabled = true;
                    TSumAvarez7.Enabled = true;
                    TAvarezKarshenasi7.Enabled = true;
                    // TMabAvarez7, TDT7, TMT7 and TMabkol7 stay disabled on this path as well.
                    TMabAvarez7.Enabled = false;
                    TDT7.Enabled = false;
                    TMT7.Enabled = false;
                    TMabkol7.Enabled = false;
                    TSharh7.Enabled = true;
                    BtnMohasebe7.Enabled = true;
                    BtnDel7.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId7.Enabled = true;
                    // Called after the kind-7 inputs are reset and ChSaken7 unchecked, so it sees
                    // the new-entry state.
                    ChSakenClik7();
                    DataTable dt2 = new DataTable();
                    // Same enabled-branch lookup keyed by the '/'-joined branch codes equalling
                    // code_dy.
                    dt2 = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy.Replace("'", "''") + "'  and    (shobe.En = 1) ");
                    if (dt2.Rows.Count > 0)
                    {
                        // Only the first branch row is used; with none, TSharh7 stays empty.
                        TSharh7.Text = "واریز به شماره حساب " + dt2.Rows[0][1].ToString().Trim() + " بانک " + dt2.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                    }
                }
                // The last kind whose Id changed decides Mablagh_Kol, IdAvarez, Idfard and
                // MohlateEgdam.
                Mablagh_Kol = TMabkol7.Text.Trim();
                IdAvarez = TId7.Text.Trim();
                Idfard = IdShaksh7;
                MohlateEgdam = MohatPay7.Text;
            }


        }

    }
}
