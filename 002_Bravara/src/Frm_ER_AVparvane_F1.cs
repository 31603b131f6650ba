/*
 * Lists the Table_AR_MohasebeFardiParvane records with Noe 0 for the current code_dy in a
 * read-only grid. When the user picks one, it copies that record and its detail rows into the
 * SFrm_AR_MohasebeFardi form held by Classfrm, then closes. Showing the form calls Reset, which
 * runs Dgshow to query the table, replace numeric codes with descriptive text, bind the grid and
 * clear its filters. F12, the toolbar select button, a double click or Enter on a grid row all
 * call select. That copy happens only when the public Dgtype field is 1, so the opener must set it
 * before showing the form.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_ER_AVparvane_F1 : Form
    {
        public Frm_ER_AVparvane_F1()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Loads the grid when the form is first displayed; Shown fires only once per form
        /// instance.
        /// </summary>
        private void Form_ER_Khanevar_F1_Shown(object sender, System.EventArgs e)
        {
            Reset();

        }
        public void Reset()
        {
            Dgshow();
        }
        /// <summary>
        /// The loop below reads query columns by index (5 is Noe, 6 is NoeSayer, 15 is Zavabet), so
        /// adding or reordering selected columns shifts these positions.
        /// </summary>
        public void Dgshow()
        {
            string v;
            v = "";

          
            
            DataTable dt = new DataTable();


            

            // Co1_2 and CoZavabet are cast to nvarchar(10) so their DataTable columns are strings
            // that can hold the descriptive text written back below. Mab is the sum of eight
            // columns, and the subquery resolves the Avarez id to its Name for the same code_dy.
            // Single quotes in code_dy are doubled so the value stays inside its SQL literal.
            dt = ClsFunction.FunQry(false, "select Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "') as Avarez ," +
                "cast( Co1_2 as nvarchar(10)) as Noe , cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TAvarezHamkaf+TAvarezAval+TAvarezPAval+TAvarezDovom+TAvarezPDovom+TAvarezFazayeSabz+TAvarezAtash+TAvarezKarshenasi  AS Mab,'' as  LastNameTag," +
                "TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol'" +
                ",cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay " +
                "from Table_AR_MohasebeFardiParvane where  Noe=0 and  code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "' " + v + " order by Id" );

            try
            {
                if (dt.Rows.Count > 0)
                {
                    for (int i = 0; i <= dt.Rows.Count - 1; i++)
                    {
                        // Once a code is replaced by text, no later comparison on that cell
                        // matches, so each cell changes at most once. NoeSayer is the constant 0
                        // in the query, so every row's column 6 gets the code-0 text. A code
                        // outside the listed values keeps its digit. An exception ends the loop
                        // and leaves the rows after it unchanged.
                        if (dt.Rows[i][5].ToString().Trim() == "0") dt.Rows[i][5] = "مسکونی ، پارکینگ،انبار،مشاعات و غیره"; 
                        if (dt.Rows[i][5].ToString().Trim() == "1") dt.Rows[i][5] = "مجتمع مسکونی (چند واحدی)";
                        if (dt.Rows[i][5].ToString().Trim() == "2") dt.Rows[i][5] = "تجاری، مجتمع تجاری متمرکز";
                        if (dt.Rows[i][5].ToString().Trim() == "3") dt.Rows[i][5] = "اداری";
                        if (dt.Rows[i][5].ToString().Trim() == "4") dt.Rows[i][5] = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
                        if (dt.Rows[i][5].ToString().Trim() == "5") dt.Rows[i][5] = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
                        if (dt.Rows[i][5].ToString().Trim() == "6") dt.Rows[i][5] = "کاربری صنعتی، صنعتی-تأسیساتی";
                        if (dt.Rows[i][5].ToString().Trim() == "7") dt.Rows[i][5] = "اصطبل، محل نگهداری دام، انبار، سایبان";
                        if (dt.Rows[i][15].ToString().Trim() == "0") dt.Rows[i][15] = "مطابق ضوابط";
                        if (dt.Rows[i][15].ToString().Trim() == "1") dt.Rows[i][15] = "خارج از ضوابط";
                        if (dt.Rows[i][6].ToString().Trim() == "0") dt.Rows[i][6] = "طبقه همکف";
                        if (dt.Rows[i][6].ToString().Trim() == "1") dt.Rows[i][6] = "زیر زمین، پیلوت، طبقه اول";
                        if (dt.Rows[i][6].ToString().Trim() == "2") dt.Rows[i][6] = "طبقه دوم و بالاتر";
                        if (dt.Rows[i][6].ToString().Trim() == "3") dt.Rows[i][6] = "پیش آمدگی به شارع روباز";
                        if (dt.Rows[i][6].ToString().Trim() == "4") dt.Rows[i][6] = "پیش آمدگی به شارع سه طرف سرپوشیده";

                    }
                }
            }
            catch { }
            try
            {
                // Detaching the old source first makes the grid drop its previous binding before
                // the new table is attached.
                this.Dg2.DataSource = null;
            }
            catch { }
            this.Dg2.DataSource = dt;
            // Editing is switched off and sort keys are cleared, so rows keep the query's Id order
            // and cannot be changed here.
            this.Dg2.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            this.Dg2.RootTable.SortKeys.Clear();

            try
            {
                this.Dg2.Row = -3;

            }
            catch { }
            try
            {
                // Nulling every filter-row cell and the filter condition ensures that no filter
                // typed earlier hides rows of the reloaded table.
                for (int i = 0; i < this.Dg2.RootTable.Columns.Count; i++)
                    this.Dg2.FilterRow.Cells[i].Value = null;
                this.Dg2.RootTable.FilterCondition = null;
            }
            catch { }
        }
        /// <summary>
        /// Works on the grid's current row. Any exception is swallowed before Close runs, so the
        /// form stays open. Examples are no current row, or a target grid with fewer rows than the
        /// detail query returns.
        /// </summary>
        public void select()
        {
            try
            {
                // Dgtype defaults to 0. With any value other than 1, nothing is copied and the
                // form just closes.
                if (Dgtype == 1)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.IdAv.Text = this.Dg2.CurrentRow.Cells[0].Value.ToString();
                    DataTable dt = new DataTable();
                    // The full record is read again by the Id in cell 0, so that columns not shown
                    // in the grid are available, such as TShSabti, TMasahatK, TArzeMabar and
                    // TSumAvarez.
                    dt = ClsFunction.FunQry(false, "  select  *  from Table_AR_MohasebeFardiParvane where  Noe='0' and   Id='" + this.Dg2.CurrentRow.Cells[0].Value.ToString().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'");
                    if (dt.Rows.Count > 0)
                    {
                    
                        DataTable dt2 = new DataTable();
                        // Detail rows come back in R order and are written by position: result row
                        // i goes to dataGridView1 row i, which must already exist.
                        dt2 = ClsFunction.FunQry(false, "  SELECT       Masahat, PRBazSh, PRBsaSh, PRBazHa, PRBasHa, MabA, MPRBazSh, MPRBsaSh, MPRBazHa, MPRBasHa  FROM            Table_AR_MohasebeFardiParvaneM  " +
                            "where   NoeA='0' and   Id='" + this.Dg2.CurrentRow.Cells[0].Value.ToString().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'  ORDER BY R ");
                        if (dt2.Rows.Count > 0)
                        {
                            for (int i = 0; i <= dt2.Rows.Count - 1; i++)
                            {
                                // Cells 2 to 6 receive plain numbers. Cells 8 to 12 receive
                                // amounts formatted with thousands separators (N0).
                                Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[2].Value = ClsFunction.Val(dt2.Rows[i][0].ToString());
                                Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[3].Value = ClsFunction.Val(dt2.Rows[i][1].ToString());
                                Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[4].Value = ClsFunction.Val(dt2.Rows[i][2].ToString());
                                Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[5].Value = ClsFunction.Val(dt2.Rows[i][3].ToString());
                                Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[6].Value = ClsFunction.Val(dt2.Rows[i][4].ToString());
                                Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[8].Value = ClsFunction.Val(dt2.Rows[i][5].ToString()).ToString("N0");
                                Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[9].Value = ClsFunction.Val(dt2.Rows[i][6].ToString()).ToString("N0");
                                Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[10].Value = ClsFunction.Val(dt2.Rows[i][7].ToString()).ToString("N0");
                                Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[11].Value = ClsFunction.Val(dt2.Rows[i][8].ToString()).ToString("N0");
                                Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[12].Value = ClsFunction.Val(dt2.Rows[i][9].ToString()).ToString("N0");
                                // Cell 7 receives the row total: cells 8 to 12 read back through
                                // Val and added.
                                Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[7].Value = ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[8].Value.ToString()) + ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[9].Value.ToString()) + ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[10].Value.ToString()) + ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[11].Value.ToString()) + ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.dataGridView1.Rows[i].Cells[12].Value.ToString());
                            }
                        }

                        // The tags and IdShaksh3 come from the first matching row, while the texts
                        // below come from the last. When the Id matches a single row, both are the
                        // same row.
                        Classfrm.SFrm_AR_MohasebeFardi.TShSabti1.Tag = dt.Rows[0]["CodeKhanevar"].ToString() ;
                        Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash3.Tag = dt.Rows[0]["IdShaksh"].ToString();
                        Classfrm.SFrm_AR_MohasebeFardi.IdShaksh3 = dt.Rows[0]["IdShaksh"].ToString();
                        Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash3.Text = dt.Rows[dt.Rows.Count - 1]["TNameShakhash2"].ToString();
                        Classfrm.SFrm_AR_MohasebeFardi.TShSabti1.Text = dt.Rows[dt.Rows.Count - 1]["TShSabti"].ToString();
                        Classfrm.SFrm_AR_MohasebeFardi.TMasahatK2.Text = dt.Rows[dt.Rows.Count - 1]["TMasahatK"].ToString();
                        Classfrm.SFrm_AR_MohasebeFardi.TArzeMabar2.Text = dt.Rows[dt.Rows.Count - 1]["TArzeMabar"].ToString();
                        Classfrm.SFrm_AR_MohasebeFardi.TSumAvarez2.Text = dt.Rows[dt.Rows.Count - 1]["TSumAvarez"].ToString();
                        Classfrm.SFrm_AR_MohasebeFardi.TAvarezKarshenasi2.Text = dt.Rows[dt.Rows.Count - 1]["TAvarezKarshenasi"].ToString();
                        // TMabGT is TSumAvarez × TMahT × TZaribGT / 100, capped at half of
                        // TSumAvarez. Example: 1000000 × 12 × 5 / 100 gives 600000; doubled, that
                        // exceeds 1000000, so it becomes 500000. Math.Round rounds exact halves to
                        // the even neighbour.
                        Classfrm.SFrm_AR_MohasebeFardi.TMabGT.Text = Math.Round(ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.TSumAvarez2.Text.Trim()) * ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.TMahT.Text) * ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.TZaribGT.Text) / 100).ToString();
                        if (ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.TMabGT.Text) * 2 > ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.TSumAvarez2.Text.Trim()))
                            Classfrm.SFrm_AR_MohasebeFardi.TMabGT.Text = Math.Round(ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.TSumAvarez2.Text.Trim()) / 2).ToString();
                        // Adds TAvarezKarshenasi to the capped TMabGT. TDT3 and TMT3 are zeroed
                        // before TMabkol3 is derived, so TMabkol3 ends up equal to TMabAvarez3.
                        Classfrm.SFrm_AR_MohasebeFardi.TMabAvarez3.Text = (ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.TAvarezKarshenasi2.Text.Trim()) + ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.TMabGT.Text)).ToString();
                        Classfrm.SFrm_AR_MohasebeFardi.TDT3.Text = "0";
                        Classfrm.SFrm_AR_MohasebeFardi.TMT3.Text = "0";
                        Classfrm.SFrm_AR_MohasebeFardi.TMabkol3.Text = (ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.TMabAvarez3.Text.Trim()) - ClsFunction.Val(Classfrm.SFrm_AR_MohasebeFardi.TMT3.Text)).ToString();




                    }


                }

                this.Close();
            }
            catch { }
        }
        /// <summary>
        /// KeyPreview is set in the designer, so these keys reach the form even while the grid has
        /// focus.
        /// </summary>
        private void Form_ER_Khanevar_F1_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F12)
                this.select();
            if (e.KeyCode == Keys.Escape)
            {
                this.Close();
            }
            if (e.KeyCode == Keys.F2)
            {
                this.New();
            }
        }

        public void New()
        {


        }

        private void ToolStripButton1_Click(object sender, EventArgs e)
        {
            select();
        }

        private void Dg_DoubleClick(object sender, EventArgs e)
        {
            this.select();
        }

        /// <summary>
        /// Enter while the grid position is -2 moves to the first row instead of selecting.
        /// Otherwise it selects and marks the key handled so the grid does not act on it as well.
        /// </summary>
        private void Dg_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
                if (Dg2.Row == -2)
                    Dg2.MoveTo(0);
                else
                {
                    this.select();
                    e.Handled = true;
                }

        }

        private void NewToolStripButton_Click(object sender, EventArgs e)
        {
            New();
        }
    }
}
