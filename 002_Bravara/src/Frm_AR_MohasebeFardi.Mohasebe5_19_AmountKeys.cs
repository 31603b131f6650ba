/*
 * Handles the calculate, clear and key-up events of several numbered sections of
 * Frm_AR_MohasebeFardi; each section's text boxes and grids carry its number. Calculate buttons
 * check the required fields and the date, read a rate from a settings table filtered by code_dy
 * and a date range, and write amounts into their section's boxes. Key-up handlers rebuild a
 * section's total from typed amounts and clear its TDT/TMT boxes, so the TMabkol box shows the
 * unreduced total. Grid end-edit handlers keep column 7 of each row equal to the sum of columns 8
 * to 12 and total column 7 into a summary box. SQL is built as text, with typed text and dates
 * passed through SqlLiteral.
 */
using Fensaro;
using System;
using System.Data;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Doubles each single quote so the value can sit inside a '...' SQL literal, e.g. O'Neil
        /// becomes O''Neil. A null value becomes an empty string instead of throwing.
        /// </summary>
        private static string SqlLiteral(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        /// <summary>
        /// Computes section 5 from the built-up area in TZirBana and the date in TDate5. The rate
        /// row must match both the area band and the date before any box is written.
        /// </summary>
        private void BtnMohasebe5_Click(object sender, EventArgs e)
        {
            // Any exception ends the handler with no message, leaving whatever boxes were already
            // written.
            try
            {
                // TAvarez is shared by all sections, so its box must be filled here as well as the
                // section 5 fields.
                if (string.IsNullOrEmpty(TNameShakhash5.Text.Trim()) || string.IsNullOrEmpty(TAvarez.Text.Trim()) || 
                    string.IsNullOrEmpty(TDate5.Text.Trim()) || string.IsNullOrEmpty(TZirBana.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }

                // A date that fails ClsFunction.IsDate never reaches the query below.
                if (!ClsFunction.IsDate(TDate5.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }

                // A row matches when the area lies between TZibanaAs and TZibanaTa inclusive and
                // the date lies from TDateAsPA onward, with an empty TDateTaPA counting as an open
                // end. ORDER BY Id DESC puts the highest Id first, and only that first row is
                // used.
                DataTable dtH = ClsFunction.FunQry(false, $"select TMabPz  from Table_ER_ZarayebLisParvaneAlmosana where  code_dy='{ClsFunction.code_dy}' and  TZibanaAs<='{ClsFunction.Val(TZirBana.Text.Trim())}' and  TZibanaTa>='{ClsFunction.Val(TZirBana.Text.Trim())}' and  TDateAsPA<='{SqlLiteral(TDate5.Text.Trim())}'  and (  TDateTaPA>='{SqlLiteral(TDate5.Text.Trim())}' or TDateTaPA='') ORDER BY Id DESC  ");
                
                // With no matching rate the handler returns silently, so results from an earlier
                // calculation stay on screen.
                if (dtH.Rows.Count < 1) return;
                double mp = ClsFunction.Val(dtH.Rows[0]["TMabPz"].ToString().Trim());
                
                // Example: a rate of 5000 and an area of 120 give 600000, rounded to a whole
                // number.
                TSumAvarez5.Text = Math.Round(mp * ClsFunction.Val(TZirBana.Text.Trim())).ToString();
                // Adds whatever mohasebe2Kar returns for TDate5 to the rounded area charge. That
                // method is called again on the next line and its result is shown on its own.
                TMabAvarez5.Text = (Math.Round(mp * ClsFunction.Val(TZirBana.Text.Trim())) + mohasebe2Kar(TDate5.Text)).ToString();
                TAvarezKarshenasi5.Text = mohasebe2Kar(TDate5.Text).ToString();
                // Reads TMabAvarez5 back from the box just written and subtracts the amount typed
                // in TMT5, e.g. 650000 minus 50000 gives 600000.
                TMabkol5.Text = (ClsFunction.Val(TMabAvarez5.Text.Trim()) - ClsFunction.Val(TMT5.Text)).ToString();
            }
            catch { }
        }

        /// <summary>
        /// Clears the section 5 results, including the TDT5/TMT5 deduction boxes, but leaves the
        /// inputs in place.
        /// </summary>
        private void BtnDel5_Click(object sender, EventArgs e)
        {
            TAvarezKarshenasi5.Clear(); TSumAvarez5.Text = ""; TMabAvarez5.Text = ""; TDT5.Text = ""; TMT5.Text = ""; TMabkol5.Text = "";
        }

        /// <summary>
        /// Runs on each key release in TTolh. It first clears the section 14 results, then
        /// recomputes the chain TMMokab, TMTon, THA and THB from the current box contents.
        /// </summary>
        private void TTolh_KeyUp(object sender, KeyEventArgs e)
        {
            TAvarezKarshenasi14.Clear(); TMabAvarez14.Text = ""; TDT14.Text = ""; TMT14.Text = ""; TMabkol14.Text = "";
            // Example: TTolh 2, TArzh 3 and TZekhamath 0.5 give 3.
            TMMokab.Text = (ClsFunction.Val(TTolh.Text) * ClsFunction.Val(TArzh.Text) * ClsFunction.Val(TZekhamath.Text)).ToString();
            // Each step reads the previous box's text back, so 3 becomes 6.99 here.
            TMTon.Text = (ClsFunction.Val(TMMokab.Text) * 2.33).ToString();
            // With TMabTon at 1000, 6.99 gives 6990 after rounding.
            THA.Text = Math.Round(ClsFunction.Val(TMabTon.Text) * ClsFunction.Val(TMTon.Text)).ToString();
            // When code_dy starts with "04", THB is left empty; otherwise it is 10 percent of THA,
            // rounded, e.g. 6990 gives 699.
            THB.Text = ClsFunction.code_dy.Substring(0, 2) == "04" ? "" : Math.Round(ClsFunction.Val(THA.Text) * 10 / 100).ToString();
        }

        /// <summary>
        /// Clears the section 13 results whenever ChGAmd is clicked, so a stale amount never stays
        /// beside a changed choice.
        /// </summary>
        private void ChGAmd_Click(object sender, EventArgs e)
        {
            TMabAvarez13.Text = ""; TDT13.Text = ""; TMT13.Text = ""; TMabkol13.Text = "";
        }

        private void ChGAmd_KeyUp(object sender, KeyEventArgs e)
        {
            // Only the Space key clears the results; any other key leaves them as they are.
            if (e.KeyCode == Keys.Space) { TMabAvarez13.Text = ""; TDT13.Text = ""; TMT13.Text = ""; TMabkol13.Text = ""; }
        }

        /// <summary>
        /// Example: TSumAvarez6 300000 and TAvarezKarshenasi6 20000 give 320000 in both TMabAvarez6
        /// and TMabkol6. TDT6/TMT6 are cleared so no deduction is left applied to the new total.
        /// Sections 7, 8 and 9 below follow the same pattern.
        /// </summary>
        private void TSumAvarez6_KeyUp(object sender, KeyEventArgs e)
        {
            TMabAvarez6.Text = (ClsFunction.Val(TSumAvarez6.Text) + ClsFunction.Val(TAvarezKarshenasi6.Text)).ToString();
            TDT6.Clear(); TMT6.Clear();
            TMabkol6.Text = (ClsFunction.Val(TSumAvarez6.Text) + ClsFunction.Val(TAvarezKarshenasi6.Text)).ToString();
        }

        private void TSumAvarez7_KeyUp(object sender, KeyEventArgs e)
        {
            TMabAvarez7.Text = (ClsFunction.Val(TSumAvarez7.Text) + ClsFunction.Val(TAvarezKarshenasi7.Text)).ToString();
            TDT7.Clear(); TMT7.Clear();
            TMabkol7.Text = (ClsFunction.Val(TSumAvarez7.Text) + ClsFunction.Val(TAvarezKarshenasi7.Text)).ToString();
        }

        private void TSumAvarez8_KeyUp(object sender, KeyEventArgs e)
        {
            TMabAvarez8.Text = (ClsFunction.Val(TSumAvarez8.Text) + ClsFunction.Val(TAvarezKarshenasi8.Text)).ToString();
            TDT8.Clear(); TMT8.Clear();
            TMabkol8.Text = (ClsFunction.Val(TSumAvarez8.Text) + ClsFunction.Val(TAvarezKarshenasi8.Text)).ToString();
        }

        /// <summary>
        /// Sections 10 to 16 take the amount typed directly into TMabAvarez. Each key release
        /// clears the deductions and copies the value, parsed through ClsFunction.Val, into
        /// TMabkol.
        /// </summary>
        private void TMabAvarez16_KeyUp(object sender, KeyEventArgs e)
        {
            TDT16.Clear(); TMT16.Clear();
            TMabkol16.Text = ClsFunction.Val(TMabAvarez16.Text).ToString();
        }

        /// <summary>
        /// Besides copying the amount into TMabkol15, adds a percentage taken from arzesh_seting
        /// when the charge in TAvarez qualifies.
        /// </summary>
        private void TMabAvarez15_KeyUp(object sender, KeyEventArgs e)
        {
            TDT15.Clear(); TMT15.Clear();
            TMabkol15.Text = ClsFunction.Val(TMabAvarez15.Text).ToString();
            DataTable dt = new DataTable();
            // mablagh is the whole-number total; maliat stays 0 when the charge is not of the Arzesh='1'
            // kind or no setting covers the date.
            double mablagh = Math.Round(ClsFunction.Val(TMabkol15.Text)), maliat = 0;
            
            // The charge qualifies only if its Id, held in TAvarez.Tag, has Arzesh='1' for the
            // current code_dy.
            dt = ClsFunction.FunQry(false, $" select Name from Table_AR_M_Avarez  where Arzesh='1' and  Id='{SqlLiteral(TAvarez.Tag.ToString())}' and code_dy='{ClsFunction.code_dy}' ");
            if (dt.Rows.Count > 0)
            {
                // The setting row must cover TDate15 inclusively, and its five code columns, each
                // trimmed and joined with '/', must equal ClsFunction.code_dy as a whole.
                dt = ClsFunction.FunQry(false, $" SELECT malyat,avarez  from arzesh_seting  where  date_as <='{SqlLiteral(TDate15.Text)}' and   date_ta >='{SqlLiteral(TDate15.Text)}'  and    rtrim( ltrim(code_a))+'/'+ rtrim(ltrim(code_sh))+'/'+ rtrim(ltrim(code_b)) +'/'+ rtrim(ltrim(code_da)) +'/'+ rtrim(ltrim(code_dy))  ='{ClsFunction.code_dy}' ");
                // The percentage is malyat plus avarez from the first matching row, e.g. 6 and 3
                // give 9.
                if (dt.Rows.Count > 0) maliat = ClsFunction.Val(dt.Rows[0][0].ToString()) + ClsFunction.Val(dt.Rows[0][1].ToString());
            }
            // e.g. mablagh 200000 and maliat 9 give 18000 here and 218000 as the new total.
            TMabArzesh15.Text = Math.Round(mablagh * maliat / 100, 0).ToString();
            // The same rounded amount is recomputed rather than read back from TMabArzesh15, so
            // both boxes agree.
            TMabkolN15.Text = (mablagh + Math.Round(mablagh * maliat / 100, 0)).ToString();
        }

        private void TMabAvarez14_KeyUp(object sender, KeyEventArgs e)
        {
            TDT14.Clear(); TMT14.Clear();
            TMabkol14.Text = ClsFunction.Val(TMabAvarez14.Text).ToString();
        }

        private void TMabAvarez13_KeyUp(object sender, KeyEventArgs e)
        {
            TDT13.Clear(); TMT13.Clear();
            TMabkol13.Text = ClsFunction.Val(TMabAvarez13.Text).ToString();
        }

        private void TMabAvarez12_KeyUp(object sender, KeyEventArgs e)
        {
            TDT12.Clear(); TMT12.Clear();
            TMabkol12.Text = ClsFunction.Val(TMabAvarez12.Text).ToString();
        }

        private void TMabAvarez11_KeyUp(object sender, KeyEventArgs e)
        {
            TDT11.Clear(); TMT11.Clear();
            TMabkol11.Text = ClsFunction.Val(TMabAvarez11.Text).ToString();
        }

        private void TMabAvarez10_KeyUp(object sender, KeyEventArgs e)
        {
            TDT10.Clear(); TMT10.Clear();
            TMabkol10.Text = ClsFunction.Val(TMabAvarez10.Text).ToString();
        }

        private void TSumAvarez9_KeyUp(object sender, KeyEventArgs e)
        {
            TMabAvarez9.Text = (ClsFunction.Val(TSumAvarez9.Text) + ClsFunction.Val(TAvarezKarshenasi9.Text)).ToString();
            TDT9.Clear(); TMT9.Clear();
            TMabkol9.Text = (ClsFunction.Val(TSumAvarez9.Text) + ClsFunction.Val(TAvarezKarshenasi9.Text)).ToString();
        }

        /// <summary>
        /// Keeps the section grid in dataGridView2 consistent and totals it into TSumAvarez.
        /// Editing a column below 7 rounds the value to two places and zeroes columns 7 to 12, so a
        /// row's charges must be entered again after its base values change. Editing a column above
        /// 7 rounds it and makes column 7 the sum of columns 8 to 12, e.g. 100, 50, 0, 0, 25 give
        /// 175. An edit in column 7 itself takes neither branch and stays as typed.
        /// </summary>
        private void dataGridView2_CellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            try
            {
                if (dataGridView2.CurrentCell.ColumnIndex < 7)
                {
                    dataGridView2.CurrentCell.Value = Math.Round(ClsFunction.Val(dataGridView2.CurrentCell.Value.ToString()), 2);
                    dataGridView2.CurrentRow.Cells[7].Value = dataGridView2.CurrentRow.Cells[8].Value = dataGridView2.CurrentRow.Cells[9].Value = 
                        dataGridView2.CurrentRow.Cells[10].Value = dataGridView2.CurrentRow.Cells[11].Value = dataGridView2.CurrentRow.Cells[12].Value = 0;
                }
                if (dataGridView2.CurrentCell.ColumnIndex > 7)
                {
                    dataGridView2.CurrentCell.Value = Math.Round(ClsFunction.Val(dataGridView2.CurrentCell.Value.ToString()), 2);
                    dataGridView2.CurrentRow.Cells[7].Value = ClsFunction.Val(dataGridView2.CurrentRow.Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView2.CurrentRow.Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView2.CurrentRow.Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView2.CurrentRow.Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView2.CurrentRow.Cells[12].Value.ToString());
                }
                // Every row's column 7 is summed. A cell with no value throws on ToString, and the
                // catch leaves TSumAvarez unchanged.
                double sumAvarez = 0;
                for (int ce = 0; ce <= dataGridView2.Rows.Count - 1; ce++) sumAvarez += ClsFunction.Val(dataGridView2.Rows[ce].Cells[7].Value.ToString().Trim());
                TSumAvarez.Text = sumAvarez.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Resets the section whose Id is in TId2. It deletes that Id's stored rows with NoeA='0'
        /// for the current code_dy, zeroes column 7 onward in dataGridView2 and clears the totals
        /// that depend on them.
        /// </summary>
        private void buttonX1_Click_1(object sender, EventArgs e)
        {
            TAvarezFazayeSabz.Clear(); TAvarezAtash.Clear(); TAvarezKarshenasi.Clear();
            ClsFunction.FunQry(false, $" delete  from  Table_AR_MohasebeFardiParvaneM  where  NoeA='0' and  Id = '{SqlLiteral(TId2.Text.Trim())}' and  code_dy='{ClsFunction.code_dy}'  ");
            for (int bt = 0; bt < dataGridView2.Rows.Count; bt++)
                for (int col = 7; col < dataGridView2.ColumnCount; col++) dataGridView2.Rows[bt].Cells[col].Value = 0;
            TSumAvarez.Text = ""; TMabAvarez2.Text = ""; TDT2.Text = ""; TMT2.Text = ""; TMabkol2.Text = "";
        }

        /// <summary>
        /// Opens the permit form for the current section's charge. The form is refused while
        /// SaveButton is enabled.
        /// </summary>
        private void toolStripButton2_Click(object sender, EventArgs e)
        {
            string idAvarez = "";
            if (SaveButton.Enabled)
                FarsiMessageBox.MsgBox.ShowMessage(0, "عوارض فوق ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            else
            {
                // Only tabs 1 and 21 supply an Id; on any other tab idAvarez stays empty and a permit is
                // searched for under an empty IdAVarez.
                if (tabControl2.SelectedTabIndex == 1) idAvarez = TId2.Text.Trim();
                if (tabControl2.SelectedTabIndex == 21) idAvarez = TId22.Text.Trim();
                // IdAVarez and TId are set before ShowDialog so the modal form sees them when it
                // opens. IdAVarez is set back to "0" once it closes.
                Classfrm.SFrm_parvane1.IdAVarez = idAvarez;
                // ParvaneInInternet is passed as the first argument, so this lookup can run
                // differently from the other queries in this section, which pass false.
                DataTable dtParvane = ClsFunction.FunQry(ClsFunction.ParvaneInInternet, $"select Id from H_Table_Parvane where  code_dy='{ClsFunction.code_dy.Trim()}' and  IdAVarez ='{SqlLiteral(idAvarez)}'  ");
                // The first matching permit Id is loaded, or TId is cleared when no permit exists
                // for this charge.
                if (dtParvane.Rows.Count > 0) Classfrm.SFrm_parvane1.TId.Text = dtParvane.Rows[0][0].ToString().Trim(); else Classfrm.SFrm_parvane1.TId.Text = "";
                Classfrm.SFrm_parvane1.ShowDialog();
                Classfrm.SFrm_parvane1.IdAVarez = "0";
            }
        }

        /// <summary>
        /// Same rules as dataGridView2_CellEndEdit, applied to dataGridView1, with the total
        /// written to TSumAvarez2.
        /// </summary>
        private void dataGridView1_CellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            try
            {
                if (dataGridView1.CurrentCell.ColumnIndex < 7)
                {
                    dataGridView1.CurrentCell.Value = Math.Round(ClsFunction.Val(dataGridView1.CurrentCell.Value.ToString()), 2);
                    dataGridView1.CurrentRow.Cells[7].Value = dataGridView1.CurrentRow.Cells[8].Value = dataGridView1.CurrentRow.Cells[9].Value = 
                        dataGridView1.CurrentRow.Cells[10].Value = dataGridView1.CurrentRow.Cells[11].Value = dataGridView1.CurrentRow.Cells[12].Value = 0;
                }
                if (dataGridView1.CurrentCell.ColumnIndex > 7)
                {
                    dataGridView1.CurrentCell.Value = Math.Round(ClsFunction.Val(dataGridView1.CurrentCell.Value.ToString()), 2);
                    dataGridView1.CurrentRow.Cells[7].Value = ClsFunction.Val(dataGridView1.CurrentRow.Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView1.CurrentRow.Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView1.CurrentRow.Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView1.CurrentRow.Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView1.CurrentRow.Cells[12].Value.ToString());
                }
                double sumAvarez = 0;
                for (int ce = 0; ce <= dataGridView1.Rows.Count - 1; ce++) sumAvarez += ClsFunction.Val(dataGridView1.Rows[ce].Cells[7].Value.ToString().Trim());
                TSumAvarez2.Text = sumAvarez.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Same rules as dataGridView2_CellEndEdit, applied to dataGridView3, with the total
        /// written to TSumAvarez3.
        /// </summary>
        private void dataGridView3_CellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            try
            {
                if (dataGridView3.CurrentCell.ColumnIndex < 7)
                {
                    dataGridView3.CurrentCell.Value = Math.Round(ClsFunction.Val(dataGridView3.CurrentCell.Value.ToString()), 2);
                    dataGridView3.CurrentRow.Cells[7].Value = dataGridView3.CurrentRow.Cells[8].Value = dataGridView3.CurrentRow.Cells[9].Value = 
                        dataGridView3.CurrentRow.Cells[10].Value = dataGridView3.CurrentRow.Cells[11].Value = dataGridView3.CurrentRow.Cells[12].Value = 0;
                }
                if (dataGridView3.CurrentCell.ColumnIndex > 7)
                {
                    dataGridView3.CurrentCell.Value = Math.Round(ClsFunction.Val(dataGridView3.CurrentCell.Value.ToString()), 2);
                    dataGridView3.CurrentRow.Cells[7].Value = ClsFunction.Val(dataGridView3.CurrentRow.Cells[8].Value.ToString()) + ClsFunction.Val(dataGridView3.CurrentRow.Cells[9].Value.ToString()) + ClsFunction.Val(dataGridView3.CurrentRow.Cells[10].Value.ToString()) + ClsFunction.Val(dataGridView3.CurrentRow.Cells[11].Value.ToString()) + ClsFunction.Val(dataGridView3.CurrentRow.Cells[12].Value.ToString());
                }
                double sumAvarez = 0;
                for (int ce = 0; ce <= dataGridView3.Rows.Count - 1; ce++) sumAvarez += ClsFunction.Val(dataGridView3.Rows[ce].Cells[7].Value.ToString().Trim());
                TSumAvarez3.Text = sumAvarez.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Resets section 20: deletes the stored rows with NoeA='20' for the Id in TId20, zeroes
        /// column 3 onward in dataGridView5 and clears the section's totals.
        /// </summary>
        private void BtnDel20_Click(object sender, EventArgs e)
        {
            TAvarezFazayeSabz20.Clear(); TAvarezAtash20.Clear(); TAvarezKarshenasi20.Clear();
            ClsFunction.FunQry(false, $" delete  from  Table_AR_MohasebeFardiParvaneM  where  NoeA='20' and  Id = '{SqlLiteral(TId20.Text.Trim())}' and  code_dy='{ClsFunction.code_dy}'  ");
            for (int bt = 0; bt < dataGridView5.Rows.Count; bt++)
                for (int col = 3; col < dataGridView5.ColumnCount; col++) dataGridView5.Rows[bt].Cells[col].Value = 0;
            TSumAvarez20.Text = ""; TMabAvarez20.Text = ""; TDT20.Text = ""; TMT20.Text = ""; TMabkol20.Text = "";
        }

        private void BtnDel19_Click(object sender, EventArgs e)
        {
            TMabAvarez19.Text = ""; TDT19.Text = ""; TMT19.Text = ""; TMabkol19.Text = "";
        }

        private void BtnDel18_Click(object sender, EventArgs e)
        {
            TMabAvarez18.Text = ""; TDT18.Text = ""; TMT18.Text = ""; TMabkol18.Text = "";
        }

        /// <summary>
        /// Zeroes columns 4 to 6 of every row in dataGridView4 alongside the section 17 boxes.
        /// </summary>
        private void BtnDel17_Click(object sender, EventArgs e)
        {
            TMabAvarez17.Text = ""; TDT17.Text = ""; TMT17.Text = "";
            if (dataGridView4.Rows.Count > 0)
                for (int i = 0; i <= dataGridView4.Rows.Count - 1; i++)
                    dataGridView4.Rows[i].Cells[4].Value = dataGridView4.Rows[i].Cells[5].Value = dataGridView4.Rows[i].Cells[6].Value = 0;
            TMabkol17.Text = "";
        }

        /// <summary>
        /// Computes section 19 as a per-metre rate times the area in TMetrMorabe, less the amount
        /// in TMT19.
        /// </summary>
        private void BtnMohasebe19_Click(object sender, EventArgs e)
        {
            try
            {
                if (string.IsNullOrEmpty(TMetrMorabe.Text.Trim()) || string.IsNullOrEmpty(TNameShakhash19.Text.Trim()) || 
                    string.IsNullOrEmpty(TAvarez.Text.Trim()) || string.IsNullOrEmpty(TDate19.Text.Trim()))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }

                if (!ClsFunction.IsDate(TDate19.Text))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }

                double mablagh = 0;
                // The rate is chosen by the list position in Co1_19, not its text. With nothing
                // selected this is -1, and that value goes into the query unchanged.
                int noe = Co1_19.SelectedIndex;
                // As in section 5, the date must fall from TDateAsA onward, an empty TDateTaA
                // counts as an open end, and the highest Id wins.
                DataTable dtH = ClsFunction.FunQry(false, $" select TMabMetr from Table_ER_ZarayebListhafari where   Noe ='{noe}' and code_dy='{ClsFunction.code_dy}' and    TDateAsA<='{SqlLiteral(TDate19.Text.Trim())}'  and (  TDateTaA>='{SqlLiteral(TDate19.Text.Trim())}' or TDateTaA='') ORDER BY Id DESC ");
                
                if (dtH.Rows.Count < 1) return;
                double mp = ClsFunction.Val(dtH.Rows[0]["TMabMetr"].ToString().Trim());
                // Unlike section 5, the product is not rounded, e.g. 30000 times 45 gives 1350000.
                mablagh = mp * ClsFunction.Val(TMetrMorabe.Text);
                TMabAvarez19.Text = mablagh.ToString();
                // With 350000 in TMT19, TMabkol19 shows 1000000.
                TMabkol19.Text = (mablagh - ClsFunction.Val(TMT19.Text)).ToString();
            }
            catch { }
        }
    }
}
