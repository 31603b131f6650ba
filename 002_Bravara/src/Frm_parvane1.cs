/*
 * Loads, edits and saves one building permit across two tables that share an Id and village code.
 * Reset runs each time the window becomes visible: it clears every box, dates the form today, and,
 * when TId holds an Id, fills the boxes from H_Table_Parvane and then H_Table_Parvane4. Fields()
 * maps each H_Table_Parvane column name to its box, and both Reset and Save read that map, so
 * loading and writing cover the same columns. Save checks the required boxes and asks for
 * confirmation. It then inserts or updates both tables in one command and leaves the saved Id in
 * TId, so a later Save updates and Print can run.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using FarsiMessageBox;

namespace Bravara
{
    /// <summary>
    /// One building permit (H_Table_Parvane, and H_Table_Parvane4 for the person of TTTT168-170),
    /// opened modal from the permits list, the permit statistics and the individual levy: TId holds
    /// the permit's Id (empty for a new one) and IdAVarez the levy it was issued from. The permit's
    /// kind, number and date; its first, second and third owner and the TTTT168-170 person, each
    /// picked with F1 from the land register (Frm_ER_Zamin_F1, dgtype 5, 55, 70, 71), which fills the
    /// boxes and puts the land's Id in the name box's Tag. Save writes the permit (on the online
    /// database when permits live there); Print shows it through FormRep, a copy to a choice.
    /// </summary>
    public partial class Frm_parvane1 : Form
    {
        /// <summary>
        /// Reset replaces this only when it loads a row, so a value set by the caller survives for
        /// a new permit; Save writes it as the permit's IdAVarez.
        /// </summary>
        public string IdAVarez = "0";
        /// <summary>
        /// Disabled, so only the caller or Save sets it; empty text marks a new permit for Reset,
        /// Save and Print.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TId = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TNoeParvane = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TShParvane = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TDateS = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll NameMalek = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll FamilMalek = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShMeli = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShShenasnameM = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll Farzand = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll NameMalek2 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll FamilMalek2 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShMeli2 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShShenasnameM2 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll Farzand2 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll FName3 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll LName3 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShMeli3 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll ShShenasnameM3 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll Farzand3 = new fensaro.TextboxX_fensaroAll();
        /// <summary>
        /// These three are not in Fields(); they live in H_Table_Parvane4, so Reset and Save handle
        /// them separately.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TTTT168 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TTTT169 = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TTTT170 = new fensaro.TextboxX_fensaroAll();
        internal ToolStripButton SaveButton = new ToolStripButton("ثبت - F4");
        internal ToolStripButton PrintButton = new ToolStripButton("چاپ پروانه");

        public Frm_parvane1()
        {
            Text = "پروانه ساختمانی";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            Width = 700;
            Height = 450;
            ToolStrip strip = new ToolStrip();
            strip.Items.AddRange(new ToolStripItem[] { SaveButton, PrintButton });
            FlowLayoutPanel panel = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true };
            panel.Controls.AddRange(new Control[] { TId, TNoeParvane, TShParvane, TDateS, NameMalek, FamilMalek, ShMeli, ShShenasnameM, Farzand,
                NameMalek2, FamilMalek2, ShMeli2, ShShenasnameM2, Farzand2, FName3, LName3, ShMeli3, ShShenasnameM3, Farzand3,
                TTTT168, TTTT169, TTTT170 });
            // The fill panel is added before the strip so the strip docks to the top first and the
            // panel fills the remaining space instead of lying under it.
            Controls.Add(panel);
            Controls.Add(strip);
            TId.Enabled = false;
            // One handler serves all four name boxes and tells them apart by sender.
            foreach (Control c in new Control[] { NameMalek, NameMalek2, FName3, TTTT168 }) c.KeyDown += Owner_KeyDown;
            // The form reloads each time it is shown, so a caller must set TId before showing it;
            // hiding also fires this event but is skipped.
            VisibleChanged += (s, e) => { if (Visible) Reset(); };
            SaveButton.Click += (s, e) => Save();
            PrintButton.Click += (s, e) => Print();
        }

        /// <summary>The permit's text columns (H_Table_Parvane), each with the box that holds it.</summary>
        private Tuple<string, fensaro.TextboxX_fensaroAll>[] Fields()
        {
            // Item1 is both the SQL column and the parameter name. Adding a tuple here adds the
            // column to Reset's load and to both Save statements, so it must exist in
            // H_Table_Parvane.
            return new[]
            {
                Tuple.Create("noeparvane", TNoeParvane), Tuple.Create("ShParvane", TShParvane), Tuple.Create("DateS", TDateS),
                Tuple.Create("nameMalek", NameMalek), Tuple.Create("FamilMalek", FamilMalek), Tuple.Create("ShMeli", ShMeli),
                Tuple.Create("ShShenasnameM", ShShenasnameM), Tuple.Create("Farzand", Farzand),
                Tuple.Create("nameMalek2", NameMalek2), Tuple.Create("FamilMalek2", FamilMalek2), Tuple.Create("ShMeli2", ShMeli2),
                Tuple.Create("ShShenasnameM2", ShShenasnameM2), Tuple.Create("Farzand2", Farzand2),
                Tuple.Create("FName3", FName3), Tuple.Create("LName3", LName3), Tuple.Create("ShMeli3", ShMeli3),
                Tuple.Create("ShShenasnameM3", ShShenasnameM3), Tuple.Create("Farzand3", Farzand3),
            };
        }

        private static SqlConnection Con { get { return ClsFunction.ParvaneInInternet ? ClsFunction.ConEnternet : ClsFunction.con; } }

        /// <summary>Rows of the permit database for the village (@code_dy) and a permit (@Id).</summary>
        private static DataTable Query(string sql, string id)
        {
            SqlDataAdapter da = new SqlDataAdapter(sql, Con);
            da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy);
            // Both parameters are always added; Save's max(Id) query passes an empty id that its
            // SQL does not use.
            da.SelectCommand.Parameters.AddWithValue("@Id", id);
            DataTable dt = new DataTable();
            da.Fill(dt);
            return dt;
        }

        /// <summary>Shows the permit of TId, or an empty one dated today.</summary>
        public void Reset()
        {
            // Clearing Tag drops the previous permit's land Id, so it is not carried into a new
            // permit.
            foreach (var f in Fields()) { f.Item2.Text = ""; f.Item2.Tag = ""; }
            foreach (var box in new[] { TTTT168, TTTT169, TTTT170 }) { box.Text = ""; box.Tag = ""; }
            // A loaded permit overwrites this with its stored DateS through Fields().
            TDateS.Text = Fensaro.set_data.date_roze;
            if (TId.Text.Trim() == "") return;
            DataTable dt = Query("select * from H_Table_Parvane where code_dy=@code_dy and Id=@Id", TId.Text.Trim());
            if (dt.Rows.Count == 0) return;
            foreach (var f in Fields()) f.Item2.Text = dt.Rows[0][f.Item1].ToString();
            // The land Id rides in the name box's Tag, and Save sends it back as @ZaminId.
            NameMalek.Tag = dt.Rows[0]["ZaminId"].ToString();
            IdAVarez = dt.Rows[0]["IdAVarez"].ToString();
            // When no H_Table_Parvane4 row exists, the three boxes stay cleared.
            DataTable dt4 = Query("select TTTT168,TTTT169,TTTT170 from H_Table_Parvane4 where code_dy=@code_dy and Id=@Id", TId.Text.Trim());
            if (dt4.Rows.Count == 0) return;
            // Positional indexes follow the column order of the select above.
            TTTT168.Text = dt4.Rows[0][0].ToString();
            TTTT169.Text = dt4.Rows[0][1].ToString();
            TTTT170.Text = dt4.Rows[0][2].ToString();
        }

        /// <summary>F1 in an owner's name box: the land register's picker for that owner.</summary>
        private void Owner_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.F1) return;
            // Owner one maps to 5, owner two to 55 and owner three to 70. Any other sender maps to
            // 71; of the wired boxes, only TTTT168 is left.
            int dgtype = sender == NameMalek ? 5 : sender == NameMalek2 ? 55 : sender == FName3 ? 70 : 71;
            new Frm_ER_Zamin_F1 { dgtype = dgtype }.ShowDialog();
        }

        private void Save()
        {
            // The first owner's name and a date that ClsFunction.IsDate accepts are required;
            // nothing is written otherwise.
            if (NameMalek.Text.Trim() == "" || !ClsFunction.IsDate(TDateS.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            if (MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
                return;
            bool isNew = TId.Text.Trim() == "";
            // A new Id is the village's highest Id plus one, read in a separate query before the
            // insert. For example, Ids 1, 2 and 7 give 8, and a village with no permits gives
            // isnull(null,0)+1 = 1.
            string id = isNew ? Query("select isnull(max(Id),0)+1 from H_Table_Parvane where code_dy=@code_dy", "").Rows[0][0].ToString() : TId.Text.Trim();
            SqlCommand cmd = new SqlCommand("", Con);
            string columns = "", names = "", sets = "";
            foreach (var f in Fields())
            {
                // One pass builds all three lists. For noeparvane it appends ",noeparvane",
                // ",@noeparvane" and ",noeparvane=@noeparvane"; the leading commas follow the
                // fixed columns in the SQL.
                columns += "," + f.Item1; names += ",@" + f.Item1; sets += "," + f.Item1 + "=@" + f.Item1;
                cmd.Parameters.AddWithValue("@" + f.Item1, f.Item2.Text.Trim());
            }
            // Both statements are sent in one ExecuteNonQuery, separated by a semicolon. The
            // insert writes the same Id to both tables, and the update changes both rows by Id and
            // village.
            cmd.CommandText = isNew
                ? "insert into H_Table_Parvane(Id,code_dy,code_a,code_sh,code_b,code_da,ZaminId,IdAVarez" + columns + ") values (@Id,@code_dy,@code_a,@code_sh,@code_b,@code_da,@ZaminId,@IdAVarez" + names + ");" +
                  "insert into H_Table_Parvane4(Id,code_dy,code_a,code_sh,code_b,code_da,TTTT168,TTTT169,TTTT170) values (@Id,@code_dy,@code_a,@code_sh,@code_b,@code_da,@TTTT168,@TTTT169,@TTTT170)"
                : "update H_Table_Parvane set ZaminId=@ZaminId,IdAVarez=@IdAVarez" + sets + " where Id=@Id and code_dy=@code_dy;" +
                  "update H_Table_Parvane4 set TTTT168=@TTTT168,TTTT169=@TTTT169,TTTT170=@TTTT170 where Id=@Id and code_dy=@code_dy";
            // These are added after CommandText is set; SqlClient binds parameters by name, so
            // their order does not matter.
            cmd.Parameters.AddWithValue("@Id", id);
            cmd.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy);
            cmd.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
            cmd.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
            cmd.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
            cmd.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
            cmd.Parameters.AddWithValue("@ZaminId", ClsFunction.Val(NameMalek.Tag));
            cmd.Parameters.AddWithValue("@IdAVarez", ClsFunction.Val(IdAVarez));
            cmd.Parameters.AddWithValue("@TTTT168", TTTT168.Text.Trim());
            cmd.Parameters.AddWithValue("@TTTT169", TTTT169.Text.Trim());
            cmd.Parameters.AddWithValue("@TTTT170", TTTT170.Text.Trim());
            // The connection is opened only when closed and is left open afterwards.
            if (Con.State == ConnectionState.Closed) Con.Open();
            cmd.ExecuteNonQuery();
            // A new permit now has its Id, so the next Save updates it and Print is allowed.
            TId.Text = id;
        }

        /// <summary>The permit certificate of the saved permit, through the report window's copy choice.</summary>
        private void Print()
        {
            // Only a saved permit, one with an Id, can be printed.
            if (TId.Text.Trim() == "") return;
            // The Id is stored in ClsFunction.IDP2 and also passed as the first argument.
            ClsFunction.IDP2 = TId.Text.Trim();
            Classfrm.SFormRep.PrintParvane3A(ClsFunction.IDP2, ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, 0, ClsFunction.ch2);
        }
    }
}
