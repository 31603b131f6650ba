/*
 * A form that lists and edits the rows of one table for a single project IdP and the current
 * code_dy. The constructor builds one text box per column name into Fields, alongside a grid and a
 * toolbar. Reset clears the boxes and reloads the grid, and a click on a grid row copies that row
 * into the boxes through Show. Save writes the boxes back as a parameterised insert when TId is
 * empty, or an update when it holds an Id, and Delete removes the row whose Id is in TId. The
 * protected constructor and the virtual Table let a derived form pick its own table and columns.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
using FarsiMessageBox;

namespace Bravara
{
    /// <summary>People who helped a civil project (H_Table_Proje_Afrad), opened from Form_ER_Proje with the project's IdP:
    /// name, kind of help, amount, remark, one row each.</summary>
    public partial class Form_ER_Proje_Afrad : Form
    {
        /// <summary>
        /// Reset runs on Shown and filters by IdP, so a value set after the form is shown takes
        /// effect only at the next Reset; every insert, update and delete also carries it.
        /// </summary>
        public string IdP = "";
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner();
        internal Janus.Windows.GridEX.GridEX Dg = new Janus.Windows.GridEX.GridEX();
        internal ToolStripButton SaveButton = new ToolStripButton("ثبت - F4");
        internal ToolStripButton DeleteButton = new ToolStripButton("حذف - F5");
        internal ToolStripButton NewButton = new ToolStripButton("جدید");
        /// <summary>
        /// Disabled, so only Show fills it: empty means the next Save inserts, an Id means it
        /// updates.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TId = new fensaro.TextboxX_fensaroAll();

        /// <summary>
        /// Spliced into every statement; a derived form overrides it.
        /// </summary>
        protected virtual string Table { get { return "H_Table_Proje_Afrad"; } }
        /// <summary>The project row's columns, each with the box that holds it.</summary>
        protected readonly System.Collections.Generic.List<Tuple<string, fensaro.TextboxX_fensaroAll>> Fields = new System.Collections.Generic.List<Tuple<string, fensaro.TextboxX_fensaroAll>>();

        /// <summary>
        /// Fields[0], here Name, is the one field Save requires.
        /// </summary>
        public Form_ER_Proje_Afrad() : this(new[] { "Name", "NoeK", "Mab", "Sharh" }) { }

        /// <summary>
        /// Each column name is used as a DataTable column in Show and as an SQL column in Save, so
        /// it must exist in Table; its box is named "T" plus the name.
        /// </summary>
        protected Form_ER_Proje_Afrad(string[] columns)
        {
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            Width = 700;
            Height = 500;
            var strip = new ToolStrip();
            strip.Items.AddRange(new ToolStripItem[] { SaveButton, DeleteButton, NewButton });
            var panel = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 90 };
            TId.Enabled = false;
            panel.Controls.Add(TId);
            foreach (string c in columns)
            {
                var box = new fensaro.TextboxX_fensaroAll { Name = "T" + c, Width = 150 };
                Fields.Add(Tuple.Create(c, box));
                panel.Controls.Add(box);
            }
            Dg.Dock = DockStyle.Fill;
            // The Fill grid is added before the Top-docked panel and strip so it takes only the
            // space they leave.
            Controls.Add(Dg);
            Controls.Add(panel);
            Controls.Add(strip);
            Shown += (s, e) => Reset();
            SaveButton.Click += (s, e) => Save();
            DeleteButton.Click += (s, e) => Delete();
            NewButton.Click += (s, e) => Reset();
            // The cast relies on the grid being bound to the DataTable from Reset; with no current
            // row the boxes clear and Delete is disabled.
            Dg.MouseDown += (s, e) => Show(Dg.CurrentRow == null ? null : ((DataRowView)Dg.CurrentRow.DataRow).Row);
        }

        public void Reset()
        {
            // Clearing TId first makes the next Save an insert.
            Show(null);
            Dg.DataSource = ClsFunction.FunQry(false, "select * from " + Table + " where IdP='" + ClsFunction.Val(IdP) + "' and code_dy='" + ClsFunction.code_dy + "' order by Id");
        }

        private void Show(DataRow r)
        {
            TId.Text = r == null ? "" : r["Id"].ToString();
            foreach (var f in Fields) f.Item2.Text = r == null ? "" : r[f.Item1].ToString();
            DeleteButton.Enabled = r != null;
        }

        private void Save()
        {
            // Only the first field is checked; whitespace alone counts as empty.
            if (Fields[0].Item2.Text.Trim() == "")
            {
                MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            if (MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
                return;
            SqlCommand cmd = new SqlCommand("", ClsFunction.con);
            // For Name and NoeK this builds ",Name,NoeK", ",@Name,@NoeK" and
            // ",Name=@Name,NoeK=@NoeK"; the insert puts cols after code_dy, and the update drops
            // the leading comma with Substring(1).
            string cols = "", pars = "", sets = "";
            foreach (var f in Fields)
            {
                cols += "," + f.Item1; pars += ",@" + f.Item1; sets += "," + f.Item1 + "=@" + f.Item1;
                // Commas are stripped from every field, so "1,500,000" is stored as "1500000", and
                // commas in a remark go too.
                cmd.Parameters.AddWithValue("@" + f.Item1, f.Item2.Text.Trim().Replace(",", ""));
            }
            // A new row gets its Id from MaxId scoped to this IdP; an edited row keeps its own.
            string id = TId.Text == "" ? ClsFunction.MaxId(Table, "", " and IdP='" + ClsFunction.Val(IdP) + "'") : TId.Text;
            cmd.CommandText = TId.Text == ""
                ? "insert into " + Table + "(IdP,Id,code_dy" + cols + ") values (@IdP,@Id,@code_dy" + pars + ")"
                : "update " + Table + " set " + sets.Substring(1) + " where IdP=@IdP and Id=@Id and code_dy=@code_dy";
            cmd.Parameters.AddWithValue("@IdP", IdP);
            cmd.Parameters.AddWithValue("@Id", id);
            cmd.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy);
            // The shared connection is opened only when closed, and stays open afterwards.
            if (ClsFunction.con.State == ConnectionState.Closed) ClsFunction.con.Open();
            cmd.ExecuteNonQuery();
            Reset();
        }

        private void Delete()
        {
            if (MsgBox.ShowMessage(0, " آیا می خواهید کد" + TId.Text + "حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) != DialogResult.Yes)
                return;
            // Delete is enabled only after Show received a row, so TId holds an Id here.
            ClsFunction.FunQry(false, "delete from " + Table + " where IdP='" + ClsFunction.Val(IdP) + "' and Id='" + ClsFunction.Val(TId.Text) + "' and code_dy='" + ClsFunction.code_dy + "'");
            Reset();
        }
    }
}
