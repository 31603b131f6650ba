using System;
using System.Data;
using System.Windows.Forms;

namespace Bravara.Form_Deh
{
    /// <summary>
    /// Chooses the villages that the rate rows of the calling form are copied to ("کپی" in the valuation
    /// forms); Noefrm names the calling form (Ayan: building values, Zarib: levy coefficients, Arse:
    /// land values). Copy saves the calling form's row again for each village ticked, as its own
    /// save does for the village chosen (the caller has set its flagC, so the save asks nothing),
    /// and then gives back the village the user works on.
    /// </summary>
    public partial class Form_AR_Code_dy : Form
    {
        public string Noefrm = "";
        internal Janus.Windows.GridEX.GridEX Dg = new Janus.Windows.GridEX.GridEX();
        internal ToolStripButton CopyButton = new ToolStripButton("کپی");

        public Form_AR_Code_dy()
        {
            Text = "انتخاب دهیاری";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            Width = 600;
            Height = 400;
            Dg.Dock = DockStyle.Fill;
            foreach (string column in new[] { "Entekhab", "name_dy", "code_a", "code_sh", "code_b", "code_da", "code_dy" })
                Dg.RootTable.Columns.Add(column).DataMember = column;
            ToolStrip strip = new ToolStrip();
            strip.Items.Add(CopyButton);
            Controls.Add(Dg);
            Controls.Add(strip);
            VisibleChanged += (s, e) => { if (Visible) DgShow(); };
            CopyButton.Click += (s, e) => Copy();
        }

        /// <summary>The company's other villages, none ticked.</summary>
        public void DgShow()
        {
            DataTable dt = ClsFunction.FunQry(false, "select name_dy,code_a,code_sh,code_b,code_da,code_dy from show_dehyari order by code_a,code_sh,code_b,code_da,code_dy");
            dt.Columns.Add("Entekhab", typeof(bool)).SetOrdinal(0);
            for (int i = dt.Rows.Count - 1; i >= 0; i--)
            {
                if (Code(dt.Rows[i]) == ClsFunction.code_dy) dt.Rows.RemoveAt(i);
                else dt.Rows[i]["Entekhab"] = false;
            }
            Dg.DataSource = dt;
        }

        private static string Code(DataRow r)
        {
            return r["code_a"].ToString().Trim() + "/" + r["code_sh"].ToString().Trim() + "/" + r["code_b"].ToString().Trim() + "/" + r["code_da"].ToString().Trim() + "/" + r["code_dy"].ToString().Trim();
        }

        private void Copy()
        {
            string[] own = { ClsFunction.code_dy, ClsFunction.code_a, ClsFunction.code_sh, ClsFunction.code_b, ClsFunction.code_da, ClsFunction.code_dya };
            // Under Mono this modal window disables the program's other windows, and the calling
            // form's save reads its buttons' state: they are enabled while it saves, as on Windows.
            var disabled = new System.Collections.Generic.List<Form>();
            foreach (Form f in Application.OpenForms)
                if (f != this && !f.Enabled) disabled.Add(f);
            foreach (Form f in disabled) f.Enabled = true;
            try
            {
                for (int i = 0; i < Dg.RowCount; i++)
                {
                    if (!Convert.ToBoolean(Dg.GetRow(i).Cells[0].Value)) continue;
                    DataRow r = ((DataRowView)Dg.GetRow(i).DataRow).Row;
                    ClsFunction.code_dy = Code(r);
                    ClsFunction.code_a = r["code_a"].ToString().Trim();
                    ClsFunction.code_sh = r["code_sh"].ToString().Trim();
                    ClsFunction.code_b = r["code_b"].ToString().Trim();
                    ClsFunction.code_da = r["code_da"].ToString().Trim();
                    ClsFunction.code_dya = r["code_dy"].ToString().Trim();
                    if (Noefrm == "Ayan") Classfrm.SFrm_AR_Am_Ayan.savea();
                    if (Noefrm == "Zarib") Classfrm.SFrm_AR_Am_Arse_Darsad.savea();
                    if (Noefrm == "Arse") Classfrm.SFrm_AR_Am_Arse_Darsad2.savea();
                }
            }
            finally
            {
                ClsFunction.code_dy = own[0];
                ClsFunction.code_a = own[1];
                ClsFunction.code_sh = own[2];
                ClsFunction.code_b = own[3];
                ClsFunction.code_da = own[4];
                ClsFunction.code_dya = own[5];
                foreach (Form f in disabled) f.Enabled = false;
            }
            Close();
        }
    }
}
