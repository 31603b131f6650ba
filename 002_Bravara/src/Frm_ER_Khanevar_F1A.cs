/*
 * Shows a picker dialog listing rows of Table_ER_Khanevar_Afrad for the current
 * ClsFunction.code_dy and copies the chosen row's values into whichever calling form the public
 * Dgtype field names. The caller sets Dgtype before the form is shown; the Shown event runs Reset,
 * which calls Dgshow, and Dgshow uses Dgtype to choose the query (several filter on a LastName
 * text typed on the calling form) and binds the result to the grid Dg. A double-click, the select
 * toolbar button, F12, or Enter on a data row calls select(), which reads Dgtype again to decide
 * which form, controls and fields receive the values, then closes the dialog. F2 or the new
 * toolbar button opens Classfrm.F1Form_ER_Khanevar modally and reloads the list. The dialog works
 * on other forms only through the shared instances held by Classfrm and the query helper and
 * code_dy held by ClsFunction.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_ER_Khanevar_F1A : Form
    {

        /// <summary>
        /// Builds the designer controls, then adds eight columns bound by name; select() reads
        /// cells by position, so index 0 is CodeKhanevar, 1 LastName, 2 Name, 3 CodeMelli and 7 Id.
        /// Reordering or inserting columns here changes which value lands in each target control.
        /// </summary>
        public Frm_ER_Khanevar_F1A()
        {
            InitializeComponent();
            // The grid's columns in the order select() reads them (its layout is not in the source).
            foreach (string column in new[] { "CodeKhanevar", "LastName", "Name", "CodeMelli", "NamePedar", "ShShenasname", "DateTavallod", "Id" })
                Dg.RootTable.Columns.Add(column).DataMember = column;
        }

        /// <summary>
        /// Doubles each single quote so the value can sit inside a quoted SQL literal, for example
        /// O'X becomes O''X; a null input is returned as null.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? value : value.Replace("'", "''");
        }

        /// <summary>
        /// Loading happens here rather than in the constructor, so a Dgtype set after construction
        /// but before the form is shown still selects the right query.
        /// </summary>
        private void Form_ER_Khanevar_F1_Shown(object sender, EventArgs e)
        {
            this.Reset();
        }

        /// <summary>
        /// Public reload entry point; it does no work of its own beyond calling Dgshow.
        /// </summary>
        public void Reset()
        {
            Dgshow();
        }

        /// <summary>
        /// Chooses a query from Dgtype, binds the resulting table to Dg, puts focus on the LastName
        /// column, makes the grid read-only and clears any filter left from an earlier load. The
        /// branches are separate ifs, not else-ifs, but the Dgtype tests do not overlap, so at most
        /// one query runs.
        /// </summary>
        public void Dgshow()
        {
            // Starts as an empty table, so a Dgtype that matches no branch below, such as 0 or 50,
            // binds an empty grid instead of failing.
            DataTable dtAfrad = new DataTable();
            // Dgtype >= 92 takes in every value from 92 to 116 that select() handles, so all those
            // calls list every row for code_dy without a name filter.
            if (Dgtype == 1 || Dgtype == 4 || Dgtype == 91 || Dgtype >= 92)
            {
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "'");
            }
            if (Dgtype == 2)
            {
                // Filters on the calling form's TLastName text: it is trimmed, passed through
                // ClsFunction.toPersianSQL, has its quotes doubled and is wrapped in % on both
                // sides, so a typed " ab " becomes LIKE N'%ab%' after conversion and matches ab
                // anywhere in LastName. The N prefix makes the literal a Unicode string.
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' and LastName like N'%" + SqlText(ClsFunction.toPersianSQL(Classfrm.SForm_ER_Zamin.TLastName.Text.Trim())) + "%'");
            }
            if (Dgtype == 3)
            {
                // Same substring filter as Dgtype 2, with the search text taken from
                // SForm_ER_Zamin_Sanad.TLastName.
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' and LastName like N'%" + SqlText(ClsFunction.toPersianSQL(Classfrm.SForm_ER_Zamin_Sanad.TLastName.Text.Trim())) + "%'");
            }
            if (Dgtype == 5)
            {
                // Same substring filter, with the text taken from the TLastNameMasul box of
                // SForm_ER_Amaken_OM.
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' and LastName like N'%" + SqlText(ClsFunction.toPersianSQL(Classfrm.SForm_ER_Amaken_OM.TLastNameMasul.Text.Trim())) + "%'");
            }
            if (Dgtype == 6)
            {
                // Dgtype 6, 7, 9, 11, 13 and 15 each run the same unfiltered query as the first
                // branch, so they list every row for code_dy.
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' ");
            }
            if (Dgtype == 7)
            {
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' ");
            }
            if (Dgtype == 8)
            {
                // Same substring filter, with the text taken from
                // SForm_ER_Amaken_Kh.TLastNameMasul.
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' and LastName like N'%" + SqlText(ClsFunction.toPersianSQL(Classfrm.SForm_ER_Amaken_Kh.TLastNameMasul.Text.Trim())) + "%'");
            }
            if (Dgtype == 9)
            {
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' ");
            }
            if (Dgtype == 10)
            {
                // Same substring filter, with the text taken from SForm_ER_Adavat.TLastName.
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' and LastName like N'%" + SqlText(ClsFunction.toPersianSQL(Classfrm.SForm_ER_Adavat.TLastName.Text.Trim())) + "%'");
            }
            if (Dgtype == 11)
            {
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' ");
            }
            if (Dgtype == 12)
            {
                // Same substring filter, with the text taken from SForm_ER_Parvane.TLastName.
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' and LastName like N'%" + SqlText(ClsFunction.toPersianSQL(Classfrm.SForm_ER_Parvane.TLastName.Text.Trim())) + "%'");
            }
            if (Dgtype == 13)
            {
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "'");
            }
            if (Dgtype == 14)
            {
                // The search text is cell 1 of the row at AbsolutePosition - 1 in the grid of
                // SFrm_AR_Avaledore, and it is not trimmed. If that lookup or the query throws,
                // for example because there is no current row or the cell is null, the empty catch
                // leaves dtAfrad as the empty table and the grid shows nothing.
                try
                {
                    dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' and LastName like N'%" + SqlText(ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Avaledore.Dg.GetRow(Classfrm.SFrm_AR_Avaledore.Dg.CurrentRow.AbsolutePosition - 1).Cells[1].Value.ToString())) + "%'");
                }
                catch { }
            }
            if (Dgtype == 15)
            {
                dtAfrad = ClsFunction.FunQry(false, "select * from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' ");
            }
            if (Dgtype == 16)
            {
                // Builds rows from two tables joined by UNION and renames columns to the grid's
                // data members, so the fixed column positions still hold. Table_AR_Avaledore
                // contributes Name as Id and LastName as CodeKhanevar, the same columns select()
                // writes for Dgtype 13 and 14, and Table_AR_Mohasebe_ZirList contributes IdAfrad
                // and IdKanevar. Each remaining field is a scalar subquery into
                // Table_ER_Khanevar_Afrad on that Id and CodeKhanevar. Both halves keep only rows
                // whose code appears among Afrad rows whose LastName contains
                // SFrm_AR_Daftar.TLastName, used here untrimmed, and UNION drops duplicate rows.
                dtAfrad = ClsFunction.FunQry(false, "select Name as Id,LastName as CodeKhanevar,(select DateTavallod from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName  and code_dy='" + ClsFunction.code_dy + "') as DateTavallod,(select ShShenasname from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName  and code_dy='" + ClsFunction.code_dy + "') as ShShenasname,(select NamePedar from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName and code_dy='" + ClsFunction.code_dy + "') as NamePedar,(select CodeMelli from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName and code_dy='" + ClsFunction.code_dy + "') as CodeMelli ,(select Name from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName and code_dy='" + ClsFunction.code_dy + "') as Name,(select LastName from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName and code_dy='" + ClsFunction.code_dy + "') as LastName from Table_AR_Avaledore where code_dy='" + ClsFunction.code_dy + "' and LastName in (select CodeKhanevar from Table_ER_Khanevar_Afrad where LastName like N'%" + SqlText(ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Daftar.TLastName.Text)) + "%' and code_dy='" + ClsFunction.code_dy + "')  union select IdAfrad as Id,IdKanevar as CodeKhanevar ,(select DateTavallod from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar  and code_dy='" + ClsFunction.code_dy + "') as DateTavallod,(select ShShenasname from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar and code_dy='" + ClsFunction.code_dy + "') as ShShenasname,(select NamePedar from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar and code_dy='" + ClsFunction.code_dy + "') as NamePedar ,(select CodeMelli from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar and code_dy='" + ClsFunction.code_dy + "') as CodeMelli,(select Name from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar and code_dy='" + ClsFunction.code_dy + "') as Name,(select LastName from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar and code_dy='" + ClsFunction.code_dy + "') as LastName from Table_AR_Mohasebe_ZirList where code_dy='" + ClsFunction.code_dy + "'  and IdKanevar in (select CodeKhanevar from Table_ER_Khanevar_Afrad where LastName like N'%" + SqlText(ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Daftar.TLastName.Text)) + "%' and code_dy='" + ClsFunction.code_dy + "')");
            }
            // Unbinds the previous table before rebinding; any exception the grid raises while
            // unbinding is ignored.
            try
            {
                Dg.DataSource = null;
            }
            catch
            {
            }
            Dg.DataSource = dtAfrad;
            // Sets the grid's current row to position -2; Dg_KeyDown tests for this same value to
            // tell this starting position apart from a data row.
            Dg.Row = -2;
            // Index 1 is the LastName column added in the constructor, so typing starts in that
            // column.
            Dg.CurrentColumn = Dg.RootTable.Columns[1];
            // Rows are only picked here, never edited, so editing is turned off after every load.
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            // Empties every filter-row cell and the root table's filter condition, so a reload
            // does not keep the previous filter hiding rows. Any failure while clearing is ignored
            // and the newly bound data stays.
            try
            {
                for (Int32 I = 0; I < Dg.RootTable.Columns.Count; I++)
                    Dg.FilterRow.Cells[I].Value = null;
                Dg.RootTable.FilterCondition = null;
            }
            catch
            {
            }

        }

        /// <summary>
        /// Copies the current row's values into the target that Dgtype selects and closes the
        /// dialog. The usual pattern puts Name in a name box with Id as its Tag, LastName in a
        /// last-name box with CodeKhanevar as its Tag, and CodeMelli in its own box; Dgtype 91 to
        /// 111, 115 and 116 instead fill numbered slots on SFrm_AR_MohasebeFardi.
        /// </summary>
        public void select()
        {

            // Every step sits inside one try. If anything throws, for example a null cell, no
            // current row or a target form with no instance, the remaining writes and the Close
            // are skipped, values already written stay, and the dialog remains open.
            try
            {
                // Dgtype 1 and 2 can feed three forms; the visibility checks decide which ones
                // actually receive values.
                if (Dgtype == 1 || Dgtype == 2)
                {
                    // f1Form_ER_Zamin takes precedence: SForm_ER_Zamin is filled only when
                    // f1Form_ER_Zamin is not visible, so at most one of the two receives values.
                    if (Classfrm.f1Form_ER_Zamin.Visible == true)
                    {
                        Classfrm.f1Form_ER_Zamin.TName.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                        Classfrm.f1Form_ER_Zamin.TName.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                        Classfrm.f1Form_ER_Zamin.TLastName.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                        Classfrm.f1Form_ER_Zamin.TLastName.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                        Classfrm.f1Form_ER_Zamin.TCodeMelli.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                    }
                    else
                        if (Classfrm.SForm_ER_Zamin.Visible == true)
                    {
                        Classfrm.SForm_ER_Zamin.TName.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                        Classfrm.SForm_ER_Zamin.TName.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                        Classfrm.SForm_ER_Zamin.TLastName.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                        Classfrm.SForm_ER_Zamin.TLastName.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                        Classfrm.SForm_ER_Zamin.TCodeMelli.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                    }
                    // Checked on its own after the Zamin forms, so when SForm_ER_Amaken_OM is also
                    // visible it receives the same row as well.
                    if (Classfrm.SForm_ER_Amaken_OM.Visible == true)
                    {
                        Classfrm.SForm_ER_Amaken_OM.TNameMasul.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                        Classfrm.SForm_ER_Amaken_OM.TNameMasul.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                        Classfrm.SForm_ER_Amaken_OM.TLastNameMasul.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                        Classfrm.SForm_ER_Amaken_OM.TLastNameMasul.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                        Classfrm.SForm_ER_Amaken_OM.TCodeMelliMasul.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                    }
                }
                // For Dgtype 5 and 6 the Amaken_OM fields are written without any visibility
                // check; the values are the same as in the block above, only in a different order.
                if (Dgtype == 6 || Dgtype == 5)
                {
                    Classfrm.SForm_ER_Amaken_OM.TNameMasul.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SForm_ER_Amaken_OM.TLastNameMasul.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Amaken_OM.TCodeMelliMasul.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SForm_ER_Amaken_OM.TNameMasul.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SForm_ER_Amaken_OM.TLastNameMasul.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                // Dgtype 3 and 4 fill SForm_ER_Zamin_Sanad; its CodeMelli box is the control named
                // TCodeMellki.
                if (Dgtype == 3 || Dgtype == 4)
                {
                    Classfrm.SForm_ER_Zamin_Sanad.TName.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SForm_ER_Zamin_Sanad.TName.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SForm_ER_Zamin_Sanad.TLastName.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Zamin_Sanad.TLastName.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SForm_ER_Zamin_Sanad.TCodeMellki.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                }
                // Dgtype 7 and 8 fill the Masul fields of SForm_ER_Amaken_Kh using the same index
                // mapping.
                if (Dgtype == 7 || Dgtype == 8)
                {
                    Classfrm.SForm_ER_Amaken_Kh.TNameMasul.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SForm_ER_Amaken_Kh.TNameMasul.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SForm_ER_Amaken_Kh.TLastNameMasul.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Amaken_Kh.TLastNameMasul.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SForm_ER_Amaken_Kh.TCodeMelliMasul.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                }
                // Dgtype 9 and 10 fill SForm_ER_Adavat using the same index mapping.
                if (Dgtype == 9 || Dgtype == 10)
                {
                    Classfrm.SForm_ER_Adavat.TName.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SForm_ER_Adavat.TName.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SForm_ER_Adavat.TLastName.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Adavat.TLastName.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SForm_ER_Adavat.TCodeMelli.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                }
                // Dgtype 11 and 12 fill SForm_ER_Parvane using the same index mapping.
                if (Dgtype == 11 || Dgtype == 12)
                {
                    Classfrm.SForm_ER_Parvane.TName.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SForm_ER_Parvane.TName.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SForm_ER_Parvane.TLastName.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SForm_ER_Parvane.TLastName.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SForm_ER_Parvane.TCodeMelli.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                }
                // Shows Name, a space and LastName in one box, for example Name X and LastName Y
                // give "X Y", and stores Id and CodeKhanevar in fields of the form rather than in
                // Tags.
                if (Dgtype == 91)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                // Each later Dgtype fills the slot whose suffix is Dgtype minus 90: 92 fills
                // TNameShakhash2, IdShaksh2 and CodeKhanevar2, and so on up to 111, which fills
                // slot 21.
                if (Dgtype == 92)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash2.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh2 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar2 = Dg.CurrentRow.Cells[0].Value.ToString();
                }

                if (Dgtype == 93)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash3.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh3 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar3 = Dg.CurrentRow.Cells[0].Value.ToString();
                }

                if (Dgtype == 94)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash4.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh4 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar4 = Dg.CurrentRow.Cells[0].Value.ToString();
                }

                if (Dgtype == 95)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash5.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh5 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar5 = Dg.CurrentRow.Cells[0].Value.ToString();
                }

                if (Dgtype == 96)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash6.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh6 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar6 = Dg.CurrentRow.Cells[0].Value.ToString();
                }

                if (Dgtype == 97)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash7.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh7 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar7 = Dg.CurrentRow.Cells[0].Value.ToString();
                }

                if (Dgtype == 98)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash8.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh8 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar8 = Dg.CurrentRow.Cells[0].Value.ToString();
                }

                if (Dgtype == 99)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash9.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh9 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar9 = Dg.CurrentRow.Cells[0].Value.ToString();
                }

                if (Dgtype == 100)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash10.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh10 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar10 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 101)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash11.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh11 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar11 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 102)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash12.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh12 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar12 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 103)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash13.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh13 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar13 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 104)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash14.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh14 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar14 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 105)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash15.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh15 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar15 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 106)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash16.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh16 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar16 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 107)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash17.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh17 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar17 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 108)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash18.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh18 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar18 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 109)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash19.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh19 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar19 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 110)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash20.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh20 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar20 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 111)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash21.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh21 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar21 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                // Dgtype 112, 113 and 114 fill three separate instances, SFrm_parvaneForm,
                // SFrm_parvaneForm2 and SFrm_parvaneForm3, whose last-name box is TFamili.
                if (Dgtype == 112)
                {
                    Classfrm.SFrm_parvaneForm.TName.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SFrm_parvaneForm.TName.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_parvaneForm.TFamili.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_parvaneForm.TFamili.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_parvaneForm.TCodeMeli.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                }
                if (Dgtype == 113)
                {
                    Classfrm.SFrm_parvaneForm2.TName.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SFrm_parvaneForm2.TName.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_parvaneForm2.TFamili.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_parvaneForm2.TFamili.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_parvaneForm2.TCodeMeli.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                }
                if (Dgtype == 114)
                {
                    Classfrm.SFrm_parvaneForm3.TName.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SFrm_parvaneForm3.TName.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_parvaneForm3.TFamili.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_parvaneForm3.TFamili.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_parvaneForm3.TCodeMeli.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                }
                // Writes LastName, Name, CodeKhanevar and Id into columns 1, 2, 8 and 9 of the
                // current row of SFrm_AR_Avaledore's grid, then saves the same choice to the
                // database.
                if (Dgtype == 13 || Dgtype == 14)
                {
                    Classfrm.SFrm_AR_Avaledore.Dg.SetValue(1, Dg.CurrentRow.Cells[1].Value.ToString());
                    Classfrm.SFrm_AR_Avaledore.Dg.SetValue(2, Dg.CurrentRow.Cells[2].Value.ToString());
                    Classfrm.SFrm_AR_Avaledore.Dg.SetValue(8, Dg.CurrentRow.Cells[0].Value.ToString());
                    Classfrm.SFrm_AR_Avaledore.Dg.SetValue(9, Dg.CurrentRow.Cells[7].Value.ToString());

                    // Stores Id in Name and CodeKhanevar in LastName of the Table_AR_Avaledore row
                    // whose Id is cell 0 of the Avaledore grid row at AbsolutePosition - 1. The
                    // values are read through GetRow at AbsolutePosition - 1 in both grids, not
                    // through CurrentRow as in the lines above.
                    ClsFunction.FunQry(false, "update Table_AR_Avaledore set Name='" + SqlText(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString()) + "' , LastName='" + SqlText(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString()) + "'  where Id='" + SqlText(Classfrm.SFrm_AR_Avaledore.Dg.GetRow(Classfrm.SFrm_AR_Avaledore.Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                    // Commits the values set through SetValue in the Avaledore grid, so its own
                    // data source holds them as well as the database.
                    Classfrm.SFrm_AR_Avaledore.Dg.UpdateData();
                }
                // Dgtype 15 and 16 fill only name and last name with their Tags on SFrm_AR_Daftar;
                // no CodeMelli is written.
                if (Dgtype == 15 || Dgtype == 16)
                {
                    Classfrm.SFrm_AR_Daftar.TName.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SFrm_AR_Daftar.TName.Tag = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_Daftar.TLastName.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_Daftar.TLastName.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                // Dgtype 115 and 116 continue the numbered slots out of sequence: 115 fills slot
                // 22 and 116 fills slot 23.
                if (Dgtype == 115)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash22.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh22 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar22 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                if (Dgtype == 116)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash23.Text = Dg.CurrentRow.Cells[2].Value.ToString() + " " + Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh23 = Dg.CurrentRow.Cells[7].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar23 = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                // Reached only when every write above succeeded, so the dialog closes only after a
                // complete copy.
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
                select();
            if (e.KeyCode == Keys.Escape)
            {
                this.Close();
            }
            // F2 adds a row through the entry form, the same as the new toolbar button.
            if (e.KeyCode == Keys.F2)
            {
                New();

            }
        }

        /// <summary>
        /// Opens the shared entry form for a new row and then refreshes this list.
        /// </summary>
        public void New()
        {
            Classfrm.F1Form_ER_Khanevar.FormBorderStyle = FormBorderStyle.FixedSingle;
            // ShowDialog blocks until the entry form closes, so the reload below sees whatever it
            // saved.
            Classfrm.F1Form_ER_Khanevar.ShowDialog();
            // Reruns the query for the current Dgtype, which also clears any filter, so a newly
            // added row can appear in the list.
            this.Dgshow();
        }

        /// <summary>
        /// The select toolbar button, whose caption names F12, does the same as pressing F12.
        /// </summary>
        private void ToolStripButton1_Click(object sender, EventArgs e)
        {
            select();
        }

        /// <summary>
        /// A double-click on the grid chooses the current row.
        /// </summary>
        private void Dg_DoubleClick(object sender, EventArgs e)
        {
            select();
        }

        /// <summary>
        /// Enter either leaves the starting position set by Dgshow or chooses the current row.
        /// </summary>
        private void Dg_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter)
            {
                // While the grid is still at position -2, Enter moves to the first data row
                // instead of choosing, so the first Enter never copies values from a non-data row.
                if (Dg.Row == -2)
                    Dg.MoveTo(0);
                else
                {
                    select();
                    // Marks the key handled after select(), which may already have closed the
                    // form, so the grid does not process the Enter again.
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Same as pressing F2.
        /// </summary>
        private void NewToolStripButton_Click(object sender, EventArgs e)
        {
            New();
        }
    }
}
