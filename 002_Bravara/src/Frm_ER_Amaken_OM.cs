/*
 * Edits one table of premises records. Subclasses can change the table, the person-in-charge
 * columns, the picker modes, the display-name subqueries, the boxes and the values through virtual
 * members. Reset lists the village's rows, and putting a code in TId loads a stored row through
 * TId_TextChanged. Edit marks the row Flag='1' and refuses rows already marked; Save inserts or
 * updates and writes Flag='0'; Delete removes the row. Each of these writes an audit entry. Lookup
 * boxes show a name in Text and keep the stored Id in Tag.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using FarsiMessageBox;

namespace Bravara
{
    /// <summary>
    /// Public premises register (اماکن عمومی, table Table_ER_Amaken_Om), shaped as the business licence
    /// and equipment registers: the person in charge (a resident, by last name or the person picker),
    /// the owner's land (the land picker), the premises type (the lookup list), the address. The main
    /// window opens it; the attachment form asks it for a record code.
    /// </summary>
    public partial class Frm_ER_Amaken_OM : Form
    {
        /// <summary>
        /// The table for the form's own record queries: list, load, insert, update, lock, delete
        /// and code creation.
        /// </summary>
        protected virtual string TableName { get { return "Table_ER_Amaken_Om"; } }
        /// <summary>The columns holding the person in charge: household code, person Id.</summary>
        protected virtual string MasulColumns { get { return "LastNameMasul,NameMasul"; } }
        /// <summary>The person picker's, the type list's and the land picker's modes for this form (list all, by the text typed).</summary>
        protected virtual int[] PickerTypes { get { return new[] { 6, 5, 6, 11, 1, 2 }; } }
        /// <summary>The names the stored ids stand for: the premises type, the owner's land (its owner's last name and name).</summary>
        protected virtual string Names { get { return ",(select Name from Table_EP_Tarif where FormName=N'انواع اماکن' and Id=t.NoeZamin and code_dy=t.code_dy) As NoeTag,(select LastName from View_Khanevar_Zamin where Id=t.LastNameMalek and code_dy=t.code_dy) As LastNameMalekTag,(select Name from View_Khanevar_Zamin where Id=t.LastNameMalek and code_dy=t.code_dy) As NameMalekTag"; } }

        /// <summary>
        /// TId's Enabled state doubles as the mode. Enabled means a new record, which Save inserts;
        /// disabled means a loaded record, which Save updates.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TId = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TNameMasul = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TLastNameMasul = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TCodeMelliMasul = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TNameMalek = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TLastNameMalek = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TNoe = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TAddress = new fensaro.TextboxX_fensaroAll();
        internal Janus.Windows.GridEX.GridEX Dg = new Janus.Windows.GridEX.GridEX();
        internal ToolStrip ToolStrip1 = new ToolStrip();
        internal ToolStripButton SaveButton = new ToolStripButton("ثبت - F4");
        internal ToolStripButton EditButton = new ToolStripButton("اصلاح - F8");
        internal ToolStripButton DeleteButton = new ToolStripButton("حذف - F5");
        internal ToolStripButton NewButton = new ToolStripButton("جدید");

        public Frm_ER_Amaken_OM()
        {
            Text = "اماکن عمومی";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            ToolStrip1.Items.AddRange(new ToolStripItem[] { SaveButton, EditButton, DeleteButton, NewButton });
            FlowLayoutPanel panel = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 160, FlowDirection = FlowDirection.TopDown };
            // Every box starts with Tag "" so that the Tag + "" checks read it as unresolved.
            foreach (Control c in Boxes()) { c.Width = 300; c.Tag = ""; panel.Controls.Add(c); }
            // These boxes are filled by lookups, not typed.
            TNameMasul.ReadOnly = true;
            TCodeMelliMasul.ReadOnly = true;
            TNameMalek.ReadOnly = true;
            Dg.Dock = DockStyle.Fill;
            Controls.Add(Dg);
            Controls.Add(panel);
            Controls.Add(ToolStrip1);
            // A tab's window stays for its next opening: closing the tab hides it.
            FormClosing += (s, e) => { e.Cancel = true; Hide(); };
            SaveButton.Click += (s, e) => Save();
            EditButton.Click += (s, e) => Edit();
            DeleteButton.Click += (s, e) => Delete();
            NewButton.Click += (s, e) => Reset();
            TId.TextChanged += TId_TextChanged;
            TLastNameMasul.Leave += TLastNameMasul_Leave;
            // F1 opens a picker in the mode meant for listing all. The Leave handlers use the
            // by-text mode when several rows match.
            TLastNameMasul.KeyDown += (s, e) => { if (e.KeyCode == Keys.F1) PickPerson(PickerTypes[0]); };
            TLastNameMalek.Leave += TLastNameMalek_Leave;
            TLastNameMalek.KeyDown += (s, e) => { if (e.KeyCode == Keys.F1) PickLand(PickerTypes[4]); };
            TNoe.Leave += (s, e) => LookupLeave(TNoe, "انواع اماکن", PickerTypes[3]);
            TNoe.KeyDown += (s, e) => { if (e.KeyCode == Keys.F1) PickType(PickerTypes[2]); };
            // Copying the row's Id into TId raises TId_TextChanged, which loads that record.
            Dg.MouseDown += (s, e) => { if (Dg.CurrentRow != null) TId.Text = Dg.CurrentRow.Cells["Id"].Value.ToString(); };
        }

        protected virtual Control[] Boxes()
        {
            // The order here is also the layout order in the panel, and an override replaces the
            // whole list.
            return new Control[] { TId, TLastNameMasul, TNameMasul, TCodeMelliMasul, TLastNameMalek, TNameMalek, TNoe, TAddress };
        }

        /// <summary>The columns and values a record holds besides its Id and village, as the boxes hold them.</summary>
        protected virtual string[][] Values()
        {
            // The first person-in-charge column gets the household code from TLastNameMasul.Tag,
            // and the second gets the person Id from TNameMasul.Tag.
            string[] masul = MasulColumns.Split(',');
            return new[]
            {
                new[] { masul[0], TLastNameMasul.Tag + "" }, new[] { masul[1], TNameMasul.Tag + "" },
                new[] { "LastNameMalek", TLastNameMalek.Tag + "" }, new[] { "NoeZamin", TNoe.Tag + "" },
                new[] { "Address", TAddress.Text.Trim() },
            };
        }

        /// <summary>Empties the form for a new record and lists the village's records.</summary>
        public void Reset()
        {
            // Clears Text and Tag on every box and re-enables them, TId included, so the next Save
            // inserts.
            foreach (Control c in Boxes()) { c.Text = ""; c.Tag = ""; c.Enabled = true; }
            SaveButton.Enabled = true;
            EditButton.Enabled = false;
            DeleteButton.Enabled = false;
            Dg.DataSource = ClsFunction.FunQry(false, "select * from " + TableName + " where code_dy='" + ClsFunction.code_dy + "' order by Id");
        }

        private void Save()
        {
            // Only the person in charge and the type are required, and they are checked by their
            // resolved Tag, not by their text.
            if (TLastNameMasul.Tag + "" == "" || TNoe.Tag + "" == "")
            {
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            if (MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
                return;
            string[][] values = Values();
            SqlCommand cmd = new SqlCommand("", ClsFunction.con);
            // Insert case. For example, the base values produce insert into
            // Table_ER_Amaken_Om(Id,code_dy,Flag,LastNameMasul,NameMasul,LastNameMalek,NoeZamin,Address)
            // with the new Id from MaxId.
            if (TId.Enabled)
            {
                string columns = "", names = "";
                foreach (string[] v in values) { columns += "," + v[0]; names += ",@" + v[0]; }
                cmd.CommandText = "insert into " + TableName + "(Id,code_dy,Flag" + columns + ") values (@Id,@code_dy,'0'" + names + ")";
                cmd.Parameters.AddWithValue("@Id", ClsFunction.MaxId(TableName, "", ""));
            }
            else
            {
                string sets = "";
                foreach (string[] v in values) sets += "," + v[0] + "=@" + v[0];
                // The update writes Flag='0', which clears the mark that Edit set.
                cmd.CommandText = "update " + TableName + " set Flag='0'" + sets + " where Id=@Id and code_dy=@code_dy";
                cmd.Parameters.AddWithValue("@Id", TId.Text.Trim());
            }
            cmd.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy);
            foreach (string[] v in values) cmd.Parameters.AddWithValue("@" + v[0], v[1]);
            // Opens the shared connection if it is closed and leaves it open.
            if (ClsFunction.con.State == ConnectionState.Closed) ClsFunction.con.Open();
            cmd.ExecuteNonQuery();
            // The action is chosen before Reset re-enables TId.
            Audit(TId.Enabled ? "ثبت" : "اصلاح");
            Reset();
        }

        private void Edit()
        {
            // Flag='1' marks a record as already open in Edit, so a marked record is refused.
            if (ClsFunction.FunQry(false, "select Id from " + TableName + " where Id='" + ClsFunction.Val(TId.Text) + "' and Flag='1' and code_dy='" + ClsFunction.code_dy + "'").Rows.Count > 0)
            {
                MsgBox.ShowMessage(0, "کد  " + TId.Text.Trim() + " توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            ClsFunction.FunQry(false, "update " + TableName + " set Flag='1' where Id='" + ClsFunction.Val(TId.Text) + "' and code_dy='" + ClsFunction.code_dy + "'");
            foreach (Control c in Boxes()) c.Enabled = true;
            // Disabling TId switches Save to update.
            TId.Enabled = false;
            SaveButton.Enabled = true;
            EditButton.Enabled = false;
            DeleteButton.Enabled = true;
        }

        private void Delete()
        {
            // Delete does not check the Flag mark.
            if (MsgBox.ShowMessage(0, " آیا می خواهید کد" + TId.Text.Trim() + "حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
                return;
            ClsFunction.FunQry(false, "delete from " + TableName + " where Id='" + ClsFunction.Val(TId.Text) + "' and code_dy='" + ClsFunction.code_dy + "'");
            Audit("حذف");
            Reset();
        }

        private void Audit(string amal)
        {
            DateTime d = Classfrm.dRemoteDate;
            // The time is H:M:S without zero padding, for example 9:5:3.
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(d.Year.ToString(), d.Month.ToString(), d.Day.ToString()), d.Hour + ":" + d.Minute + ":" + d.Second, amal, "دهیاری", Text.Trim(), "کد:" + TId.Text.Trim(), "");
        }

        /// <summary>A stored record's Id shows it read-only, with Edit and Delete offered.</summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {
            // The query runs first, and the method returns on an empty code or a missing row.
            // Typing an unknown code therefore leaves the boxes unchanged. The Names subqueries
            // use the alias t.
            DataTable dt = ClsFunction.FunQry(false, "select *" + Names + " from " + TableName + " t where Id='" + ClsFunction.Val(TId.Text) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (TId.Text.Trim() == "" || dt.Rows.Count < 1) return;
            DataRow r = dt.Rows[0];
            string[] masul = MasulColumns.Split(',');
            // The person is found by household code and person Id, read from the columns named in
            // MasulColumns.
            DataTable person = ClsFunction.FunQry(false, "select Name,LastName,CodeMelli from Table_ER_Khanevar_Afrad where CodeKhanevar='" + ClsFunction.Val(r[masul[0]]) + "' and Id='" + ClsFunction.Val(r[masul[1]]) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (person.Rows.Count > 0)
            {
                TLastNameMasul.Text = person.Rows[0]["LastName"].ToString();
                TNameMasul.Text = person.Rows[0]["Name"].ToString();
                TCodeMelliMasul.Text = person.Rows[0]["CodeMelli"].ToString();
            }
            TLastNameMasul.Tag = r[masul[0]].ToString();
            TNameMasul.Tag = r[masul[1]].ToString();
            TLastNameMalek.Text = r["LastNameMalekTag"].ToString();
            TLastNameMalek.Tag = r["LastNameMalek"].ToString();
            TNameMalek.Text = r["NameMalekTag"].ToString();
            TNoe.Text = r["NoeTag"].ToString();
            TNoe.Tag = r["NoeZamin"].ToString();
            TAddress.Text = r["Address"].ToString();
            Loaded(r);
            // Only TId stays enabled, so other boxes need Edit before they can change.
            foreach (Control c in Boxes()) c.Enabled = c == TId;
            SaveButton.Enabled = false;
            EditButton.Enabled = true;
            DeleteButton.Enabled = true;
        }

        protected virtual void Loaded(DataRow r) { }

        /// <summary>The person in charge by the last name typed: one resident is taken, several open the person picker.</summary>
        private void TLastNameMasul_Leave(object sender, EventArgs e)
        {
            // Skips an empty box and a box whose person is already resolved, meaning the name box
            // is filled.
            if (TLastNameMasul.Text.Trim() == "" || TNameMasul.Text.Trim() != "") return;
            DataTable dt = ClsFunction.FunQry(false, "select CodeMelli,Name,Id,LastName,CodeKhanevar from Table_ER_Khanevar_Afrad where LastName like N'%" + ClsFunction.toPersianSQL(TLastNameMasul.Text.Trim()).Replace("'", "''") + "%' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count == 1)
            {
                TCodeMelliMasul.Text = dt.Rows[0]["CodeMelli"].ToString();
                TNameMasul.Text = dt.Rows[0]["Name"].ToString();
                TNameMasul.Tag = dt.Rows[0]["Id"].ToString();
                TLastNameMasul.Text = dt.Rows[0]["LastName"].ToString();
                TLastNameMasul.Tag = dt.Rows[0]["CodeKhanevar"].ToString();
            }
            else if (dt.Rows.Count > 1) PickPerson(PickerTypes[1]);
            else
            {
                MsgBox.ShowMessage(0, "لطفا نام خانوادگی را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TLastNameMasul.Text = "";
            }
        }

        /// <summary>The owner's land by the owner's last name typed: one land is taken, several open the land picker.</summary>
        private void TLastNameMalek_Leave(object sender, EventArgs e)
        {
            // Skips an empty box and an owner whose name box is already filled.
            if (TLastNameMalek.Text.Trim() == "" || TNameMalek.Text.Trim() != "") return;
            SqlDataAdapter da = new SqlDataAdapter("select Id,Name,LastName,Address from View_Khanevar_Zamin where LastName like @LastName and code_dy=@code_dy", ClsFunction.con);
            // The text is passed as a parameter with % on both sides, so it matches anywhere in
            // LastName.
            da.SelectCommand.Parameters.AddWithValue("@LastName", "%" + ClsFunction.toPersianSQL(TLastNameMalek.Text.Trim()) + "%");
            da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy);
            DataTable dt = new DataTable();
            da.Fill(dt);
            if (dt.Rows.Count == 1)
            {
                TLastNameMalek.Text = dt.Rows[0]["LastName"].ToString();
                TLastNameMalek.Tag = dt.Rows[0]["Id"].ToString();
                TNameMalek.Text = dt.Rows[0]["Name"].ToString();
                TAddress.Text = dt.Rows[0]["Address"].ToString();
            }
            else if (dt.Rows.Count > 1) PickLand(PickerTypes[5]);
            else
            {
                MsgBox.ShowMessage(0, "لطفا نام خانوادگی را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TLastNameMalek.Text = "";
            }
        }

        /// <summary>A lookup box takes the one list entry its text matches; several open the lookup picker.</summary>
        protected void LookupLeave(Control box, string list, int pickerType)
        {
            // Skips an empty box and a box that already has a Tag. Only Reset clears that Tag.
            if (box.Text.Trim() == "" || box.Tag + "" != "") return;
            // Matches entries of the named list with Gheyrefaal='0' whose Name contains the text.
            DataTable dt = ClsFunction.FunQry(false, "select Name,Id from Table_EP_Tarif where FormName=N'" + list + "' and Gheyrefaal='0' and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(box.Text.Trim()).Replace("'", "''") + "%'");
            if (dt.Rows.Count == 1)
            {
                box.Text = dt.Rows[0]["Name"].ToString();
                box.Tag = dt.Rows[0]["Id"].ToString();
            }
            else if (dt.Rows.Count > 1) PickType(pickerType);
            else MsgBox.ShowMessage(0, "لطفا نوع را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
        }

        private void PickPerson(int dgtype)
        {
            // The person and type pickers are shared instances from Classfrm, with the mode set
            // before each modal show. The land picker is a new instance each time.
            Classfrm.SForm_ER_Khanevar_F1.Dgtype = dgtype;
            Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
        }

        private void PickLand(int dgtype)
        {
            new Frm_ER_Zamin_F1 { dgtype = dgtype }.ShowDialog();
        }

        protected void PickType(int formtype)
        {
            Classfrm.SForm_EP_F1.formtype = formtype;
            Classfrm.SForm_EP_F1.ShowDialog();
        }

        /// <summary>Gives the record being entered its code, so attachments can be stored against it.</summary>
        public void CreateCodeForZamayem()
        {
            // Inserts an empty row under the next code after TId. Setting TId.Text then raises
            // TId_TextChanged against that row.
            string id = ClsFunction.MaxId(TableName, TId.Text.Trim(), "");
            System.Data.SqlClient.SqlCommand cmd = new System.Data.SqlClient.SqlCommand(
                "insert into " + TableName + "(Id,code_dy,Flag) values (@Id,@code_dy,'0')", ClsFunction.con);
            cmd.Parameters.AddWithValue("@Id", id);
            cmd.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd.ExecuteNonQuery();
            TId.Text = id;
            TId.Enabled = false;
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            // Marks the code and its stored row on Miritor.set_data.
            Miritor.set_data.CodeRadif = TId.Text.Trim();
            Miritor.set_data.HasId = true;
            Miritor.set_data.HasRecordInDb = true;
        }
    }
}
