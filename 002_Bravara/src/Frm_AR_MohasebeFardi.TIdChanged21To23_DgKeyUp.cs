/*
 * Loads or prepares records of types 21, 22 and 23 from Table_AR_MohasebeFardiParvane as the user
 * types an id into TId21, TId22 or TId23, and lets key presses in the grids Dg3 to Dg14 copy a
 * row's id into the matching TId box. Each TextChanged handler queries by Noe, Id,
 * ClsFunction.code_dy and TAvarez.Tag. A match fills that tab's controls and puts the form in a
 * locked view with Edit enabled. No match clears the tab, builds a default description from the
 * bank and shobe tables and enables entry with Save. Both paths then copy the tab's total, id,
 * person id and due date into the form-wide fields Mablagh_Kol, IdAvarez, Idfard and MohlateEgdam,
 * so those follow whichever tab changed last.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Fensaro;
using fensaro;
using System.Data.OleDb;
using Janus.Windows.GridEX;
using System.Runtime.Serialization.Json;
using BarcodeLib;
using Janus.Windows.EditControls;
using Janus.Windows.UI.Dock;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {

        /// <summary>
        /// TextChanged fires on every keystroke, so typing the id 12 first runs the whole lookup
        /// with "1" and then with "12". An intermediate id that matches nothing briefly shows the
        /// new-record state, and one that matches a different record shows that record.
        /// </summary>
        private void TId21_TextChanged(object sender, EventArgs e)
        {
            // "0" counts as no id. Clearing the box raises TextChanged again, so the handler
            // re-enters with an empty string, which is not "0", and takes the else branch with
            // Id=''.
            if (TId21.Text.Trim() == "0")
            {
                TId21.Text = "";
            }
            else
            {
                // TAvarez is locked once an id is entered; its Tag is part of every filter below
                // and must be non-null, or ToString throws here.
                TAvarez.ReadOnly = true;
                // Noe='21' limits the lookup to this tab's record type. Only the typed Id goes
                // through QuoteSqlLiteral; code_dy and the Tag are inserted as they are.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='21' and   Id='" + QuoteSqlLiteral(TId21.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' and Avarez='" + TAvarez.Tag.ToString() + "' ");
                if (dtr.Rows.Count > 0)
                {
                    // Identifiers (CodeKhanevar, IdShaksh, Co1_2) come from the first matching
                    // row, while the displayed values come from the last. With a single match both
                    // are the same row.
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    // Co1_2 must hold integer text that is a valid index for Co1_21. Otherwise
                    // Convert.ToInt16 or the SelectedIndex setter throws, and nothing in this
                    // handler catches it.
                    Co1_21.SelectedIndex = Convert.ToInt16(dtr.Rows[0]["Co1_2"].ToString());
                    // Convert.ToBoolean throws on a DBNull ChSaken2, so stored rows are expected
                    // to carry a value in that column.
                    ChSaken21.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TNameShakhash21.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh21 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar21 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash21.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TDate21.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay21.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    TMabAvarez21.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT21.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT21.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol21.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh21.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();

                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    // For Noe 21, TMabGT feeds MablaghOr and TMsahatHamkaf feeds TimeOr. The same
                    // TMsahatHamkaf column fills Time22 and TedadD23 in the other two handlers, so
                    // its meaning depends on Noe.
                    MablaghOr.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabGT"].ToString();
                    TimeOr.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatHamkaf"].ToString();
                    // A second query replaces dtr, with the same filters, to fetch the
                    // building-type name for TMasahatK. Everything read from dtr after this line,
                    // including Shart_T, comes from this result.
                    dtr = ClsFunction.FunQry(false, "  select  *,(select top(1) Name from Table_EP_Tarif where  Id=Table_AR_MohasebeFardiParvane.TMasahatK and FormName='نوع ساختمان') as NameSakhtemanTag   from Table_AR_MohasebeFardiParvane  where   Noe='21' and   Id='" + QuoteSqlLiteral(TId21.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' and Avarez='" + TAvarez.Tag.ToString() + "' ");
                    // The second result is checked again because the first check covered only the
                    // earlier query.
                    if (dtr.Rows.Count > 0)
                    {
                        TNSOr.Text = dtr.Rows[dtr.Rows.Count - 1]["NameSakhtemanTag"].ToString();
                        TNSOr.Tag = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    }

                    // An empty Shart_T selects index 3, the same index a new record starts with,
                    // so a blank stored value and a fresh entry show the same choice.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif21.SelectedIndex = 3;
                    }
                    else
                    {
                        // A stored Shart_T is used directly as the index: "1" selects the second
                        // item. A value outside the list throws.
                        comboTakhfif21.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }


                    // A loaded record is shown read-only. Every input is disabled, including
                    // TZirBana, which only this tab toggles.
                    comboTakhfif21.Enabled = false;
                    TNameShakhash21.Enabled = false;
                    TDate21.Enabled = false;
                    MohatPay21.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken21.Enabled = false;
                    Co1_21.Enabled = false;
                    TMabAvarez21.Enabled = false;
                    TDT21.Enabled = false;
                    TMT21.Enabled = false;
                    TMabkol21.Enabled = false;
                    TNSOr.Enabled = false;
                    TSharh21.Enabled = false;
                    MablaghOr.Enabled = false;
                    TimeOr.Enabled = false;


                    // Calculate, delete and save are turned off and Edit is turned on. TId21 is
                    // disabled too, so no more typing re-runs this handler while the record is
                    // shown.
                    BtnMohasebe21.Enabled = false;
                    BtnDel21.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId21.Enabled = false;
                }
                else
                {
                    // No record matches: every input is reset, and both dates default to today's
                    // date from Fensaro.set_data.date_roze.
                    ChSaken21.Checked = false;
                    Co1_21.SelectedItem = null;
                    TNameShakhash21.Tag = "";
                    IdShaksh21 = "";
                    TNameShakhash21.Text = "";
                    TDate21.Text = Fensaro.set_data.date_roze;
                    MohatPay21.Text = Fensaro.set_data.date_roze;

                    TNSOr.Text = "";
                    TNSOr.Tag = "";
                    TMabAvarez21.Text = "";
                    TDT21.Text = "";
                    TMT21.Text = "";
                    TMabkol21.Text = "";
                    TSharh21.Text = "";

                    MablaghOr.Text = "";
                    TimeOr.Text = "";

                    // New-record mode reverses the lock. The inputs are enabled and the Takhfif
                    // combo starts at index 3.
                    comboTakhfif21.Enabled = true;
                    comboTakhfif21.SelectedIndex = 3;

                    Co1_21.SelectedItem = 0;
                    TNameShakhash21.Enabled = true;
                    TDate21.Enabled = true;
                    MohatPay21.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken21.Enabled = true;

                    MablaghOr.Enabled = true;
                    TimeOr.Enabled = true;

                    Co1_21.Enabled = true;
                    // TMabAvarez21, TDT21, TMT21 and TMabkol21 are disabled in both branches, so
                    // the user never types into them in either state.
                    TMabAvarez21.Enabled = false;
                    TDT21.Enabled = false;
                    TMT21.Enabled = false;
                    TMabkol21.Enabled = false;
                    TNSOr.Enabled = true;
                    TSharh21.Enabled = true;

                    BtnMohasebe21.Enabled = true;
                    BtnDel21.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId21.Enabled = true;

                    DataTable dts = new DataTable();
                    // The WHERE clause trims five shobe codes and joins them with '/' before
                    // comparing the result with code_dy. For example, codes 1, 2, 3, 4 and 5 match
                    // only when code_dy is "1/2/3/4/5". Only branches with En = 1 qualify.
                    dts = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy + "'  and    (shobe.En = 1) ");
                    // With no qualifying branch, TSharh21 keeps the empty text set above. With
                    // several, only the first row is used.
                    if (dts.Rows.Count > 0)
                    {

                        // The text is built from column 1 (shobe.fax) and column 0 (bank.name_b),
                        // both trimmed, followed by ClsFunction.Name_dy.
                        TSharh21.Text = "واریز به شماره حساب " + dts.Rows[0][1].ToString().Trim() + " بانک " + dts.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                    }
                    // ChSakenClik21 runs last, after ChSaken21 has been unchecked and the default
                    // dates and description are in place.
                    ChSakenClik21();
                }

                // These run after both branches. For a new record they leave Mablagh_Kol and
                // Idfard empty, because TMabkol21 and IdShaksh21 were just cleared.
                Mablagh_Kol = TMabkol21.Text.Trim();
                IdAvarez = TId21.Text.Trim();
                Idfard = IdShaksh21;
                MohlateEgdam = MohatPay21.Text;
            }
        }

        /// <summary>
        /// Follows the TId21 flow for Noe '22', with one query instead of two and without Co1,
        /// TNSOr or TZirBana. Mablagh22 and Time22 are this tab's extra inputs.
        /// </summary>
        private void TId22_TextChanged(object sender, EventArgs e)
        {
            // As in TId21, clearing a "0" re-enters the handler with an empty id.
            if (TId22.Text.Trim() == "0")
            {
                TId22.Text = "";
            }
            else
            {
                TAvarez.ReadOnly = true;
                // TAvarez.Tag must be non-null here as well; only the Id is quote-escaped.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='22' and   Id='" + QuoteSqlLiteral(TId22.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' and Avarez='" + TAvarez.Tag.ToString() + "' ");
                if (dtr.Rows.Count > 0)
                {
                    // The first row supplies the household and person ids, and the last row
                    // supplies the shown values.
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    ChSaken22.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TNameShakhash22.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh22 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar22 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash22.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TDate22.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay22.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    TMabAvarez22.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT22.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT22.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol22.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh22.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();

                    // For Noe 22, the amount comes from TArzeMabar and the time from
                    // TMsahatHamkaf.
                    Mablagh22.Text = dtr.Rows[dtr.Rows.Count - 1]["TArzeMabar"].ToString();
                    Time22.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatHamkaf"].ToString();
                    // Shart_T is read from the same single result. Blank maps to index 3;
                    // otherwise it must be a valid integer index.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif22.SelectedIndex = 3;
                    }
                    else
                    {
                        comboTakhfif22.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }

                    // Locks the tab for viewing; the button states below mirror those of TId21.
                    comboTakhfif22.Enabled = false;
                    TNameShakhash22.Enabled = false;
                    TDate22.Enabled = false;
                    MohatPay22.Enabled = false;
                    ChSaken22.Enabled = false;
                    TMabAvarez22.Enabled = false;
                    TDT22.Enabled = false;
                    TMT22.Enabled = false;
                    TMabkol22.Enabled = false;
                    TSharh22.Enabled = false;

                    Mablagh22.Enabled = false;
                    Time22.Enabled = false;


                    BtnMohasebe22.Enabled = false;
                    BtnDel22.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId22.Enabled = false;
                }
                else
                {
                    // The reset covers only this tab's controls. Dates default to
                    // Fensaro.set_data.date_roze, as in the other handlers.
                    ChSaken22.Checked = false;
                    TNameShakhash22.Tag = "";
                    IdShaksh22 = "";
                    TNameShakhash22.Text = "";
                    TDate22.Text = Fensaro.set_data.date_roze;
                    MohatPay22.Text = Fensaro.set_data.date_roze;
                    TMabAvarez22.Text = "";
                    TDT22.Text = "";
                    TMT22.Text = "";
                    TMabkol22.Text = "";
                    TSharh22.Text = "";

                    Mablagh22.Text = "";
                    Time22.Text = "";

                    // Index 3 is the starting choice for a new record, matching the blank-Shart_T
                    // case above.
                    comboTakhfif22.Enabled = true;
                    comboTakhfif22.SelectedIndex = 3;

                    TNameShakhash22.Enabled = true;
                    TDate22.Enabled = true;
                    MohatPay22.Enabled = true;
                    ChSaken22.Enabled = true;

                    Mablagh22.Enabled = true;
                    Time22.Enabled = true;

                    // The four computed amount boxes stay disabled here too, while TSharh22 is
                    // left open for editing.
                    TMabAvarez22.Enabled = false;
                    TDT22.Enabled = false;
                    TMT22.Enabled = false;
                    TMabkol22.Enabled = false;
                    TSharh22.Enabled = true;

                    BtnMohasebe22.Enabled = true;
                    BtnDel22.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId22.Enabled = true;


                    DataTable dts = new DataTable();
                    // This is the same bank and branch lookup keyed on code_dy. When it finds a
                    // row, it overwrites the TSharh22 text that was just cleared.
                    dts = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy + "'  and    (shobe.En = 1) ");
                    if (dts.Rows.Count > 0)
                    {

                        TSharh22.Text = "واریز به شماره حساب " + dts.Rows[0][1].ToString().Trim() + " بانک " + dts.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                    }
                    // ChSakenClik22 runs after ChSaken22 has been reset to unchecked.
                    ChSakenClik22();

                }
                // These shared fields are overwritten on every run of this handler, replacing
                // whatever TId21 or TId23 set.
                Mablagh_Kol = TMabkol22.Text.Trim();
                IdAvarez = TId22.Text.Trim();
                Idfard = IdShaksh22;
                MohlateEgdam = MohatPay22.Text;
            }
        }

        /// <summary>
        /// Follows the TId21 flow for Noe '23', adding the NoeD23 and OmreD23 combos and the
        /// TedadD23 count box.
        /// </summary>
        private void TId23_TextChanged(object sender, EventArgs e)
        {
            // A "0" is cleared and the handler runs again with an empty id.
            if (TId23.Text.Trim() == "0")
            {
                TId23.Text = "";
            }
            else
            {
                TAvarez.ReadOnly = true;
                // Same filter shape with Noe='23'; a null TAvarez.Tag throws before the query
                // runs.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='23' and   Id='" + QuoteSqlLiteral(TId23.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' and Avarez='" + TAvarez.Tag.ToString() + "' ");
                if (dtr.Rows.Count > 0)
                {
                    // The ids come from the first row and the values from the last, as in the
                    // other handlers.
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    ChSaken23.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TNameShakhash23.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh23 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar23 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash23.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TDate23.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay23.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    TMabAvarez23.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT23.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT23.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol23.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh23.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();

                    // TAvarezHamkaf and CoZavabet must hold integer text that is valid as indices
                    // of NoeD23 and OmreD23; anything else throws.
                    NoeD23.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["TAvarezHamkaf"].ToString());
                    OmreD23.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["CoZavabet"].ToString());
                    TedadD23.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatHamkaf"].ToString();

                    // A blank Shart_T falls back to index 3; otherwise the stored number becomes
                    // the index.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif23.SelectedIndex = 3;
                    }
                    else
                    {
                        comboTakhfif23.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }


                    // View mode disables the three Noe-23 inputs along with the common ones.
                    comboTakhfif23.Enabled = false;
                    TNameShakhash23.Enabled = false;
                    TDate23.Enabled = false;
                    MohatPay23.Enabled = false;
                    ChSaken23.Enabled = false;
                    TMabAvarez23.Enabled = false;
                    TDT23.Enabled = false;
                    TMT23.Enabled = false;
                    TMabkol23.Enabled = false;
                    TSharh23.Enabled = false;
                    NoeD23.Enabled = false;
                    OmreD23.Enabled = false;
                    TedadD23.Enabled = false;

                    BtnMohasebe23.Enabled = false;
                    BtnDel23.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId23.Enabled = false;
                }
                else
                {
                    // A new record resets NoeD23 and OmreD23 to index 0, which requires both
                    // combos to have at least one item.
                    ChSaken23.Checked = false;
                    TNameShakhash23.Tag = "";
                    IdShaksh23 = "";
                    TNameShakhash23.Text = "";
                    TDate23.Text = Fensaro.set_data.date_roze;
                    MohatPay23.Text = Fensaro.set_data.date_roze;
                    TMabAvarez23.Text = "";
                    TDT23.Text = "";
                    TMT23.Text = "";
                    TMabkol23.Text = "";
                    TSharh23.Text = "";

                    NoeD23.SelectedIndex = 0;
                    OmreD23.SelectedIndex = 0;
                    TedadD23.Text = "";

                    // The Takhfif combo is re-enabled and set to its starting index 3.
                    comboTakhfif23.Enabled = true;
                    comboTakhfif23.SelectedIndex = 3;


                    TNameShakhash23.Enabled = true;
                    TDate23.Enabled = true;
                    MohatPay23.Enabled = true;
                    ChSaken23.Enabled = true;
                    NoeD23.Enabled = true;
                    OmreD23.Enabled = true;
                    TedadD23.Enabled = true;

                    // The amount boxes remain disabled in new-record mode as well.
                    TMabAvarez23.Enabled = false;
                    TDT23.Enabled = false;
                    TMT23.Enabled = false;
                    TMabkol23.Enabled = false;
                    TSharh23.Enabled = true;

                    BtnMohasebe23.Enabled = true;
                    BtnDel23.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId23.Enabled = true;

                    DataTable dts = new DataTable();
                    // The default description comes from the same bank and branch query; with no
                    // row, TSharh23 stays empty.
                    dts = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy + "'  and    (shobe.En = 1) ");
                    if (dts.Rows.Count > 0)
                    {

                        TSharh23.Text = "واریز به شماره حساب " + dts.Rows[0][1].ToString().Trim() + " بانک " + dts.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                    }
                    // ChSakenClik23 runs once the defaults are set.
                    ChSakenClik23();
                }

                // Publishes this tab's values to the shared fields that the rest of the form
                // reads.
                Mablagh_Kol = TMabkol23.Text.Trim();
                IdAvarez = TId23.Text.Trim();
                Idfard = IdShaksh23;
                MohlateEgdam = MohatPay23.Text;
            }
        }

        //Dg3


        private void Dg3_KeyUp(object sender, KeyEventArgs e)
        {
            // On each key release, the first cell of Dg3's current row is copied into TId3, so
            // moving through rows with the keyboard keeps TId3 in step. The copy raises TId3's
            // TextChanged only when the text actually differs. With no current row or a null cell,
            // the access throws and the empty catch leaves TId3 as it was.
            try
            {
                TId3.Text = Dg3.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        //Dg4

        private void Dg4_KeyUp(object sender, KeyEventArgs e)
        {
            // Dg4 feeds TId4 in the same way; any exception from a missing row or a null cell is
            // swallowed.
            try
            {
                TId4.Text = Dg4.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        //Dg5


        private void Dg5_KeyUp(object sender, KeyEventArgs e)
        {
            // For Dg5, cell 0 must hold the id, because column order, not a column name, picks the
            // value.
            try
            {

                TId5.Text = Dg5.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        //Dg6


        private void Dg6_KeyUp(object sender, KeyEventArgs e)
        {
            // Dg6 copies into TId6. A key press on an empty grid changes nothing.
            try
            {
                TId6.Text = Dg6.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        //Dg7


        private void Dg7_KeyUp(object sender, KeyEventArgs e)
        {
            // Dg7 writes to TId7 after each key release, including keys that do not move the row.
            try
            {
                TId7.Text = Dg7.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        //Dg8


        private void Dg8_KeyUp(object sender, KeyEventArgs e)
        {
            // Dg8's current-row id goes to TId8; failures are ignored silently.
            try
            {
                TId8.Text = Dg8.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        //Dg9

        private void Dg9_KeyUp(object sender, KeyEventArgs e)
        {
            // Dg9 updates TId9 from the first cell of the current row.
            try
            {
                TId9.Text = Dg9.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        //Dg10        

        private void Dg10_KeyUp(object sender, KeyEventArgs e)
        {
            // Dg10 mirrors its current row's id into TId10.
            try
            {
                TId10.Text = Dg10.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        //Dg11


        private void Dg11_KeyUp(object sender, KeyEventArgs e)
        {
            // Dg11 feeds TId11; a null CurrentRow is absorbed by the catch.
            try
            {
                TId11.Text = Dg11.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        //Dg12


        private void Dg12_KeyUp(object sender, KeyEventArgs e)
        {
            // Dg12 copies cell 0 into TId12 on key release.
            try
            {
                TId12.Text = Dg12.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        //Dg13

        private void Dg13_KeyUp(object sender, KeyEventArgs e)
        {
            // Dg13 sets TId13 from its current row.
            try
            {
                TId13.Text = Dg13.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        //Dg14



        private void Dg14_KeyUp(object sender, KeyEventArgs e)
        {
            // Dg14 writes its current row's first cell into TId14, ending the set of grid-to-id
            // handlers.
            try
            {
                TId14.Text = Dg14.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Escapes text for a single-quoted SQL literal by doubling each quote. A null becomes an
        /// empty string, and "5'1" becomes "5''1", which the database reads back as 5'1 inside the
        /// surrounding quotes. It is applied to the typed Id in the three queries above.
        /// </summary>
        private static string QuoteSqlLiteral(string value)
        {
            return (value ?? string.Empty).Replace("'", "''");
        }

    }
}
