using System;
using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// Public premises register (اماکن عمومی, table Table_ER_Amaken_Om). The main window opens it; the
    /// person and lookup pickers fill its manager, owner, type and address boxes; the attachment form
    /// asks it for a record code.
    /// </summary>
    public partial class Frm_ER_Amaken_OM : Form
    {
        protected virtual string TableName { get { return "Table_ER_Amaken_Om"; } }

        internal fensaro.TextboxX_fensaroAll TId = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TNameMasul = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TLastNameMasul = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TCodeMelliMasul = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TNameMalek = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TLastNameMalek = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TNoe = new fensaro.TextboxX_fensaroAll();
        internal fensaro.TextboxX_fensaroAll TAddress = new fensaro.TextboxX_fensaroAll();
        internal ToolStrip ToolStrip1 = new ToolStrip();
        internal ToolStripButton SaveButton = new ToolStripButton("ثبت");
        internal ToolStripButton DeleteButton = new ToolStripButton("حذف");

        public Frm_ER_Amaken_OM()
        {
            Text = "اماکن عمومی";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            ToolStrip1.Items.AddRange(new ToolStripItem[] { SaveButton, DeleteButton });
            FlowLayoutPanel panel = new FlowLayoutPanel { Dock = DockStyle.Fill, FlowDirection = FlowDirection.TopDown };
            foreach (Control c in Boxes()) { c.Width = 300; panel.Controls.Add(c); }
            Controls.Add(panel);
            Controls.Add(ToolStrip1);
        }

        protected virtual Control[] Boxes()
        {
            return new Control[] { TId, TNameMasul, TLastNameMasul, TCodeMelliMasul, TNameMalek, TLastNameMalek, TNoe, TAddress };
        }

        /// <summary>Empties the form for a new record.</summary>
        public void Reset()
        {
            foreach (Control c in Boxes()) { c.Text = ""; c.Tag = ""; }
            TId.Enabled = true;
            SaveButton.Enabled = true;
            DeleteButton.Enabled = false;
        }

        /// <summary>Gives the record being entered its code, so attachments can be stored against it.</summary>
        public void CreateCodeForZamayem()
        {
            string id = ClsFunction.MaxId(TableName, TId.Text.Trim(), "");
            System.Data.SqlClient.SqlCommand cmd = new System.Data.SqlClient.SqlCommand(
                "insert into " + TableName + "(Id,code_dy,Flag) values (@Id,@code_dy,'0')", ClsFunction.con);
            cmd.Parameters.AddWithValue("@Id", id);
            cmd.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.ToString().Trim());
            cmd.ExecuteNonQuery();
            TId.Text = id;
            TId.Enabled = false;
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            Miritor.set_data.CodeRadif = TId.Text.Trim();
            Miritor.set_data.HasId = true;
            Miritor.set_data.HasRecordInDb = true;
        }
    }
}
