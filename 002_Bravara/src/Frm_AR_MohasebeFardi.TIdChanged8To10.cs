/*
 * Fills or resets the panels for record types 8, 9 and 10 of the form whenever the matching Id box
 * changes. Each handler looks up Table_AR_MohasebeFardiParvane by Noe, Id and the current
 * ClsFunction.code_dy. On a hit it copies the stored values into the panel, disables the inputs
 * and leaves EditButton as the way forward. On a miss it clears the panel, puts today's date in
 * the date boxes, enables input and SaveButton, and writes a default description built from the
 * active bank branch. The form fields dtr, Mablagh_Kol, IdAvarez, Idfard and MohlateEgdam are
 * shared by all three handlers, so they hold the values of whichever handler ran last.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using BarcodeLib;
using BarcodeLib.Symbologies;
using System.Data.SqlClient;
using Fensaro;
using fensaro;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Runs on every change to TId8, so each keystroke in the box repeats the database lookup
        /// and redraws the type 8 panel.
        /// </summary>
        private void TId8_TextChanged(object sender, EventArgs e)
        {
            // A bare "0" is wiped instead of looked up. If TId8 raises TextChanged on assignment,
            // as a WinForms TextBox does, the handler runs again with an empty Id and takes the
            // lookup branch below.
            if (TId8.Text.Trim() == "0")
                TId8.Text = "";
            else
            {
                // TAvarez is made read-only on both the found and not-found paths, for any Id
                // other than "0".
                this.TAvarez.ReadOnly = true;
                // Single quotes in the Id and in code_dy are doubled before they go into the SQL
                // literal, so a quote in the box cannot end the string early. The result goes into
                // the shared dtr field, which replaces whatever the last lookup left there.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='8' and   Id='" + TId8.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'");
                if (dtr.Rows.Count > 0)
                {

                    // The key values Idkhanevade, the Tags, IdShaksh8 and CodeKhanevar8 come from
                    // the first row. The values shown on screen come from the last row. With one
                    // matching row they are the same row. With duplicate Ids the keys and the
                    // display can come from different rows.
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    // Convert.ToBoolean throws InvalidCastException if ChSaken2 is DBNull. The
                    // column must hold a value for this path to finish.
                    ChSaken8.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TShSabti8.Tag = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash8.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh8 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar8 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash8.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TShSabti8.Text = dtr.Rows[dtr.Rows.Count - 1]["TShSabti"].ToString();
                    TDate8.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay8.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    // The stored code is parsed as Int16 and used directly as the list position.
                    // An empty or non-numeric value throws FormatException, and a number outside
                    // the combo's item count throws ArgumentOutOfRangeException. Co2_8 takes its
                    // position from CoZavabet the same way.
                    Co1_8.SelectedIndex =Convert.ToInt16( dtr.Rows[0]["Co1_2"].ToString());
                    Co2_8.SelectedIndex = Convert.ToInt16(dtr.Rows[0]["CoZavabet"].ToString());
                    TSumAvarez8.Text = dtr.Rows[dtr.Rows.Count - 1]["TSumAvarez"].ToString();
                    TAvarezKarshenasi8.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezKarshenasi"].ToString();
                    TMabAvarez8.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT8.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT8.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol8.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh8.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    TMabK.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    // An empty Shart_T falls back to position 3, the same default a new record
                    // gets below. Otherwise the stored number is the position, so a stored "1"
                    // selects the second item.
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {

                        comboTakhfif8.SelectedIndex = 3;

                    }
                    else
                    {
                        comboTakhfif8.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }
                    

                    // A loaded record is shown read-only. Every input, BtnMohasebe8, BtnDel8 and
                    // TId8 itself are disabled, so the Id cannot be retyped until something
                    // re-enables TId8.
                    comboTakhfif8.Enabled = false;
                    TNameShakhash8.Enabled = false;
                    TShSabti8.Enabled = false;
                    TDate8.Enabled = false;
                    MohatPay8.Enabled = false;
                    TMabK.Enabled = false;
                    ChSaken8.Enabled = false;
                    TSumAvarez8.Enabled = false;
                    TAvarezKarshenasi8.Enabled = false;
                    TMabAvarez8.Enabled = false;
                    TDT8.Enabled = false;
                    TMT8.Enabled = false;
                    TMabkol8.Enabled = false;
                    TSharh8.Enabled = false;
                    BtnMohasebe8.Enabled = false;
                    BtnDel8.Enabled = false;
                    // Save is turned off and Edit on, so a stored record is changed through
                    // EditButton, not saved again as new.
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId8.Enabled = false;
                    Co1_8.Enabled = false;
                    Co2_8.Enabled = false;
                }
                else
                {
                    // No row matched, so the panel is treated as a new record. Lists return to
                    // their first item and the identity fields are cleared. This branch does not
                    // assign Idkhanevade or CodeKhanevar8.
                    Co1_8.SelectedIndex = 0;
                    Co2_8.SelectedIndex = 0;
                    Co1_8.Enabled= true;
                    Co2_8.Enabled = true;
                    ChSaken8.Checked = false;
                    TShSabti8.Tag =  "";
                    TNameShakhash8.Tag = "";
                    IdShaksh8 = "";
                    TNameShakhash8.Text = "";
                    TShSabti8.Text = "";
                    // Both date boxes start from Fensaro.set_data.date_roze instead of being left
                    // empty.
                    TDate8.Text = Fensaro.set_data.date_roze;
                    MohatPay8.Text = Fensaro.set_data.date_roze;
                    TMabK.Text = "";
                    TSumAvarez8.Text = "";
                    TAvarezKarshenasi8.Text = "";
                    TMabAvarez8.Text = "";
                    TDT8.Text = "";
                    TMT8.Text = "";
                    TMabkol8.Text = "";
                    TSharh8.Text = "";
                    comboTakhfif8.Enabled = true;
                    comboTakhfif8.SelectedIndex=3;
                    TNameShakhash8.Enabled = true;
                    TShSabti8.Enabled = true;
                    TDate8.Enabled = true;
                    MohatPay8.Enabled = true;
                    TMabK.Enabled = true;
                    ChSaken8.Enabled = true;
                    TSumAvarez8.Enabled = true;
                    TAvarezKarshenasi8.Enabled = true;
                    // TMabAvarez8, TDT8, TMT8 and TMabkol8 stay disabled on this path as well.
                    // They are only filled from a stored row or by other code, never typed.
                    TMabAvarez8.Enabled = false;
                    TDT8.Enabled = false;
                    TMT8.Enabled = false;
                    TMabkol8.Enabled = false;
                    TSharh8.Enabled = true;
                    BtnMohasebe8.Enabled = true;
                    BtnDel8.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId8.Enabled = true;
                    // ChSakenClik8 runs after ChSaken8 has been unchecked, so it acts on the
                    // cleared state rather than on whatever the previous record left.
                    ChSakenClik8();
                    DataTable dtr6 = new DataTable();
                    // Finds the bank name and the branch fax column for the branch whose five
                    // codes, trimmed and joined with "/", equal code_dy and whose En flag is 1.
                    // For example, codes 1, 2, 3, 4, 5 produce "1/2/3/4/5".
                    dtr6 = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy.Replace("'", "''") + "'  and    (shobe.En = 1) ");
                    // Only the first matching branch is used: the fax column (index 1), then the
                    // bank name (index 0), then ClsFunction.Name_dy. With no match, TSharh8 keeps
                    // the empty text set above.
                    if (dtr6.Rows.Count > 0)
                        TSharh8.Text = "واریز به شماره حساب " + dtr6.Rows[0][1].ToString().Trim() + " بانک " + dtr6.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                }
                // These shared fields are refreshed on both paths. After a miss, Mablagh_Kol is ""
                // because TMabkol8 was just cleared, and Idfard is "" because IdShaksh8 was reset.
                Mablagh_Kol = TMabkol8.Text.Trim();
                IdAvarez = TId8.Text.Trim();
                Idfard = IdShaksh8;
                MohlateEgdam = MohatPay8.Text;
            }
        }
        /// <summary>
        /// Same flow as TId8_TextChanged for Noe 9. This panel has a single list, Co1_9, and
        /// TMasahatHerfa takes the area value.
        /// </summary>
        private void TId9_TextChanged(object sender, EventArgs e)
        {
            if (TId9.Text.Trim() == "0")
                TId9.Text = "";           
            else
            {
                this.TAvarez.ReadOnly = true;
                // Same quote-doubling lookup, filtered on Noe 9. It replaces the shared dtr field
                // again.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='9' and   Id='" + TId9.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'");
                if (dtr.Rows.Count > 0)
                {
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    ChSaken9.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TShSabti9.Tag = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash9.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh9 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar9 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash9.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TShSabti9.Text = dtr.Rows[dtr.Rows.Count - 1]["TShSabti"].ToString();
                    TDate9.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    // TMasahatK goes to TMasahatHerfa here, while the type 8 panel puts the same
                    // column into TMabK.
                    TMasahatHerfa.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    MohatPay9.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    // As with Co1_8, the stored text must parse as Int16 and fall inside Co1_9's
                    // items, or the assignment throws.
                    Co1_9.SelectedIndex = (int)Convert.ToInt16(dtr.Rows[0]["Co1_2"].ToString());
                    TSumAvarez9.Text = dtr.Rows[dtr.Rows.Count - 1]["TSumAvarez"].ToString();
                    TAvarezKarshenasi9.Text = dtr.Rows[dtr.Rows.Count - 1]["TAvarezKarshenasi"].ToString();
                    TMabAvarez9.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT9.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT9.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol9.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh9.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif9.SelectedIndex = 3;

                    }
                    else
                    {
                        comboTakhfif9.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }
                    comboTakhfif9.Enabled = false;
                    TNameShakhash9.Enabled = false;
                    TShSabti9.Enabled = false;
                    TDate9.Enabled = false;
                    TMasahatHerfa.Enabled = false;
                    MohatPay9.Enabled = false;
                    // TZirBana is disabled here and also by TId10_TextChanged, so both panels
                    // change its state. Its text is not loaded from the row on this path.
                    TZirBana.Enabled = false;
                    ChSaken9.Enabled = false;
                    TSumAvarez9.Enabled = false;
                    TAvarezKarshenasi9.Enabled = false;
                    TMabAvarez9.Enabled = false;
                    TDT9.Enabled = false;
                    TMT9.Enabled = false;
                    TMabkol9.Enabled = false;
                    TSharh9.Enabled = false;
                    BtnMohasebe9.Enabled = false;
                    BtnDel9.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId9.Enabled = false;
                    Co1_9.Enabled = false;

                }
                else
                {
                    // New-record reset for type 9, mirroring the type 8 branch. Idkhanevade and
                    // CodeKhanevar9 are not assigned here.
                    Co1_9.SelectedIndex = 0;
                    Co1_9.Enabled = true;
                    ChSaken9.Checked = false;
                    TShSabti9.Tag = "";
                    TNameShakhash9.Tag = "";
                    IdShaksh9 = "";
                    TNameShakhash9.Text = "";
                    TShSabti9.Text = "";
                    TDate9.Text = Fensaro.set_data.date_roze;
                    // Clear() empties the area box, which has the same effect as the ""
                    // assignments used for the other boxes.
                    TMasahatHerfa.Clear();
                    MohatPay9.Text = Fensaro.set_data.date_roze;
                    // TZirBana is emptied and enabled here. Its value is not read back anywhere in
                    // these handlers.
                    TZirBana.Text = "";
                    TSumAvarez9.Text = "";
                    TAvarezKarshenasi9.Text = "";
                    TMabAvarez9.Text = "";
                    TDT9.Text = "";
                    TMT9.Text = "";
                    TMabkol9.Text = "";
                    TSharh9.Text = "";
                    comboTakhfif9.Enabled = true;
                    comboTakhfif9.SelectedIndex = 3;
                    TNameShakhash9.Enabled = true;
                    TShSabti9.Enabled = true;
                    TDate9.Enabled = true;
                    TMasahatHerfa.Enabled = true;
                    MohatPay9.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken9.Enabled = true;
                    TSumAvarez9.Enabled = true;
                    TAvarezKarshenasi9.Enabled = true;
                    TMabAvarez9.Enabled = false;
                    TDT9.Enabled = false;
                    TMT9.Enabled = false;
                    TMabkol9.Enabled = false;
                    TSharh9.Enabled = true;
                    BtnMohasebe9.Enabled = true;
                    BtnDel9.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId9.Enabled = true;
                    // ChSakenClik9 is called after ChSaken9 is unchecked, so it reacts to the
                    // reset checkbox.
                    ChSakenClik9();
                    DataTable dtr6 = new DataTable();
                    // Same active-branch lookup as for type 8. The description is only filled when
                    // a branch row exists.
                    dtr6 = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy.Replace("'", "''") + "'  and    (shobe.En = 1) ");
                    if (dtr6.Rows.Count > 0)
                        TSharh9.Text = "واریز به شماره حساب " + dtr6.Rows[0][1].ToString().Trim() + " بانک " + dtr6.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                }
                // The last handler to run decides these shared values, so switching from panel 8
                // to panel 9 replaces panel 8's amount, Id, person and deadline.
                Mablagh_Kol = TMabkol9.Text.Trim();
                IdAvarez = TId9.Text.Trim();
                Idfard = IdShaksh9;
                MohlateEgdam = MohatPay9.Text;
            }
        }
        /// <summary>
        /// Same flow for Noe 10. This panel has no TSumAvarez or TAvarezKarshenasi boxes, and its
        /// two area values go to TMSF and TTRF.
        /// </summary>
        private void TId10_TextChanged(object sender, EventArgs e)
        {
            if (TId10.Text.Trim() == "0")
                TId10.Text = "";
            else
            {
                this.TAvarez.ReadOnly = true;
                // Same quote-doubling lookup, filtered on Noe 10. It overwrites dtr again.
                dtr = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane  where   Noe='10' and   Id='" + TId10.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'");
                if (dtr.Rows.Count > 0)
                {
                    Idkhanevade = dtr.Rows[0]["CodeKhanevar"].ToString();
                    ChSaken10.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["ChSaken2"]);
                    TShSabti10.Tag = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash10.Tag = dtr.Rows[0]["IdShaksh"].ToString();
                    IdShaksh10 = dtr.Rows[0]["IdShaksh"].ToString();
                    CodeKhanevar10 = dtr.Rows[0]["CodeKhanevar"].ToString();
                    TNameShakhash10.Text = dtr.Rows[dtr.Rows.Count - 1]["TNameShakhash2"].ToString();
                    TShSabti10.Text = dtr.Rows[dtr.Rows.Count - 1]["TShSabti"].ToString();
                    TDate10.Text = dtr.Rows[dtr.Rows.Count - 1]["TDate2"].ToString();
                    MohatPay10.Text = dtr.Rows[dtr.Rows.Count - 1]["MohatPay"].ToString();
                    // TMasahatK fills TMSF and TMsahatHamkaf fills TTRF, both from the last
                    // matching row.
                    TMSF.Text = dtr.Rows[dtr.Rows.Count - 1]["TMasahatK"].ToString();
                    TTRF.Text = dtr.Rows[dtr.Rows.Count - 1]["TMsahatHamkaf"].ToString();
                    Co1_10.SelectedIndex = (int)Convert.ToInt16(dtr.Rows[0]["Co1_2"].ToString());
                    TMabAvarez10.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabAvarez2"].ToString();
                    TDT10.Text = dtr.Rows[dtr.Rows.Count - 1]["TDT2"].ToString();
                    TMT10.Text = dtr.Rows[dtr.Rows.Count - 1]["TMT2"].ToString();
                    TMabkol10.Text = dtr.Rows[dtr.Rows.Count - 1]["TMabkol2"].ToString();
                    TSharh10.Text = dtr.Rows[dtr.Rows.Count - 1]["TSharh2"].ToString();
                    if (dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
                    {
                        comboTakhfif10.SelectedIndex = 3;

                    }
                    else
                    {
                        comboTakhfif10.SelectedIndex = Convert.ToInt32(dtr.Rows[dtr.Rows.Count - 1]["Shart_T"].ToString());
                    }
                    comboTakhfif10.Enabled = false;
                    TNameShakhash10.Enabled = false;
                    TShSabti10.Enabled = false;
                    TDate10.Enabled = false;
                    MohatPay10.Enabled = false;
                    // TZirBana is the same control the type 9 handler toggles, so loading a type
                    // 10 record also disables it for panel 9.
                    TZirBana.Enabled = false;
                    ChSaken10.Enabled = false;
                    TMabAvarez10.Enabled = false;
                    TDT10.Enabled = false;
                    TMT10.Enabled = false;
                    TMabkol10.Enabled = false;
                    TSharh10.Enabled = false;
                    BtnMohasebe10.Enabled = false;
                    BtnDel10.Enabled =false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId10.Enabled = false;
                    // TMSF, TTRF and Co1_10 are locked along with the rest, keeping the loaded
                    // record read-only until EditButton is used.
                    TMSF.Enabled = false;
                    TTRF.Enabled = false;
                    this.Co1_10.Enabled = false;
                }
                else
                {
                    // New-record path for type 10. The area boxes and the list are enabled and
                    // reset before the shared reset steps. Idkhanevade and CodeKhanevar10 are not
                    // assigned here.
                    Co1_10.Enabled = true;
                    TMSF.Enabled = true;
                    TTRF.Enabled = true;
                    TMSF.Text = "";
                    TTRF.Text = "";
                    Co1_10.SelectedIndex = 0;
                    ChSaken10.Checked = false;
                    TShSabti10.Tag = "";
                    TNameShakhash10.Tag = "";
                    IdShaksh10 = "";
                    TNameShakhash10.Text = "";
                    TShSabti10.Text = "";
                    TDate10.Text = Fensaro.set_data.date_roze;
                    MohatPay10.Text = Fensaro.set_data.date_roze;
                    // TZirBana is cleared and re-enabled on this path as well, which also affects
                    // panel 9.
                    TZirBana.Text = "";
                    TMabAvarez10.Text = "";
                    TDT10.Text = "";
                    TMT10.Text = "";
                    TMabkol10.Text = "";
                    TSharh10.Text = "";
                    comboTakhfif10.Enabled = true;
                    comboTakhfif10.SelectedIndex = 3;
                    TNameShakhash10.Enabled = true;
                    TShSabti10.Enabled = true;
                    TDate10.Enabled = true;
                    MohatPay10.Enabled = true;
                    TZirBana.Enabled = true;
                    ChSaken10.Enabled = true;
                    TMabAvarez10.Enabled = false;
                    TDT10.Enabled = false;
                    TMT10.Enabled = false;
                    TMabkol10.Enabled = false;
                    TSharh10.Enabled = true;
                    BtnMohasebe10.Enabled = true;
                    BtnDel10.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    toolStripButton1.Enabled = true;
                    toolStripButton3.Enabled = true;
                    TId10.Enabled = true;
                    // ChSakenClik10 runs after ChSaken10 is unchecked, so it reacts to the cleared
                    // checkbox.
                    ChSakenClik10();
                    DataTable dtr6 = new DataTable();
                    dtr6 = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy.Replace("'", "''") + "'  and    (shobe.En = 1) ");
                    if (dtr6.Rows.Count > 0)
                        TSharh10.Text = "واریز به شماره حساب " + dtr6.Rows[0][1].ToString().Trim() + " بانک " + dtr6.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
                }
                // As in the other handlers, these shared fields now reflect panel 10. After a
                // miss, Mablagh_Kol and Idfard are both "".
                Mablagh_Kol = TMabkol10.Text.Trim();
                IdAvarez = TId10.Text.Trim();
                Idfard = IdShaksh10;
                MohlateEgdam = MohatPay10.Text;
            }
        }
    }
}
