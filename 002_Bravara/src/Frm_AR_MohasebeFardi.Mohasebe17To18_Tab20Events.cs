/*
 * Event handlers for one form that work out fee amounts for three tabs and open a payment dialog.
 * Tab 18 multiplies land area by a rate read from the database and by a factor from a range table;
 * with a "04" prefix on ClsFunction.code_dy it uses a typed expert value instead and records a row
 * the first time. Tab 17 fills per-row amounts in dataGridView4 from a range table and adds them
 * up. The grid's KeyDown, KeyUp and CellEndEdit handlers share the form field i to steer where
 * Enter moves next. Tab 20 adds up several fee boxes and limits what can be typed into two numeric
 * boxes.
 */
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using Janus.Windows.GridEX.EditControls;
using System.Xml.Serialization;
using Newtonsoft.Json;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        #region Function
        /// <summary>
        /// Runs sql on the shared connection Fensaro.set_data.con and returns every row in a new
        /// DataTable, which is empty when nothing matches, so callers check Rows.Count before
        /// reading row 0. A SqlParameter can belong to only one command, so callers pass new
        /// parameter objects on each call. SqlDataAdapter.Fill opens the connection if it is closed
        /// and closes it again afterwards; a connection that is already open stays open.
        /// </summary>
        private static DataTable QueryTable(string sql, params SqlParameter[] parameters)
        {
            DataTable table = new DataTable();
            using (SqlCommand cmd = new SqlCommand(sql, Fensaro.set_data.con))
            {
                cmd.Parameters.AddRange(parameters);
                using (SqlDataAdapter da = new SqlDataAdapter(cmd))
                    da.Fill(table);
            }
            return table;
        }
        private void BtnMohasebe18_Click(object sender, EventArgs e)
        {
            try
            {


                // The single | evaluates all four checks. Any blank field stops the calculation
                // before any query runs.
                if (string.IsNullOrEmpty(TMasahatArse.Text.Trim()) | string.IsNullOrEmpty(TNameShakhash18.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate18.Text.Trim()))
                {

                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                // Codes starting with "04" take the base value from Arzesh_Karshenasi rather than
                // from Table_ER_ArzeshMamelat, so that box is only required for them.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    if (string.IsNullOrEmpty(Arzesh_Karshenasi.Text.Trim()))
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }


                if (!ClsFunction.IsDate(TDate18.Text))
                {

                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                double x = 0;

                DataTable dt1 = new DataTable();
                DataTable dt = new DataTable();
                string s = "0";
                // Only indexes 0 and 1 change s. Any other selection, including none (-1), queries
                // with Noe "0".
                if (Co1_18.SelectedIndex == 0) s = "0";
                if (Co1_18.SelectedIndex == 1) s = "1";

                // Finds the factor for the row whose area range TMetrazAs..TMetrazTa contains the
                // entered area and whose date range contains TDate18. An empty TDateTaA means the
                // range has no end. Because of ORDER BY Id DESC, row 0 is the matching rule with
                // the highest Id.
                dt = QueryTable(" select TDarsadTafkikarse from Table_ER_ZarayebListTafkikarse where          TMetrazAs<='" + ClsFunction.Val(TMasahatArse.Text) + "' and code_dy='" + ClsFunction.code_dy + "' and    Noe='" + s + "'  and  TMetrazTa>='" + ClsFunction.Val(TMasahatArse.Text) + "' and  TDateAsA<=@Date  and (  TDateTaA>=@Date or TDateTaA='') ORDER BY Id DESC ", new SqlParameter("@Date", TDate18.Text.Trim()));
                // If no range row matches, the factor stays 1 and the amount is simply base value
                // × area.
                double r = 1;
                if (dt.Rows.Count > 0) r = ClsFunction.Val(dt.Rows[0]["TDarsadTafkikarse"].ToString().Trim());
                double MAb = 0;
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {

                    MAb = ClsFunction.Val(Arzesh_Karshenasi.Text.Trim());
                }
                else
                {

                    dt1 = QueryTable(" select Mab, TAsArzMabar, TTaArzMabar, TZaArzMabar, TAsArzMabar2, TTaArzMabar2, TZaArzMabar2 from Table_ER_ArzeshMamelat where      code_dy='" + ClsFunction.code_dy + "'  and    Noe='" + s + "'   and    DateAs <=@Date  and  (DateTa >=@Date or DateTa='')  ORDER BY   Id DESC  ", new SqlParameter("@Date", TDate18.Text.Trim()));
                    // Without a value row for this code, type and date, the handler returns here
                    // and leaves TMabAvarez18 and TMabkol18 unchanged.
                    if (dt1.Rows.Count < 1) return;

                 MAb = ClsFunction.Val(dt1.Rows[0]["Mab"].ToString().Trim());

                }
                // For example, with a base of 50,000, a factor of 1.2 and an area of 100, x =
                // 6,000,000. With TMT18 at 1,000,000, TMabkol18 shows 5,000,000.00.
                x = MAb * r * ClsFunction.Val(TMasahatArse.Text);
                TMabAvarez18.Text = x.ToString();
                TMabkol18.Text = (ClsFunction.Val(TMabAvarez18.Text.Trim()) - ClsFunction.Val(TMT18.Text)).ToString("N2");
                // Only "04" codes write to the database and change the toolbar state.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    //جدول اصلی 
                    SqlCommand comm = new SqlCommand();
                    comm.Connection = Fensaro.set_data.con;
                    // The Id is computed on every click, but it is used and stored only when the
                    // insert below runs.
                    string Id = ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId18.Text.Trim(), "");
                    // Inserts only while TId18 is enabled and IdPI is still empty. IdPI is set
                    // from the new Id before the insert, so later clicks for the same record do
                    // not insert again.
                    if (TId18.Enabled & IdPI.ToString() == "")
                    {
                        comm.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id)  values ( @Noe,@Avarez,@code_dy, @Id)";

                        
                        comm.Parameters.AddWithValue("Noe", 18);

                        comm.Parameters.AddWithValue("Avarez", (TAvarez.Tag.ToString()));
                        comm.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                        comm.Parameters.AddWithValue("Id", Id);

                        IdPI = Id.ToString();
                        comm.ExecuteNonQuery();
                    }




                    // Puts the toolbar into the editing state for the record: Save and Delete
                    // become available, and New and Edit are disabled.
                    SaveButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    NewButton.Enabled = false;
                    EditButton.Enabled = false;
                }
            }
            catch
            {

            }
        }
        /// <summary>
        /// Each row's amounts are computed from its count (column 2), its range value (column 1)
        /// and the penalty checkbox (column 3), and the sum goes into TMabAvarez17. When ChSaken17
        /// is checked, no lookup runs and the column 6 values typed by hand are summed instead.
        /// </summary>
        private void BtnMohasebe17_Click(object sender, EventArgs e)
        {
            try
            {
                // Commits any cell still being edited, so the loop reads the value just typed.
                // This has its own try so that a failure here does not skip the calculation.
                dataGridView4.EndEdit();
            }
            catch
            {

            }
            try
            {


                if (string.IsNullOrEmpty(TNameShakhash17.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate17.Text.Trim()))
                {

                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                if (!ClsFunction.IsDate(TDate17.Text))
                {

                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                double MAb = 0;
                if (dataGridView4.Rows.Count > 0)
                {
                    for (int i = 0; i <= dataGridView4.Rows.Count - 1; i++)
                    {
                        if (!ChSaken17.Checked)
                        {
                            DataTable dt1 = new DataTable();
                            // Looks up the base and penalty amounts for the row whose range
                            // TMOhitBAs..TMOhitBTa contains column 1's value. A new query runs for
                            // each grid row.
                            dt1 = QueryTable(" select TMabAsle,TMabJarime  FROM            Table_ER_ZarayebListGathderakht  where  code_dy='" + ClsFunction.code_dy + "' and  TMOhitBAs<='" + ClsFunction.Val(dataGridView4.Rows[i].Cells[1].Value.ToString()) + "'  and  TMOhitBTa>='" + ClsFunction.Val(dataGridView4.Rows[i].Cells[1].Value.ToString()) + "' and  TDateAsA<=@Date  and (  TDateTaA>=@Date or TDateTaA='') ORDER BY Id DESC ", new SqlParameter("@Date", TDate17.Text.Trim()));
                            if (dt1.Rows.Count > 0)
                            {


                                // For example, a base of 200,000 with count 3 gives 600,000. If
                                // the penalty box is checked and the penalty is 50,000, column 5
                                // is 150,000 and column 6 is 750,000.
                                dataGridView4.Rows[i].Cells[4].Value = (ClsFunction.Val(dt1.Rows[0][0].ToString()) * ClsFunction.Val(dataGridView4.Rows[i].Cells[2].Value.ToString())).ToString("N0");
                                if (Convert.ToBoolean(dataGridView4.Rows[i].Cells[3].Value))
                                    dataGridView4.Rows[i].Cells[5].Value = (ClsFunction.Val(dt1.Rows[0][1].ToString()) * ClsFunction.Val(dataGridView4.Rows[i].Cells[2].Value.ToString())).ToString("N0");
                                else
                                    dataGridView4.Rows[i].Cells[5].Value = 0;
                                dataGridView4.Rows[i].Cells[6].Value = (ClsFunction.Val(dataGridView4.Rows[i].Cells[4].Value.ToString()) + ClsFunction.Val(dataGridView4.Rows[i].Cells[5].Value.ToString())).ToString("N0");
                                MAb += ClsFunction.Val(dataGridView4.Rows[i].Cells[6].Value.ToString());
                            }
                            else
                            {
                                // A row with no matching range is zeroed and adds nothing to the
                                // total.
                                dataGridView4.Rows[i].Cells[4].Value = 0;
                                dataGridView4.Rows[i].Cells[5].Value = 0;
                                dataGridView4.Rows[i].Cells[6].Value = 0;
                            }
                        }
                        else
                            MAb += ClsFunction.Val(dataGridView4.Rows[i].Cells[6].Value.ToString());
                    }


                }
                TMabAvarez17.Text = MAb.ToString();
                // TMT17 is subtracted to give TMabkol17. Unlike tab 18, neither amount is
                // formatted here.
                TMabkol17.Text = (ClsFunction.Val(TMabAvarez17.Text.Trim()) - ClsFunction.Val(TMT17.Text)).ToString();
            }
            catch
            {

            }
        }
        /// <summary>
        /// Removes the current grid row. If the grid becomes empty, a blank row numbered 1 is added
        /// back so there is always a row to type into. When there is no current row, the removal
        /// throws and the message is shown instead.
        /// </summary>
        private void ToolStripMenuItem2_Click(object sender, EventArgs e)
        {
            try
            {
                dataGridView4.Rows.RemoveAt(dataGridView4.CurrentRow.Index);
                if (dataGridView4.Rows.Count < 1)
                    dataGridView4.Rows.Add(1, 0, 0, false, 0, 0, 0);
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
        }
        private void dataGridView4_KeyDown(object sender, KeyEventArgs e)
        {
            try
            {
                // Enter on the last row adds a new row only in the final editable column: column 5
                // when ChSaken17 is checked and amounts are typed by hand, column 3 otherwise.
                // SaveButton must also be enabled.
                if (dataGridView4.CurrentRow.Index + 1 == dataGridView4.Rows.Count & ((dataGridView4.CurrentCell.ColumnIndex == 5 & ChSaken17.Checked) | (dataGridView4.CurrentCell.ColumnIndex == 3 & !ChSaken17.Checked)) & e.KeyCode == Keys.Return & SaveButton.Enabled)
                {
                    // -1 tells KeyUp to move to column 1 of the new row.
                    i = -1;
                    dataGridView4.Rows.Add(dataGridView4.Rows.Count + 1, 0, 0, false, 0, 0, 0);
                    dataGridView4.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue;
                }
                else if (e.KeyCode == Keys.Return)
                {
                    // Enter is refused while column 1 or 2 holds zero. -2 tells KeyUp to do
                    // nothing except restore the highlight.
                    if ((dataGridView4.CurrentCell.ColumnIndex == 1 | dataGridView4.CurrentCell.ColumnIndex == 2) & ClsFunction.Val(dataGridView4.CurrentCell.Value.ToString()) == 0)
                    {
                        e.Handled = true;
                        i = -2;
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا اطلاعات را وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                    dataGridView4.RowsDefaultCellStyle.SelectionBackColor = Color.White;
                    // 0 means the current row is the last row, and 1 means a row below it exists.
                    // KeyUp uses this to decide which way to move.
                    if (dataGridView4.CurrentCell.RowIndex == dataGridView4.Rows.Count - 1)
                        i = 0;
                    else
                        i = 1;
                }

            }
            catch
            {

            }
        }

        /// <summary>
        /// Runs after the grid has already handled Enter. The value of i set by KeyDown or
        /// CellEndEdit picks the next cell, and i is reset to 0 after the -1 and -2 cases.
        /// </summary>
        private void dataGridView4_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                if (i == -2)
                {
                    i = 0;
                    dataGridView4.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue;
                    return;
                }
                else if (i == -1)
                {
                    i = 0;
                    dataGridView4.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue;
                    dataGridView4.CurrentCell = dataGridView4.Rows[dataGridView4.Rows.Count - 1].Cells[1];
                    return;
                }
                // c is one past the last column that Enter steps through: up to column 5 when
                // ChSaken17 is checked, and up to column 3 otherwise.
                int c = 6;
                if (!ChSaken17.Checked)
                    c = 4;
                if (dataGridView4.Rows.Count > 0)
                    if (e.KeyCode == Keys.Return)
                    {
                        dataGridView4.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue;
                        // On the last row or the first row, Enter moves one column right within
                        // the same row.
                        if ((i == 0 | dataGridView4.CurrentCell.RowIndex == 0) && dataGridView4.CurrentCell.ColumnIndex + 1 < c)
                            dataGridView4.CurrentCell = dataGridView4.Rows[dataGridView4.CurrentCell.RowIndex].Cells[dataGridView4.CurrentCell.ColumnIndex + 1];
                        // When a row exists below, the grid has already moved the current cell
                        // down one row on Enter. RowIndex - 1 goes back to the row being edited,
                        // one column to the right.
                        if (i == 1 && dataGridView4.CurrentCell.RowIndex > 0 && dataGridView4.CurrentCell.ColumnIndex + 1 < c)
                            dataGridView4.CurrentCell = dataGridView4.Rows[dataGridView4.CurrentCell.RowIndex - 1].Cells[dataGridView4.CurrentCell.ColumnIndex + 1];
                        else if (i == 1 && dataGridView4.CurrentCell.RowIndex > 0 && dataGridView4.CurrentCell.ColumnIndex + 1 == c)
                            dataGridView4.CurrentCell = dataGridView4.Rows[dataGridView4.CurrentCell.RowIndex].Cells[1];

                        dataGridView4.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue;
                    }
            }
            catch
            {

            }

        }

        private void dataGridView4_KeyPress(object sender, KeyPressEventArgs e)
        {

        }

        private void dataGridView4_EditingControlShowing(object sender, DataGridViewEditingControlShowingEventArgs e)
        {
            // Editing controls are reused between cells, so the filter is removed first. Without
            // this, handlers would pile up, and columns outside the list would keep the filter.
            e.Control.KeyPress -= new KeyPressEventHandler(Column1_KeyPress);
            if (dataGridView4.CurrentCell.ColumnIndex == 1 | dataGridView4.CurrentCell.ColumnIndex == 2 | dataGridView4.CurrentCell.ColumnIndex == 4 | dataGridView4.CurrentCell.ColumnIndex == 5)
            {
                TextBox tb = e.Control as TextBox;
                if (tb != null)
                {
                    tb.KeyPress += new KeyPressEventHandler(Column1_KeyPress);
                }
            }
        }
        /// <summary>
        /// Allows only digits and control characters such as backspace, so decimal points are
        /// refused in these columns.
        /// </summary>
        private void Column1_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (!char.IsControl(e.KeyChar)
                && !char.IsDigit(e.KeyChar))
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Sets i the same way KeyDown does. This lets Enter steer correctly after an edit that
        /// ends without KeyDown running.
        /// </summary>
        private void dataGridView4_CellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            dataGridView4.RowsDefaultCellStyle.SelectionBackColor = Color.White;
            if (dataGridView4.CurrentCell.RowIndex == dataGridView4.Rows.Count - 1)
                i = 0;
            else
                i = 1;
            if (dataGridView4.CurrentCell.ColumnIndex == 5 | dataGridView4.CurrentCell.ColumnIndex == 4)
            {
                // Reformats column 4 or 5 with group separators and refreshes column 6 as their
                // sum, so the row total follows amounts typed by hand.
                dataGridView4.CurrentCell.Value = ClsFunction.Val(dataGridView4.CurrentCell.Value.ToString()).ToString("N0");
                dataGridView4.CurrentRow.Cells[6].Value = (ClsFunction.Val(dataGridView4.CurrentRow.Cells[5].Value.ToString()) + ClsFunction.Val(dataGridView4.CurrentRow.Cells[4].Value.ToString())).ToString("N0");

            }
        }

        private void TMabAvarez20_KeyUp(object sender, KeyEventArgs e)
        {
            
            // Typing the total by hand clears TDT20 and TMT20. TMT20 is what the other handlers
            // subtract, so TMabkol20 then equals the typed amount.
            TDT20.Clear();
            TMT20.Clear();
            TMabkol20.Text = (ClsFunction.Val(TMabAvarez20.Text)).ToString();
           
        }

        private void TMabAvarez19_KeyUp(object sender, KeyEventArgs e)
        {
            
            TDT19.Clear();
            TMT19.Clear();
            TMabkol19.Text = (ClsFunction.Val(TMabAvarez19.Text)).ToString();
        }

        private void TMabAvarez18_KeyUp(object sender, KeyEventArgs e)
        {
            TDT18.Clear();
            TMT18.Clear();
            TMabkol18.Text = (ClsFunction.Val(TMabAvarez18.Text)).ToString();
        }

        private void TMabAvarez17_KeyUp(object sender, KeyEventArgs e)
        {
            TDT17.Clear();
            TMT17.Clear();
            TMabkol17.Text = (ClsFunction.Val(TMabAvarez17.Text)).ToString();

        }
        #endregion
        #region Daryaft
        /// <summary>
        /// Index 3 is the only choice that shows TTon and its label. Any other selection hides
        /// both.
        /// </summary>
        private void Co1_16_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Co1_16.SelectedIndex == 3)
            {
                labelX22.Visible = true;
                TTon.Visible = true;
            }
            else
            {
                labelX22.Visible = false;
                TTon.Visible = false;
            }
        }
        #endregion
        /// <summary>
        /// Passes the total, IdAvarez and TAvarez's Tag as strings to the shared dialog instance,
        /// then shows it modally. This handler waits until the dialog closes.
        /// </summary>
        private void toolStripButton3_Click(object sender, EventArgs e)
        {
            Classfrm.SFrm_AR_Daryaft.Mabkol_Daryaft = Mablagh_Kol.ToString();
            Classfrm.SFrm_AR_Daryaft.IdAvarez = IdAvarez.ToString();
            Classfrm.SFrm_AR_Daryaft.TAvarez = TAvarez.Tag.ToString();
            Classfrm.SFrm_AR_Daryaft.ShowDialog();
        }
        #region Azadsazi
        /// <summary>
        /// Enter is suppressed and moves focus to the navigator instead of staying in the text box.
        /// </summary>
        private void TSharh20_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                e.Handled = true;
                BindingNavigator1.Select();
            }
        }
        private void TAvarezFazayeSabz20_KeyUp(object sender, KeyEventArgs e)
        {
            // Arrow and Enter keys are ignored, so moving between fields does not recompute.
            // An empty TSumAvarez20 becomes 0, and the total is it + green space + fire + expert fees.
            if (!(e.KeyCode == Keys.Return) & !(e.KeyCode == Keys.Down) & !(e.KeyCode == Keys.Up))
            {
                if (TSumAvarez20.Text.Trim() == "") TSumAvarez20.Text = "0";
                TMabAvarez20.Text = (ClsFunction.Val(TSumAvarez20.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz20.Text.Trim()) + ClsFunction.Val(TAvarezAtash20.Text.Trim())+ ClsFunction.Val(TAvarezKarshenasi20.Text.Trim())).ToString();
                TMabkol20.Text = (ClsFunction.Val(TMabAvarez20.Text.Trim()) - ClsFunction.Val(TMT20.Text)).ToString();
            }
        }

        /// <summary>
        /// Uses the same formula as the green-space handler, so editing any of the three fee boxes
        /// refreshes the total. For example, with 1,000 + 200 + 300 + 100 = 1,600 and TMT20 at 600,
        /// TMabkol20 is 1,000.
        /// </summary>
        private void TAvarezAtash20_KeyUp(object sender, KeyEventArgs e)
        {

            if (!(e.KeyCode == Keys.Return) & !(e.KeyCode == Keys.Down) & !(e.KeyCode == Keys.Up))
            {
                if (TSumAvarez20.Text.Trim() == "") TSumAvarez20.Text = "0";
                TMabAvarez20.Text = (ClsFunction.Val(TSumAvarez20.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz20.Text.Trim()) + ClsFunction.Val(TAvarezAtash20.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi20.Text.Trim())).ToString();
                TMabkol20.Text = (ClsFunction.Val(TMabAvarez20.Text.Trim()) - ClsFunction.Val(TMT20.Text)).ToString();
            }
        }
        private void TAvarezKarshenasi20_KeyUp(object sender, KeyEventArgs e)
        {

            if (!(e.KeyCode == Keys.Return) & !(e.KeyCode == Keys.Down) & !(e.KeyCode == Keys.Up))
            {
                if (TSumAvarez20.Text.Trim() == "") TSumAvarez20.Text = "0";
                TMabAvarez20.Text = (ClsFunction.Val(TSumAvarez20.Text.Trim()) + ClsFunction.Val(TAvarezFazayeSabz20.Text.Trim()) + ClsFunction.Val(TAvarezAtash20.Text.Trim()) + ClsFunction.Val(TAvarezKarshenasi20.Text.Trim())).ToString();
                TMabkol20.Text = (ClsFunction.Val(TMabAvarez20.Text.Trim()) - ClsFunction.Val(TMT20.Text)).ToString();
            }
        }
        /// <summary>
        /// When ChSaken20 is unchecked, changing the rule clears every input and result on the tab.
        /// This stops amounts from the old rule from being kept.
        /// </summary>
        private void CZavabet20_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (ChSaken20.Checked == false)
            {
                TSumAvarez20.Clear();
                TAvarezFazayeSabz20.Clear();
                TAvarezAtash20.Clear();
                TAvarezKarshenasi20.Clear();
                TMabAvarez20.Clear();
                TDT20.Clear();
                TMT20.Clear();
                TMabkol20.Clear();
            }
        }
        /// <summary>
        /// Any key in the date box clears the same fields, because amounts depend on the date.
        /// Checking ChSaken20 keeps them.
        /// </summary>
        private void TDate20_KeyUp(object sender, KeyEventArgs e)
        {
            if (ChSaken20.Checked == false)
            {
                TSumAvarez20.Clear();
                TAvarezFazayeSabz20.Clear();
                TAvarezAtash20.Clear();
                TAvarezKarshenasi20.Clear();
                TMabAvarez20.Clear();
                TDT20.Clear();
                TMT20.Clear();
                TMabkol20.Clear();
            }
        }
        /// <summary>
        /// Key filter for the area box: at most 10 characters, a value of at most 1,000,000, one
        /// decimal point and two decimal places. Backspace passes the length, zero and decimal
        /// checks.
        /// </summary>
        private void TMasahatK20_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TMasahatK20.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TMasahatK20.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {
                // When the whole text is selected, a digit replaces it directly and the caret
                // moves to the end. The rest of the checks still run against the new text.
                if (TMasahatK20.SelectedText.Length == TMasahatK20.Text.Length & ((Char.IsDigit(e.KeyChar))))
                {
                    e.Handled = true;
                    TMasahatK20.Text = e.KeyChar.ToString();
                    TMasahatK20.SelectionStart = TMasahatK20.Text.Length;
                }


                // The check runs on the text with the new key placed at the caret, so "100000"
                // followed by "1" (1,000,001) is refused.
                if (ClsFunction.Val(TMasahatK20.Text.Remove(TMasahatK20.SelectionStart, TMasahatK20.SelectionLength).Insert(TMasahatK20.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;
                if (TMasahatK20.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;
                int dotIndex = TMasahatK20.Text.Trim().IndexOf(".");
                string decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TMasahatK20.Text.Trim().Substring(dotIndex + 1, TMasahatK20.Text.Trim().Length - dotIndex - 1);
                }
                catch
                {

                }
                // Once two digits follow the point, every key except backspace is refused,
                // wherever the caret is. For example, "12.34" accepts nothing more until a
                // character is deleted.
                if (e.KeyChar.ToString() != "\b" & decimals.Length > 1)
                    e.Handled = true;
            }
        }
        /// <summary>
        /// Applies the same rules as the area box above to TArzeMabar20: length, nonzero value, the
        /// 1,000,000 limit, a single point and two decimal places.
        /// </summary>
        private void TArzeMabar20_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (TArzeMabar20.Text.Trim().Length > 9 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else if (ClsFunction.Val(TArzeMabar20.Text.Trim() + e.KeyChar) == 0 & e.KeyChar.ToString() != "\b")
            {
                e.Handled = true;
            }
            else
            {
                if (TArzeMabar20.SelectedText.Length == TArzeMabar20.Text.Length & ((Char.IsDigit(e.KeyChar))))
                {
                    e.Handled = true;
                    TArzeMabar20.Text = e.KeyChar.ToString();
                    TArzeMabar20.SelectionStart = TArzeMabar20.Text.Length;
                }


                if (ClsFunction.Val(TArzeMabar20.Text.Remove(TArzeMabar20.SelectionStart, TArzeMabar20.SelectionLength).Insert(TArzeMabar20.SelectionStart, e.KeyChar.ToString()).Trim()) > 1000000)
                    e.Handled = true;
                if (TArzeMabar20.Text.Trim().IndexOf(".") > -1 & e.KeyChar.ToString() == ".")
                    e.Handled = true;
                int dotIndex = TArzeMabar20.Text.Trim().IndexOf(".");
                string decimals = "";
                try
                {
                    if (dotIndex > -1)
                        decimals = TArzeMabar20.Text.Trim().Substring(dotIndex + 1, TArzeMabar20.Text.Trim().Length - dotIndex - 1);
                }
                catch
                {

                }
                if (e.KeyChar.ToString() != "\b" & decimals.Length > 1)
                    e.Handled = true;
            }
        }

        /// <summary>
        /// The text in column 3 must match one of eight labels exactly to select Co1_20 index 0 to
        /// 7. Other text leaves the selection unchanged. A missing row or a null cell throws, and
        /// the exception is ignored.
        /// </summary>
        private void Dg20_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "مسکونی ، پارکینگ،انبار،مشاعات و غیره") Co1_20.SelectedIndex = 0;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "مجتمع مسکونی (چند واحدی)") Co1_20.SelectedIndex = 1;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "تجاری، مجتمع تجاری متمرکز") Co1_20.SelectedIndex = 2;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "اداری") Co1_20.SelectedIndex = 3;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره") Co1_20.SelectedIndex = 4;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)") Co1_20.SelectedIndex = 5;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "کاربری صنعتی، صنعتی-تأسیساتی") Co1_20.SelectedIndex = 6;
                if (Dg20.CurrentRow.Cells[3].Value.ToString() == "اصطبل، محل نگهداری دام، انبار، سایبان") Co1_20.SelectedIndex = 7;

                // Column 0 holds the row's Id, which is loaded into TId20.
                TId20.Text = Dg20.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {

            }
        }
        #endregion

        /// <summary>
        /// Enter moves focus on to the date box.
        /// </summary>
        private void Co1_20_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
                 TDate20.Focus();
        }
    }
}
