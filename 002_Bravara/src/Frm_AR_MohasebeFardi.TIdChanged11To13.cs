/*
 * Three TextChanged handlers, for record kinds 11, 12 and 13, look up the typed record number in
 * Table_AR_MohasebeFardiParvane for the current code_dy and switch that kind's controls between
 * two states. When a row is found, its values are copied into the controls and the block is
 * locked, leaving Edit and two toolbar buttons usable. When no row is found, the block is cleared
 * and opened for a new entry, the matching ChSakenClik method runs, and the note is prefilled from
 * a bank branch. Each handler ends by writing Mablagh_Kol, IdAvarez, Idfard and MohlateEgdam,
 * which all kinds share, so the handler that ran last sets their values.
 */
using System;
using System.Data;
using System.Windows.Forms;
using fensaro;

#pragma warning disable CS1591


namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        #region Event

        /// <summary>
        /// Runs on every change of TId12, so each keystroke repeats the lookup for Noe 12. TAvarez
        /// becomes read-only on every lookup, whether or not a row is found.
        /// </summary>
        private void TId12_TextChanged(object sender, EventArgs e)
        {
            // A typed "0" is wiped and the handler returns. The assignment raises this handler
            // again with an empty value, which runs the lookup with Id='' and, unless a row has an
            // empty Id, resets the block for a new entry.
            if (TId12.Text.Trim() == "0")
            {
                TId12.Text = "";
                return;
            }

            TAvarez.ReadOnly = true;
            {
                // Single quotes in the typed number are doubled so it stays inside the SQL
                // literal. For example, 4'2 is sent as 4''2. The result goes into the shared form
                // field dtr.
                dtr = ClsFunction.FunQry(false, "  select  *   from Table_AR_MohasebeFardiParvane  where   Noe='12' and   Id='" + TId12.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "'");
                // If several rows share this Id, the person and household ids come from the first
                // row and every displayed value comes from the last row.
                if (dtr.Rows.Count > 0)
                {
                    // Convert.ToBoolean throws InvalidCastException when ChSaken2 is DBNull, so
                    // the load stops before any other control is filled.
                    ChSaken12.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    // The person id is kept both in the Tag and in IdShaksh12. The shared Idfard
                    // is later read from IdShaksh12.
                    TNameShakhash12.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh12 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar12 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash12.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TDate12.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay12.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    // For kind 12, TMasahatK has two uses. ChGAmd is checked only when its trimmed
                    // text is exactly "1", so "1.0" leaves it unchecked. The same value is also
                    // shown as text in TOmreDarakht.
                    if (dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString().Trim() == "1")
                        ChGAmd.Checked = true;
                    else
                        ChGAmd.Checked = false;
                    TOmreDarakht.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    TDarsadAzaf.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatHamkaf"].ToString();
                    TMabAvarez12.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT12.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT12.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol12.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh12.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    // DBNull.ToString() returns an empty string, so a null Shart_T also takes this
                    // branch and shows option 3, the same default a new entry gets.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif12.SelectedIndex = 3;
                    }
                    else
                    {
                        // Shart_T must hold an integer that is a valid index into comboTakhfif12.
                        // Non-numeric text throws FormatException, and an index outside the list
                        // throws ArgumentOutOfRangeException.
                        comboTakhfif12.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());

                    }


                    // A loaded record is locked. This includes the shared TZirBana, even though
                    // the kind 12 load does not fill it.
                    comboTakhfif12.Enabled = false;
                    TNameShakhash12.Enabled = false;
                    TDate12.Enabled = false;
                    MohatPay12.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken12.Enabled = false;
                    TMabAvarez12.Enabled = false;
                    TDT12.Enabled = false;
                    TMT12.Enabled = false;
                    TMabkol12.Enabled = false;
                    TSharh12.Enabled = false;
                    BtnMohasebe12.Enabled = false;
                    BtnDel12.Enabled = false;

                    // Save stays off and Edit on, so a loaded record can only change after Edit.
                    // TId12 is disabled too, so typing cannot swap the shown record.
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId12.Enabled = false;
                    ChGAmd.Enabled = false;
                    TOmreDarakht.Enabled = false;
                    TDarsadAzaf.Enabled = false;
                }
                else
                {
                    // No saved record under this number. The kind 12 extra inputs are cleared and
                    // made editable first, then the common fields are reset.
                    ChGAmd.Checked = false;
                    TOmreDarakht.Text = "";
                    TDarsadAzaf.Text = "";
                    ChGAmd.Enabled = true;
                    TOmreDarakht.Enabled = true;
                    TDarsadAzaf.Enabled = true;
                    ChSaken12.Checked = false;
                    TNameShakhash12.Tag = "";
                    IdShaksh12 = "";
                    TNameShakhash12.Text = "";
                    // Both the record date and the payment deadline start at
                    // Fensaro.set_data.date_roze.
                    TDate12.Text = Fensaro.set_data.date_roze;
                    MohatPay12.Text = Fensaro.set_data.date_roze;
                    TZirBana.Text = "";
                    TMabAvarez12.Text = "";
                    TDT12.Text = "";
                    TMT12.Text = "";
                    TMabkol12.Text = "";
                    TSharh12.Text = "";

                    comboTakhfif12.Enabled = true;
                    // Option 3 is the default discount, so comboTakhfif12 needs at least four
                    // items or this line throws.
                    comboTakhfif12.SelectedIndex = 3;
                    TNameShakhash12.Enabled = true;
                    TDate12.Enabled = true;
                    MohatPay12.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken12.Enabled = true;
                    // The amount and total boxes stay disabled. Only the inputs and the note can
                    // be typed into.
                    TMabAvarez12.Enabled = false;
                    TDT12.Enabled = false;
                    TMT12.Enabled = false;
                    TMabkol12.Enabled = false;
                    TSharh12.Enabled = true;
                    BtnMohasebe12.Enabled = true;
                    BtnDel12.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId12.Enabled = true;
                    // Called after every control is cleared and enabled, so ChSakenClik12 starts
                    // from the reset state.
                    ChSakenClik12();
                    DataTable dtinfoShb;
                    dtinfoShb = new DataTable();
                    // Matches enabled branches (En = 1) whose five trimmed codes, joined with '/',
                    // equal code_dy. For example, codes "1", "2", "3", "4", "5" give "1/2/3/4/5".
                    dtinfoShb = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy + "'  and    (shobe.En = 1) ");
                    // With no matching branch, the note stays empty as cleared above. With several
                    // matches, only the first row is used.
                    if (dtinfoShb.Rows.Count > 0)
                    {

                        // Column 1 (shobe.fax) and column 0 (bank.name_b) are placed into the
                        // fixed note text, followed by ClsFunction.Name_dy.
                        TSharh12.Text = "واریز به شماره حساب " + dtinfoShb.Rows[0][1].ToString().Trim() + " بانک " + dtinfoShb.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;

                    }
                }

                // Refreshed on both paths. For a new entry, Mablagh_Kol and Idfard are empty while
                // IdAvarez holds the typed number.
                Mablagh_Kol = TMabkol12.Text.Trim();
                IdAvarez = TId12.Text.Trim() ;
                Idfard = IdShaksh12;

                // Unlike the three values above, MohlateEgdam takes the date text untrimmed.
                MohlateEgdam = MohatPay12.Text;
            }
        }


        /// <summary>
        /// Same lookup and two-state switch for Noe 11. This kind also fills a registration number
        /// (TShSabti11), two measurement boxes and two selectors.
        /// </summary>
        private void TId11_TextChanged(object sender, EventArgs e)
        {
            if (TId11.Text.Trim() == "0")
            {
                TId11.Text = "";
                return;
            }

            TAvarez.ReadOnly = true;
            {
                // Same query shape as kind 12, with Noe fixed to 11 and the typed number
                // quote-doubled.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='11' and   Id='" + TId11.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dtr.Rows.Count > 0)
                {

                    // Idkhanevade, TShSabti11.Tag and CodeKhanevar11 all take CodeKhanevar from
                    // the first row.
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    ChSaken11.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TShSabti11.Tag = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash11.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh11 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar11 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash11.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TShSabti11.Text = dtr.Rows[dtr.Rows.Count - 1]["TShSabti"].ToString();
                    TDate11.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay11.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    TMST.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    TTMT.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatHamkaf"].ToString();
                    // Co1_2 and CoZavabet are read from the first row and parsed as Int16.
                    // Non-numeric text throws FormatException, and a value outside either list
                    // throws ArgumentOutOfRangeException, in both cases before the amounts are
                    // filled.
                    Co1_11.SelectedIndex = Convert.ToInt16(dtr.Rows[0]["Co1_2"].ToString());
                    Co2_11.SelectedIndex = Convert.ToInt16(dtr.Rows[0]["CoZavabet"].ToString());

                    TMabAvarez11.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT11.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT11.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol11.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh11.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    // An empty or null Shart_T shows option 3. Any other value must be a valid
                    // integer index.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif11.SelectedIndex = 3;
                    }
                    else
                    {
                        comboTakhfif11.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());

                    }

                    // Locks the loaded record, including the measurement boxes and both selectors.
                    comboTakhfif11.Enabled = false;
                    TNameShakhash11.Enabled = false;
                    TShSabti11.Enabled = false;
                    TDate11.Enabled = false;
                    MohatPay11.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken11.Enabled = false;
                    TMabAvarez11.Enabled = false;
                    TDT11.Enabled = false;
                    TMT11.Enabled = false;
                    TMabkol11.Enabled = false;
                    TSharh11.Enabled = false;
                    BtnMohasebe11.Enabled = false;
                    BtnDel11.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId11.Enabled = false;
                    TMST.Enabled = false;
                    TTMT.Enabled = false;
                    Co1_11.Enabled = false;
                    Co2_11.Enabled = false;
                }
                else
                {
                    // New entry for kind 11. The measurements and both selectors are opened, the
                    // selectors are set to their first item and the measurements are cleared, then
                    // the common fields are reset.
                    TMST.Enabled = true;
                    TTMT.Enabled = true;
                    Co1_11.Enabled = true;
                    Co2_11.Enabled = true;
                    Co2_11.SelectedIndex = 0;
                    TMST.Text = "";
                    TTMT.Text = "";
                    Co1_11.SelectedIndex = 0;

                    ChSaken11.Checked = false;
                    TShSabti11.Tag = "";
                    TNameShakhash11.Tag = "";
                    IdShaksh11 = "";
                    TNameShakhash11.Text = "";
                    TShSabti11.Text = "";
                    TDate11.Text = Fensaro.set_data.date_roze;
                    MohatPay11.Text = Fensaro.set_data.date_roze;
                    TZirBana.Text = "";
                    TMabAvarez11.Text = "";
                    TDT11.Text = "";
                    TMT11.Text = "";
                    TMabkol11.Text = "";
                    TSharh11.Text = "";
                    // comboTakhfif11 is enabled and set to the default option 3.
                    comboTakhfif11.Enabled = true;
                    comboTakhfif11.SelectedIndex = 3;
                    TNameShakhash11.Enabled = true;
                    TShSabti11.Enabled = true;
                    TDate11.Enabled = true;
                    MohatPay11.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken11.Enabled = true;
                    TMabAvarez11.Enabled = false;
                    TDT11.Enabled = false;
                    TMT11.Enabled = false;
                    TMabkol11.Enabled = false;
                    TSharh11.Enabled = true;
                    BtnMohasebe11.Enabled = true;
                    BtnDel11.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;

                    TId11.Enabled = true;

                    // Runs after the reset so it sees cleared, enabled controls.
                    ChSakenClik11();
                    DataTable dtinfoShb;
                    dtinfoShb = new DataTable();
                    // Same branch lookup as kind 12. The note is filled only when an enabled
                    // branch matches code_dy.
                    dtinfoShb = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy + "'  and    (shobe.En = 1) ");
                    if (dtinfoShb.Rows.Count > 0)
                    {

                        TSharh11.Text = "واریز به شماره حساب " + dtinfoShb.Rows[0][1].ToString().Trim() + " بانک " + dtinfoShb.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;

                    }

                }
                // The shared fields now carry the kind 11 values, replacing those from any earlier
                // lookup of another kind.
                Mablagh_Kol = TMabkol11.Text.Trim();
                IdAvarez = TId11.Text.Trim();
                Idfard = IdShaksh11;

                MohlateEgdam = MohatPay11.Text;
            }
        }

        /// <summary>
        /// Same lookup and two-state switch for Noe 13. It also shows a building-type name resolved
        /// from Table_EP_Tarif.
        /// </summary>
        private void TId13_TextChanged(object sender, EventArgs e)
        {
            if (TId13.Text.Trim() == "0")
            {
                TId13.Text = "";
                return;
            }

            TAvarez.ReadOnly = true;
            {
                // The subquery adds NameSakhtemanTag, a Name from Table_EP_Tarif whose Id equals
                // the record's TMasahatK under a fixed FormName. top(1) keeps it to one value.
                // With no match it is DBNull and shows as an empty string.
                dtr = ClsFunction.FunQry(false, "  select  *,(select top(1) Name from Table_EP_Tarif where  Id=Table_AR_MohasebeFardiParvane.TMasahatK and FormName='نوع ساختمان') as NameSakhtemanTag   from Table_AR_MohasebeFardiParvane  where   Noe='13' and   Id='" + TId13.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dtr.Rows.Count > 0)
                {

                    // Unlike kind 11, both selector indexes come from the last row and are parsed
                    // as Int32. Bad or out-of-range values throw before any other control is
                    // filled.
                    Co1_13.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Co1_2"].ToString());
                    Co2_13.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["CoZavabet"].ToString());
                    // TNS shows the resolved name, and its Tag keeps the raw TMasahatK id the name
                    // was looked up by.
                    TNS.Text = dtr.Rows[dtr.Rows.Count - 1]["NameSakhtemanTag"].ToString();
                    TNS.Tag = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    TMArse.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatHamkaf"].ToString();
                    TMasAyan.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatAval"].ToString();
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    // Throws InvalidCastException if ChSaken2 is DBNull.
                    ChSaken13.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TShSabti13.Tag = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash13.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh13 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar13 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash13.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TShSabti13.Text = dtr.Rows[dtr.Rows.Count - 1]["TShSabti"].ToString();
                    TDate13.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay13.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    // The shared TZirBana also receives TMasahatK, the same value held in TNS.Tag.
                    TZirBana.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    TMabAvarez13.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT13.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT13.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol13.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh13.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    // An empty or null Shart_T shows option 3. Any other value must be a valid
                    // integer index into comboTakhfif13.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif13.SelectedIndex = 3;
                    }
                    else
                    {
                        comboTakhfif13.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());

                    }


                    // Locks the loaded record, including the selectors and the building fields.
                    comboTakhfif13.Enabled = false;
                    TNameShakhash13.Enabled = false;
                    TShSabti13.Enabled = false;
                    TDate13.Enabled = false;
                    MohatPay13.Enabled = false;
                    TZirBana.Enabled = false;
                    ChSaken13.Enabled = false;
                    TMabAvarez13.Enabled = false;
                    TDT13.Enabled = false;
                    TMT13.Enabled = false;
                    TMabkol13.Enabled = false;
                    TSharh13.Enabled = false;
                    BtnMohasebe13.Enabled = false;
                    BtnDel13.Enabled = false;

                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId13.Enabled = false;
                    Co1_13.Enabled = false;
                    Co2_13.Enabled = false;
                    TNS.Enabled = false;
                    TMArse.Enabled = false;
                    TMasAyan.Enabled = false;
                }
                else
                {

                    // New entry for kind 13. TNS.Tag is reset to "0" rather than an empty string,
                    // unlike the other Tags cleared below.
                    Co1_13.SelectedIndex = 0;
                    Co2_13.SelectedIndex = 0;
                    TNS.Text = "";
                    TNS.Tag = "0";
                    TMArse.Text = "";
                    TMasAyan.Text = "";
                    Co1_13.Enabled = true;
                    Co2_13.Enabled = true;
                    TNS.Enabled = true;
                    TMArse.Enabled = true;
                    TMasAyan.Enabled = true;
                    ChSaken13.Checked = false;
                    TShSabti13.Tag = "";
                    TNameShakhash13.Tag = "";
                    IdShaksh13 = "";
                    TNameShakhash13.Text = "";
                    TShSabti13.Text = "";
                    TDate13.Text = Fensaro.set_data.date_roze;
                    MohatPay13.Text = Fensaro.set_data.date_roze;
                    // The shared TZirBana is emptied here as well.
                    TZirBana.Text = "";
                    TMabAvarez13.Text = "";
                    TDT13.Text = "";
                    TMT13.Text = "";
                    TMabkol13.Text = "";
                    TSharh13.Text = "";

                    comboTakhfif13.Enabled = true;
                    comboTakhfif13.SelectedIndex = 3;
                    TNameShakhash13.Enabled = true;
                    TShSabti13.Enabled = true;
                    TDate13.Enabled = true;
                    MohatPay13.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken13.Enabled = true;
                    TMabAvarez13.Enabled = false;
                    TDT13.Enabled = false;
                    TMT13.Enabled = false;
                    TMabkol13.Enabled = false;
                    TSharh13.Enabled = true;
                    BtnMohasebe13.Enabled = true;
                    BtnDel13.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;

                    TId13.Enabled = true;

                    // Runs after the reset so it sees cleared, enabled controls.
                    ChSakenClik13();
                    DataTable dtinfoShb;
                    dtinfoShb = new DataTable();
                    // Same branch lookup. Only the first matching row is used for the note.
                    dtinfoShb = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy + "'  and    (shobe.En = 1) ");
                    if (dtinfoShb.Rows.Count > 0)
                    {

                        TSharh13.Text = "واریز به شماره حساب " + dtinfoShb.Rows[0][1].ToString().Trim() + " بانک " + dtinfoShb.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;

                    }

                }
                // The shared fields now carry the kind 13 values. For a new entry, Mablagh_Kol and
                // Idfard are empty.
                Mablagh_Kol = TMabkol13.Text.Trim();
                IdAvarez = TId13.Text.Trim();
                Idfard = IdShaksh13;

                MohlateEgdam = MohatPay13.Text;
            }
        }
        #endregion

    }
}
