/*
 * Shows a pick list of active block and sub-block rows in a grid and writes the chosen row into
 * text boxes on another form. The caller sets formtype, and for types 3 and 4 also codeArzesh,
 * before showing the form. Those values decide which query DgShow runs when the form is shown and
 * which form select() fills. F12, Enter, double-click, the toolbar button and the grid getting
 * focus all lead to select(), which copies the cells and closes the form.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
namespace Bravara
{

    public class Frm_AR_Blok_F1 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Chooses both the query and the target form. DgShow loads rows only for values 1 to 4.
        /// Any other value, including 0, leaves an empty table, though select() still accepts 0.
        /// </summary>
        public int formtype;

        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        internal Janus.Windows.GridEX.GridEX Dg;
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal System.Windows.Forms.ToolStripButton ToolStripButton1;
        internal System.Windows.Forms.ToolStripButton NewToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
        /// <summary>
        /// Used only by the formtype 3 and 4 queries. It is joined into the SQL as an integer, so
        /// no quoting is needed.
        /// </summary>
        public int codeArzesh = 0;
        private System.ComponentModel.IContainer components = null;
        public Frm_AR_Blok_F1()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Doubles each single quote so typed text stays inside the N'...' literal; for example a'b
        /// becomes a''b. Null is returned unchanged.
        /// </summary>
        private static string EscapeSql(string value)
        {
            return value == null ? value : value.Replace("'", "''");
        }

        private void form_AR_Blok_F1_Shown(System.Object sender, System.EventArgs e)
        {
            DgShow();
        }
        /// <summary>
        /// Each formtype branch replaces dt. If no branch matches, the grid is bound to the empty
        /// table created here.
        /// </summary>
        public void DgShow()
        {
            DataTable dt = new DataTable();
            if (formtype == 1)
                dt = ClsFunction.FunQry(false, "select * from View_AR_Blok_ZirBlok where  GheyreFaal='0' and code_dy='" + ClsFunction.code_dy + "' order by Id");

            if (formtype == 2)
            {

                // For type 2, the trimmed text of TIdZirBoluk is matched as a substring of either
                // Id or Name. The text is read from whichever of the two forms is visible, using
                // the same test select() uses to pick its target.
                if (Classfrm.f1Form_ER_Zamin.Visible)
                {
                    dt = ClsFunction.FunQry(false, "select * from View_AR_Blok_ZirBlok where  GheyreFaal='0' and (Id like N'%" +
                                    EscapeSql(ClsFunction.toPersianSQL(Classfrm.f1Form_ER_Zamin.TIdZirBoluk.Text.Trim())) + "%' or Name like N'%" +
                    EscapeSql(ClsFunction.toPersianSQL(Classfrm.f1Form_ER_Zamin.TIdZirBoluk.Text.Trim())) + "%')" +
                                    "and code_dy='" + ClsFunction.code_dy + "'");
                }

                else
                {
                    dt = ClsFunction.FunQry(false, "select * from View_AR_Blok_ZirBlok where  GheyreFaal='0' and (Id like N'%" +
                                   EscapeSql(ClsFunction.toPersianSQL(Classfrm.SForm_ER_Zamin.TIdZirBoluk.Text.Trim())) + "%' or Name like N'%" +
                   EscapeSql(ClsFunction.toPersianSQL(Classfrm.SForm_ER_Zamin.TIdZirBoluk.Text.Trim())) + "%' )" +
                                   "and code_dy='" + ClsFunction.code_dy + "'");
                }
            }

            // Leaves out rows already linked in Table_AR_Am_Arse_Daftarche for this codeArzesh by
            // comparing "Id/CodeBoluk" with "CodeZirBlok/CodeBlok". For example, Id 5 and
            // CodeBoluk 12 give "5/12". The slash keeps 1 and 23 from matching 12 and 3.
            if (formtype == 3)
                dt = ClsFunction.FunQry(false, "select * from View_AR_Blok_ZirBlok where " +
                "(cast (Id as nvarchar(10))+'/'+ cast (CodeBoluk as nvarchar(10))) not in (select " +
                "(cast (CodeZirBlok as nvarchar(10))+'/'+ cast (CodeBlok as nvarchar(10))) from Table_AR_Am_Arse_Daftarche where CodeArzesh='" + codeArzesh + "' and code_dy='" + ClsFunction.code_dy + "') and " +
                 "GheyreFaal='0' and code_dy='" + ClsFunction.code_dy + "' order by Id");

            // Same exclusion as type 3, with an added substring filter on Id or Name taken from
            // SFrm_AR_Am_Arse.TIdZirBlok.
            if (formtype == 4)
                dt = ClsFunction.FunQry(false, "select * from View_AR_Blok_ZirBlok where " +
                 "(cast (Id as nvarchar(10))+'/'+ cast (CodeBoluk as nvarchar(10))) not in (select " +
                "(cast (CodeZirBlok as nvarchar(10))+'/'+ cast (CodeBlok as nvarchar(10))) from Table_AR_Am_Arse_Daftarche where CodeArzesh='" + codeArzesh + "' and code_dy='" + ClsFunction.code_dy + "') and " +
                 "GheyreFaal='0' and code_dy='" + ClsFunction.code_dy + "' and (Id like N'%" + EscapeSql(ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Am_Arse.TIdZirBlok.Text.Trim())) + "%' or " +
                "Name like N'%" + EscapeSql(ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Am_Arse.TIdZirBlok.Text.Trim())) + "%' ) order by Id");

            // Detaches the previous source before binding the new table; any error from this is
            // ignored.
            try { Dg.DataSource = null; }
            catch { }
            Dg.DataSource = dt;

            // -2 is the same row value that Dg_KeyDown checks so that Enter moves to row 0 instead
            // of selecting.
            Dg.Row = -2;
            Dg.CurrentColumn = Dg.RootTable.Columns[1];
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;

            // Clears every filter-row cell and the table's filter condition, so a filter left from
            // earlier does not hide the new rows.
            try
            {
                for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
                    this.Dg.FilterRow.Cells[i].Value = null;
                this.Dg.RootTable.FilterCondition = null;
            }
            catch { }
        }
        /// <summary>
        /// Copies the current row by column position into the target form's four boxes. Cell 3 goes
        /// to the block id, 1 to the sub-block id, 2 to the block name and 0 to the sub-block name.
        /// Any exception, such as a missing current row or a null cell, is swallowed before Close
        /// runs, so the form stays open.
        /// </summary>
        public void select()
        {
            try
            {
                if (formtype == 0 || formtype == 1 || formtype == 2)
                {
                    if (Classfrm.f1Form_ER_Zamin.Visible)
                    {
                        Classfrm.f1Form_ER_Zamin.TIdboluk.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                        Classfrm.f1Form_ER_Zamin.TIdZirBoluk.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                        Classfrm.f1Form_ER_Zamin.TNameBoluk.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                        Classfrm.f1Form_ER_Zamin.TNameZirBoluk.Text = Dg.CurrentRow.Cells[0].Value.ToString();
                    }
                    else
                    {
                        Classfrm.SForm_ER_Zamin.TIdboluk.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                        Classfrm.SForm_ER_Zamin.TIdZirBoluk.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                        Classfrm.SForm_ER_Zamin.TNameBoluk.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                        Classfrm.SForm_ER_Zamin.TNameZirBoluk.Text = Dg.CurrentRow.Cells[0].Value.ToString();
                    }

                }
                if (formtype == 3 || formtype == 4)
                {
                    Classfrm.SFrm_AR_Am_Arse.TIdBlok.Text = Dg.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_Am_Arse.TIdZirBlok.Text = Dg.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_Am_Arse.TNameBlok.Text = Dg.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SFrm_AR_Am_Arse.TNameZirblok.Text = Dg.CurrentRow.Cells[0].Value.ToString();
                }
                Close();
            }
            catch
            {
            }
        }

        private void ToolStripButton1_Click(System.Object sender, System.EventArgs e)
        {
            select();
        }

        /// <summary>
        /// KeyPreview is set in InitializeComponent, so these keys reach the form even while the
        /// grid has focus.
        /// </summary>
        private void form_AR_Blok_F1_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.F12)
                select();

            if (e.KeyCode == System.Windows.Forms.Keys.Escape)
            {
                Close();
            }

            if (e.KeyCode == System.Windows.Forms.Keys.F2)
            {
                New();
            }
        }
        /// <summary>
        /// Opens the other form modally; this call blocks until that form closes.
        /// </summary>
        public void New()
        {
            Classfrm.F1form_AR_Blok.FormBorderStyle = FormBorderStyle.FixedSingle;
            Classfrm.F1form_AR_Blok.ShowDialog();
        }

        /// <summary>
        /// Clears the grid's filters as the form closes, so no filter is left on the grid
        /// afterwards.
        /// </summary>
        private void form_AR_Blok_F1_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
        {
            try
            {
                for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
                    this.Dg.FilterRow.Cells[i].Value = null;
                this.Dg.RootTable.FilterCondition = null;
            }
            catch { }

        }

        private void Dg_Click(object sender, System.EventArgs e)
        {

        }

        /// <summary>
        /// Selecting on focus means that moving focus into the grid while it has a valid current
        /// row copies that row and closes the form at once.
        /// </summary>
        private void Dg_Enter(System.Object sender, System.EventArgs e)
        {
            select();
        }

        private void Dg_DoubleClick(System.Object sender, System.EventArgs e)
        {
            select();
        }

        /// <summary>
        /// On row -2, Enter only moves to the first data row. On any other row it selects and marks
        /// the key handled, so the grid's NextRow Enter behaviour does not also run.
        /// </summary>
        private void Dg_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter)
            {
                if (Dg.Row == -2)
                    Dg.MoveTo(0);
                else
                {
                    select();
                    e.Handled = true;
                }
            }
        }

        private void NewToolStripButton_Click(System.Object sender, System.EventArgs e)
        {
            New();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The grid's columns come from a layout string stored in the resources. select() depends
        /// on the column order defined there.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Blok_F1));
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.ToolStripButton1 = new System.Windows.Forms.ToolStripButton();
            this.NewToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            this.SuspendLayout();
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.Dg);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(922, 616);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 3;
            // 
            // Dg
            // 
            this.Dg.AlternatingColors = true;
            this.Dg.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
            this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
            this.Dg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Dg.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextRow;
            this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg.GroupByBoxVisible = false;
            this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg.Location = new System.Drawing.Point(0, 25);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(922, 591);
            this.Dg.TabIndex = 177;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg.Click += new System.EventHandler(this.Dg_Click);
            this.Dg.DoubleClick += new System.EventHandler(this.Dg_DoubleClick);
            this.Dg.Enter += new System.EventHandler(this.Dg_Enter);
            this.Dg.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyDown);
            // 
            // BindingNavigator1
            // 
            this.BindingNavigator1.AddNewItem = null;
            this.BindingNavigator1.CountItem = null;
            this.BindingNavigator1.DeleteItem = null;
            this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
            this.ToolStripButton1,
            this.NewToolStripButton,
            this.BindingNavigatorSeparator1,
            this.HelpToolStripButton,
            this.toolStripSeparator});
            this.BindingNavigator1.Location = new System.Drawing.Point(0, 0);
            this.BindingNavigator1.MoveFirstItem = null;
            this.BindingNavigator1.MoveLastItem = null;
            this.BindingNavigator1.MoveNextItem = null;
            this.BindingNavigator1.MovePreviousItem = null;
            this.BindingNavigator1.Name = "BindingNavigator1";
            this.BindingNavigator1.PositionItem = null;
            this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.BindingNavigator1.Size = new System.Drawing.Size(922, 25);
            this.BindingNavigator1.TabIndex = 34;
            this.BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // ToolStripButton1
            // 
            this.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ToolStripButton1.Image = ((System.Drawing.Image)(resources.GetObject("ToolStripButton1.Image")));
            this.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton1.Name = "ToolStripButton1";
            this.ToolStripButton1.Size = new System.Drawing.Size(23, 22);
            this.ToolStripButton1.Text = "انتخاب - F12";
            this.ToolStripButton1.Click += new System.EventHandler(this.ToolStripButton1_Click);
            // 
            // NewToolStripButton
            // 
            this.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.NewToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("NewToolStripButton.Image")));
            this.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.NewToolStripButton.Name = "NewToolStripButton";
            this.NewToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.NewToolStripButton.Text = "&جدید - F2";
            this.NewToolStripButton.Click += new System.EventHandler(this.NewToolStripButton_Click);
            // 
            // BindingNavigatorSeparator1
            // 
            this.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1";
            this.BindingNavigatorSeparator1.Size = new System.Drawing.Size(6, 25);
            // 
            // HelpToolStripButton
            // 
            this.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.HelpToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("HelpToolStripButton.Image")));
            this.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.HelpToolStripButton.Name = "HelpToolStripButton";
            this.HelpToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.HelpToolStripButton.Text = "راهنما";
            // 
            // toolStripSeparator
            // 
            this.toolStripSeparator.Name = "toolStripSeparator";
            this.toolStripSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                       انتخاب بلوک و زیر بلوک";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // Frm_AR_Blok_F1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(922, 616);
            this.Controls.Add(this.PanelEx1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MaximumSize = new System.Drawing.Size(930, 650);
            this.MinimizeBox = false;
            this.MinimumSize = new System.Drawing.Size(930, 650);
            this.Name = "Frm_AR_Blok_F1";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "انتخاب بلوک و زیر بلوک";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.form_AR_Blok_F1_FormClosing);
            this.Shown += new System.EventHandler(this.form_AR_Blok_F1_Shown);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.form_AR_Blok_F1_KeyDown);
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
