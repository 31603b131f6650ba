/*
 * Shows a list of Id/Name rows from Table_EP_Tarif in a grid and writes the chosen row into text
 * boxes on other forms reached through Classfrm. The public formtype field drives all three steps,
 * and it must be set before the form loads. DgShowNesbat runs on Load and picks the query, select
 * copies the current row to the matching target controls and then closes, and New opens the shared
 * F1Form_EP_Adavat dialog titled for the same category. Double-click, the toolbar button, F12 and
 * Enter on a data row all lead to select; F2 and the New button lead to New; Escape closes. Grid
 * filter state is cleared both when rows are loaded and when the form closes.
 */
using System;
using System.Linq;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_EP_F1A : Form
    {
        /// <summary>
        /// Chooses the category list, the filter source and the controls that select writes to, and
        /// is read on every call. Each value appears in at most one branch of each method, so at
        /// most one query runs. A value of 0, or any value no branch lists, leaves an empty table
        /// in DgShowNesbat and makes select write nothing.
        /// </summary>
        public int formtype;

      
        public Frm_EP_F1A()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Loading here means formtype and the source text boxes are read when the form is shown,
        /// not when it is constructed.
        /// </summary>
        private void Form_EP_F1_Load(object sender, EventArgs e)
        {
            DgShowNesbat();
        }
        /// <summary>
        /// Builds the one query that matches formtype and binds its result. Any failure, from the
        /// query or from the grid, is swallowed by the outer catch, which leaves the grid in
        /// whatever state it had reached.
        /// </summary>
        public void DgShowNesbat()
        {
          
            
            try
            {
                // Starts as an empty table so that an unmatched formtype still binds something.
                System.Data.DataTable dt = new System.Data.DataTable();

                // Values come in pairs that share a category. The plain value lists every row for
                // that FormName with Gheyrefaal='0' and the current code_dy, ordered by Id. Its
                // partner adds Name LIKE '%text%', using the trimmed text of a box on the calling
                // form. For example, formtype 16 with 'ab' typed in TNesbat keeps only the names
                // that contain 'ab'.
                if (formtype == 1)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("نسبت خانوادگی") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' order by Id");
                // Single quotes in the typed text are doubled after the toPersianSQL conversion,
                // so O'Neil becomes O''Neil inside the quoted literal.
                if (formtype == 16)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("نسبت خانوادگی") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Khanevar_Afrad.TNesbat.Text.Trim()).Replace("'", "''") + "%' order by Id");


                if (formtype == 2)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع شغل") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' order by Id");
                if (formtype == 15)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع شغل") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Khanevar_Afrad.tShoghl.Text.Trim()).Replace("'", "''") + "%' order by Id");

                if (formtype == 3)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("مدارک تحصیلی") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' order by Id");
                if (formtype == 14)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("مدارک تحصیلی") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Khanevar_Afrad.TMizanetahsilat.Text.Trim()).Replace("'", "''") + "%' order by Id");


                if (formtype == 4)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع زمین") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' order by Id");
                if (formtype == 13)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع زمین") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Zamin.TNoeZamin.Text.Trim()).Replace("'", "''") + "%' order by Id");

                if (formtype == 5)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع کاربری") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' order by Id");
                if (formtype == 12)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع کاربری") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Zamin.TKarbari.Text.Trim()).Replace("'", "''") + "%' order by Id");

                if (formtype == 6)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع اماکن") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' order by Id");
                if (formtype == 11)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع اماکن") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Amaken_OM.TNoe.Text.Trim()).Replace("'", "''") + "%' order by Id");
               
                // Types 6 and 7 load the same category and differ only in which form select writes
                // to. Their filtered partners, 11 and 10, read from SForm_ER_Amaken_OM and
                // SForm_ER_Amaken_Kh.
                if (formtype == 7)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع اماکن") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' order by Id");
                if (formtype == 10)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع اماکن") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Amaken_Kh.TNoe.Text.Trim()).Replace("'", "''") + "%' order by Id");

                if (formtype == 8)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع ادوات") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' order by Id");
                if (formtype == 9)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع ادوات") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Adavat.TNoe.Text.Trim()).Replace("'", "''") + "%' order by Id");
              

                if (formtype == 17)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع صنف") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' order by Id");
                if (formtype == 18)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع صنف") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Parvane.TNoeSenf.Text.Trim()).Replace("'", "''") + "%' order by Id");
                if (formtype == 19)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("نوع ساختمان") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' order by Id");
                if (formtype == 20)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("نوع ساختمان") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Amaken_Kh.TNoeSakhteman.Text.Trim()).Replace("'", "''") + "%' order by Id");


                // Four values share the unfiltered building-type list. Select sends 21 to
                // TIdSakhteman, 321 to TIdSakhteman1, and 322 and 323 to TNS and TNSOr on
                // SFrm_AR_MohasebeFardi. The | operator evaluates every comparison, but on plain
                // bool results it gives the same answer as ||.
                if (formtype == 21 | formtype == 321 |formtype== 322|formtype== 323)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("نوع ساختمان") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' order by Id");
                // These three filtered lookups (22, 222 and 223) match the text against both Name
                // and Id. Typing 12, for instance, can also find Id 112 or Id 120.
                if (formtype==22)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("نوع ساختمان") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and ( Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Am_Ayan.TIdSakhteman.Text.Trim()).Replace("'", "''") + "%' or Id like N'%" + ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Am_Ayan.TIdSakhteman.Text.Trim()).Replace("'", "''") + "%') order by Id");

                if (formtype == 222)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع ادوات") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and ( Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Am_Arse_Darsad.IdM.Text.Trim()).Replace("'", "''") + "%' or Id like N'%" + ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Am_Arse_Darsad.IdM.Text.Trim()).Replace("'", "''") + "%') order by Id");
                if (formtype == 223)
                    dt = ClsFunction.FunQry(false, "select Id,Name from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL("انواع ادوات") + "' and Gheyrefaal='0'" + " and code_dy='" + ClsFunction.code_dy + "' and ( Name like N'%" + ClsFunction.toPersianSQL(Classfrm.SFrm_AR_MohasebeFardi.TNoeM.Text.Trim()).Replace("'", "''") + "%' or Id like N'%" + ClsFunction.toPersianSQL(Classfrm.SFrm_AR_MohasebeFardi.TNoeM.Text.Trim()).Replace("'", "''") + "%') order by Id");

                // Detaching the old source is wrapped on its own, so a failure there does not stop
                // the new table from binding.
                try
                {
                    DgF1.DataSource = null;
                }
                catch { }
                DgF1.DataSource = dt;

                // Parks the cursor on row position -2. DgF1_KeyDown treats that position as not
                // being a data row, so Enter moves to row 0 instead of selecting.
                DgF1.Row = -2;
                // Puts the cursor in the second grid column, which select reads as the name cell.
                DgF1.CurrentColumn = DgF1.RootTable.Columns[1];
                // Makes the grid read-only, so the list can only be searched and picked from.
                DgF1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;

                // Clears any filter-row values and filter condition left from earlier filtering,
                // so the new rows are not hidden. Failures here are ignored without undoing the
                // load.
                try
                {
                    // Cells are cleared by index, and the count comes from the newly bound root
                    // table.
                    for (int i = 0; i < DgF1.RootTable.Columns.Count; i++)
                        DgF1.FilterRow.Cells[i].Value = null;
                    DgF1.RootTable.FilterCondition = null;

                }
                catch { }
            }
            catch { }
        }
        /// <summary>
        /// Copies the current grid row into the caller's controls. Cells[0] is taken as the Id and
        /// Cells[1] as the Name, matching the Id,Name order of the queries. Most targets get the
        /// Name as Text and the Id as Tag. The code boxes on SFrm_AR_Am_Ayan,
        /// SFrm_AR_Am_Arse_Darsad and TNoeM instead take the Id as Text, with the Name placed in a
        /// companion box. Close runs only if nothing throws, so with no current row or a null cell
        /// the catch keeps the dialog open.
        /// </summary>
        public void select()
        {
            try
            {
                if (formtype == 1 || formtype == 16)
                {
                    // Blanking first makes the next assignment a real change even when the same Id
                    // is picked again, so TextChanged handlers on tt1 still run. Only the Id is
                    // written for this pair.
                    Classfrm.SForm_ER_Khanevar_Afrad.tt1.Text = "";
                    Classfrm.SForm_ER_Khanevar_Afrad.tt1.Text = DgF1.CurrentRow.Cells[0].Value.ToString();
                }
                if (formtype == 2 || formtype == 15)
                {
                    Classfrm.SForm_ER_Khanevar_Afrad.tShoghl.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Khanevar_Afrad.tShoghl.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                }
                if (formtype == 3 || formtype == 14)
                {
                    Classfrm.SForm_ER_Khanevar_Afrad.TMizanetahsilat.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Khanevar_Afrad.TMizanetahsilat.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                }
                if (formtype == 4 || formtype == 13)
                {
                    // Land-type and land-use choices go to f1Form_ER_Zamin when that form is
                    // visible, and otherwise to SForm_ER_Zamin.
                    if (Classfrm.f1Form_ER_Zamin.Visible)
                    {
                        Classfrm.f1Form_ER_Zamin.TNoeZamin.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                        Classfrm.f1Form_ER_Zamin.TNoeZamin.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    }
                    else
                    {
                        Classfrm.SForm_ER_Zamin.TNoeZamin.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                        Classfrm.SForm_ER_Zamin.TNoeZamin.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                    }
                }
                if (formtype == 5 || formtype == 12)
                {
                    if (Classfrm.f1Form_ER_Zamin.Visible)
                    {
                        Classfrm.f1Form_ER_Zamin.TKarbari.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                        Classfrm.f1Form_ER_Zamin.TKarbari.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                    }
                    else
                    {
                        Classfrm.SForm_ER_Zamin.TKarbari.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                        Classfrm.SForm_ER_Zamin.TKarbari.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                    }
                }

                if (formtype == 6 || formtype == 11)
                {
                    Classfrm.SForm_ER_Amaken_OM.TNoe.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Amaken_OM.TNoe.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                }
                if (formtype == 7 || formtype == 10)
                {
                    Classfrm.SForm_ER_Amaken_Kh.TNoe.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Amaken_Kh.TNoe.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                }
                if (formtype == 8 || formtype == 9)
                {
                    Classfrm.SForm_ER_Adavat.TNoe.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Adavat.TNoe.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                }
                if (formtype == 17 || formtype == 18)
                {
                    Classfrm.SForm_ER_Parvane.TNoeSenf.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Parvane.TNoeSenf.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                }
                if (formtype == 19 || formtype == 20)
                {
                    Classfrm.SForm_ER_Amaken_Kh.TNoeSakhteman.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Amaken_Kh.TNoeSakhteman.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                   
                }
                // Both 21 and 22 write to the first building pair on SFrm_AR_Am_Ayan; 321 below
                // writes to the second pair.
                if (formtype == 21 | formtype == 22)
                {
                    Classfrm.SFrm_AR_Am_Ayan.TIdSakhteman.Text = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_AR_Am_Ayan.TNameSakhteman.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                }
                if (formtype == 321)
                {
                    Classfrm.SFrm_AR_Am_Ayan.TIdSakhteman1.Text = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_AR_Am_Ayan.TNameSakhteman1.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                }
                if (formtype == 322)
                {
                    // Unlike 21 and 22, this value and 323 store the Id in Tag and the Name in
                    // Text.
                    Classfrm.SFrm_AR_MohasebeFardi.TNS.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNS.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                }
                if (formtype == 222)
                {
                    Classfrm.SFrm_AR_Am_Arse_Darsad.IdM.Text = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_AR_Am_Arse_Darsad.IdMn.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                }
                if (formtype == 223)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNoeM.Text = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameM.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                }
                if (formtype == 323)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNSOr.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNSOr.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                }
                
                // Reached only after the matched branch has succeeded. An unmatched formtype
                // closes without writing anything.
                Close();
            }
            catch
            { }
        }
        private void ToolStripButton1_Click(object sender, EventArgs e)
        {
            select();
        }
        /// <summary>
        /// KeyPreview is set in the designer, so this handler runs before the grid's own KeyDown.
        /// That lets F12, Escape and F2 work whichever control has focus. Enter is not handled here
        /// and is left to DgF1_KeyDown.
        /// </summary>
        private void Form_EP_F1_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F12)
                select();
            if (e.KeyCode == Keys.Escape)
            {
                Close();
               
            }
            if (e.KeyCode == Keys.F2)
            {
                New();
            }
        }
        /// <summary>
        /// Opens the shared F1Form_EP_Adavat modally, titled with the category that DgShowNesbat
        /// loads for the same formtype. The blocks test distinct values, so at most one dialog
        /// opens. Types 10, 11, 222, 223 and 321 to 323 match no block and do nothing. The call
        /// blocks until that dialog closes, and the grid is not reloaded here.
        /// </summary>
        public void New()
        {
            if (formtype == 2 || formtype == 15)
            {
                // Both the adorner's DocumentName and the window Text are set. The leading spaces
                // are part of the DocumentName string.
                Classfrm.F1Form_EP_Adavat.OfficeFormAdorner1.DocumentName = "                                                                                                          انواع شغل";
                Classfrm.F1Form_EP_Adavat.Text = "انواع شغل";
                Classfrm.F1Form_EP_Adavat.FormBorderStyle = FormBorderStyle.FixedSingle;
                Classfrm.F1Form_EP_Adavat.ShowDialog();
            }
            if (formtype == 1 || formtype == 16)
            {
                Classfrm.F1Form_EP_Adavat.OfficeFormAdorner1.DocumentName = "                                                                                                        نسبت خانوادگی";
                Classfrm.F1Form_EP_Adavat.Text = "نسبت خانوادگی";
                Classfrm.F1Form_EP_Adavat.FormBorderStyle = FormBorderStyle.FixedSingle;
                Classfrm.F1Form_EP_Adavat.ShowDialog();
            }
            if (formtype == 3 || formtype == 14)
            {
                Classfrm.F1Form_EP_Adavat.OfficeFormAdorner1.DocumentName = "                                                                                                       مدارک تحصیلی";
                Classfrm.F1Form_EP_Adavat.Text = "مدارک تحصیلی";
                Classfrm.F1Form_EP_Adavat.FormBorderStyle = FormBorderStyle.FixedSingle;
                Classfrm.F1Form_EP_Adavat.ShowDialog();
            }
            if (formtype == 4 || formtype == 13)
            {
                Classfrm.F1Form_EP_Adavat.OfficeFormAdorner1.DocumentName = "                                                                                                        انواع زمین";
                Classfrm.F1Form_EP_Adavat.Text = "انواع زمین";
                Classfrm.F1Form_EP_Adavat.FormBorderStyle = FormBorderStyle.FixedSingle;
                Classfrm.F1Form_EP_Adavat.ShowDialog();
            }
            if (formtype == 5 || formtype == 12)
            {
                Classfrm.F1Form_EP_Adavat.OfficeFormAdorner1.DocumentName = "                                                                                                      انواع کاربری";
                Classfrm.F1Form_EP_Adavat.Text = "انواع کاربری";
                Classfrm.F1Form_EP_Adavat.FormBorderStyle = FormBorderStyle.FixedSingle;
                Classfrm.F1Form_EP_Adavat.ShowDialog();
            }
            // Types 6 and 7 share this block because both load the same category, even though
            // select writes them to different forms.
            if (formtype == 6 || formtype == 7)
            {
                Classfrm.F1Form_EP_Adavat.OfficeFormAdorner1.DocumentName = "                                                                                                      انواع اماکن";
                Classfrm.F1Form_EP_Adavat.Text = "انواع اماکن";
                Classfrm.F1Form_EP_Adavat.FormBorderStyle = FormBorderStyle.FixedSingle;
                Classfrm.F1Form_EP_Adavat.ShowDialog();
            }
            if (formtype == 8 || formtype == 9)
            {
                Classfrm.F1Form_EP_Adavat.OfficeFormAdorner1.DocumentName = "                                                                                                     انواع ادوات";
                Classfrm.F1Form_EP_Adavat.Text = "انواع ادوات";
                Classfrm.F1Form_EP_Adavat.FormBorderStyle = FormBorderStyle.FixedSingle;
                Classfrm.F1Form_EP_Adavat.ShowDialog();
            }
            if (formtype == 17 || formtype == 18)
            {
                Classfrm.F1Form_EP_Adavat.OfficeFormAdorner1.DocumentName = "                                                                                                      انواع صنف";
                Classfrm.F1Form_EP_Adavat.Text = "انواع صنف";
                Classfrm.F1Form_EP_Adavat.FormBorderStyle = FormBorderStyle.FixedSingle;
                Classfrm.F1Form_EP_Adavat.ShowDialog();
            }
            // The pairs 21/22 and 19/20 open the same category and differ only in caption padding.
            if (formtype == 21 | formtype == 22)
            {
                Classfrm.F1Form_EP_Adavat.OfficeFormAdorner1.DocumentName = "                                                                                                     نوع ساختمان ";
                Classfrm.F1Form_EP_Adavat.Text = "نوع ساختمان";
                Classfrm.F1Form_EP_Adavat.FormBorderStyle = FormBorderStyle.FixedSingle;
                Classfrm.F1Form_EP_Adavat.ShowDialog();
            }
            if (formtype == 19 || formtype == 20)
            {
                Classfrm.F1Form_EP_Adavat.OfficeFormAdorner1.DocumentName = "                                                                                                    نوع ساختمان";
                Classfrm.F1Form_EP_Adavat.Text = "نوع ساختمان";
                Classfrm.F1Form_EP_Adavat.FormBorderStyle = FormBorderStyle.FixedSingle;
                Classfrm.F1Form_EP_Adavat.ShowDialog();
            }
        }
        /// <summary>
        /// Double-click goes straight to select, without the row -2 check that Enter applies.
        /// </summary>
        private void DgF1_DoubleClick(object sender, EventArgs e)
        {
            select();
        }
        private void NewToolStripButton_Click(object sender, EventArgs e)
        {
            New();
        }
        private void DgF1_KeyDown(object sender, KeyEventArgs e)
        {

            // The else belongs to the inner if. Enter on position -2 moves to the first data row,
            // and Enter on any other row selects.
            if (e.KeyCode == Keys.Enter)
                if (DgF1.Row == -2)
                    DgF1.MoveTo(0);
                else
                {
                    select();
                    // Marks the key as handled after selecting, so the grid's EnterKeyBehavior of
                    // moving to the next row does not also act on it.
                    e.Handled = true;
                }
        }

        /// <summary>
        /// Resets the filter row and filter condition on close, mirroring the reset in
        /// DgShowNesbat, so the grid is left unfiltered. Errors are caught so they do not escape
        /// the closing handler.
        /// </summary>
        private void Form_EP_F1_FormClosing(object sender, FormClosingEventArgs e)
        {
            try
            {
                
                    for (int i = 0; i < DgF1.RootTable.Columns.Count; i++)
                        DgF1.FilterRow.Cells[i].Value = null;
                    DgF1.RootTable.FilterCondition = null;

               
            }
            catch { }
        }
    }
  
}
