/*
 * Shows a read-only, filterable grid of land records from View_Khanevar_Zamin and copies the
 * chosen row into fields of another form reached through Classfrm. The caller sets dgtype before
 * the form loads. dgshow uses it to pick the query, and Select uses it again to pick which form
 * and which fields receive the row. F12, Enter on a data row, a double-click or the toolbar button
 * all call Select, which closes the picker once the copy succeeds. F2 or the new button opens a
 * land-entry form modally and reloads the grid when it closes.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using Janus.Windows.GridEX;

using Janus.Data;
using System.Data.SqlClient;

namespace Bravara
{
    /// <summary>
    /// All behaviour depends on the public dgtype field declared below. It defaults to 0, and for 0
    /// dgshow binds an empty table while Select copies nothing but still closes the form.
    /// </summary>
    public class Frm_ER_Zamin_F1 : System.Windows.Forms.Form
    {
		internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
		internal DevComponents.DotNetBar.PanelEx PanelEx1;
		internal System.Windows.Forms.BindingNavigator BindingNavigator1;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
		internal System.Windows.Forms.ToolStripButton ToolStripButton1;
		internal System.Windows.Forms.ToolStripButton NewToolStripButton;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
		internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
		internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
		internal Janus.Windows.GridEX.GridEX DgF1;
        //***********************************************************************************
        public int dgtype;




        /// <summary>
        /// Disposes the components container, which owns the adorner and the binding navigator
        /// created with it in InitializeComponent, before the base form disposes its controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        
        /// <summary>
        /// The grid and the navigator sit inside PanelEx1, which fills the form. KeyPreview is on,
        /// so Form_ER_Zamin_F1_KeyDown sees F12, Escape and F2 before the focused grid does. Enter
        /// is left to DgF1_KeyDown. Minimum and maximum size are both 1020 by 710 and the border is
        /// fixed, so the window cannot be resized. The grid's layout string is read from the
        /// resource file, and its filter row applies each value as it changes.
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout DgF1_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_ER_Zamin_F1));
            this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(components);
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.DgF1 = new Janus.Windows.GridEX.GridEX();
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.ToolStripButton1 = new System.Windows.Forms.ToolStripButton();
            this.NewToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgF1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            this.SuspendLayout();
            // 
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                                " +
    "                         انتخاب زمین";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Blue;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.DgF1);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1012, 676);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 3;
            // 
            // DgF1
            // 
            this.DgF1.AlternatingColors = true;
            this.DgF1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.DgF1.BackColor = System.Drawing.Color.WhiteSmoke;
            DgF1_DesignTimeLayout.LayoutString = resources.GetString("DgF1_DesignTimeLayout.LayoutString");
            this.DgF1.DesignTimeLayout = DgF1_DesignTimeLayout;
            this.DgF1.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCellWithColumnWrap;
            this.DgF1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgF1.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.DgF1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgF1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgF1.GroupByBoxVisible = false;
            this.DgF1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgF1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
            this.DgF1.Location = new System.Drawing.Point(12, 28);
            this.DgF1.Name = "DgF1";
            this.DgF1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgF1.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgF1.ScrollBarWidth = 17;
            this.DgF1.Size = new System.Drawing.Size(988, 636);
            this.DgF1.TabIndex = 176;
            this.DgF1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgF1.DoubleClick += new System.EventHandler(this.DgF1_DoubleClick);
            this.DgF1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.DgF1_KeyDown);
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
            this.BindingNavigator1.Size = new System.Drawing.Size(1012, 25);
            this.BindingNavigator1.TabIndex = 35;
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
            // Frm_ER_Zamin_F1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1012, 676);
            this.Controls.Add(this.PanelEx1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MaximumSize = new System.Drawing.Size(1020, 710);
            this.MinimizeBox = false;
            this.MinimumSize = new System.Drawing.Size(1020, 710);
            this.Name = "Frm_ER_Zamin_F1";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "انتخاب زمین";
            this.Load += new System.EventHandler(this.Form_ER_Zamin_F1_Load);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form_ER_Zamin_F1_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Form_ER_Zamin_F1_KeyDown);
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgF1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            this.ResumeLayout(false);

        }
        /// <summary>
        /// Receives the components registered with it during InitializeComponent. It stays null
        /// until then, which is why Dispose checks it.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        public Frm_ER_Zamin_F1()
        {
            // Must run first because it creates DgF1, which the column loop below uses.
            // Columns.Add returns each new column, so its DataMember can be set to the same name
            // and bound to that field of the query result.
            InitializeComponent();
            // The grid's columns in the order Select() reads them: the land, its registration plate, the owner's name,
            // last name and national code, ..., the address, ..., birth certificate number, father, person Id, household, person Id.
            foreach (string column in new[] { "Id", "ShPelak", "Name", "LastName", "CodeMelli", "NoeZaminTag", "KarbariTag", "Sanad", "Chah",
                "Address", "Shomal", "Jonub", "Sharg", "Gharb", "ShShenasname", "NamePedar", "IdFard", "CodeKhanevar", "IdKh" })
                DgF1.RootTable.Columns.Add(column).DataMember = column;
           


          
  
        }

        
        

        //*************************** Load *****************************
        private void Form_ER_Zamin_F1_Load(object sender, System.EventArgs e)
        {
            // Load reads dgtype, so whoever opens this form must set dgtype before showing it. A
            // later change has no effect until dgshow runs again.
            dgshow();
        }
        //*************************** متد ها *****************************

        public void dgshow()
        {
            // Starts as an empty table, so a dgtype matched by none of the branches, such as 0 or
            // 6, still binds a table with no rows rather than null.
            DataTable DTlist = new DataTable();
            // Every branch runs the same select over View_Khanevar_Zamin for the current
            // ClsFunction.code_dy. NoeZaminTag and KarbariTag are names looked up in
            // Table_EP_Tarif by the NoeZamin and Karbari ids for the same code_dy. The branches
            // differ only in the optional last-name filter.
            if (dgtype == 1)//مالک امانی
            {
                DTlist = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where (FormName=N'انواع زمین' and Id= View_Khanevar_Zamin.NoeZamin and code_dy='" + ClsFunction.code_dy + "'))As NoeZaminTag,(select Name from Table_EP_Tarif where (FormName=N'انواع کاربری' and Id= View_Khanevar_Zamin.Karbari and code_dy='" + ClsFunction.code_dy + "'))As KarbariTag from View_Khanevar_Zamin where code_dy='" + ClsFunction.code_dy + "' order by Id");
            }
            // Keeps only rows whose LastName contains the text typed in TLastNameMalek on
            // SForm_ER_Amaken_OM. The text first passes through toPersianSQL, and each single
            // quote is doubled so the text stays inside the N'...' literal.
            if (dgtype == 2)//ملک شخصی
            {
                DTlist = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where (FormName=N'انواع زمین' and Id= View_Khanevar_Zamin.NoeZamin and code_dy='" + ClsFunction.code_dy + "'))As NoeZaminTag,(select Name from Table_EP_Tarif where (FormName=N'انواع کاربری' and Id= View_Khanevar_Zamin.Karbari and code_dy='" + ClsFunction.code_dy + "'))As KarbariTag from View_Khanevar_Zamin where code_dy='" + ClsFunction.code_dy + "' and LastName like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Amaken_OM.TLastNameMalek.Text).Replace("'", "''") + "%' order by Id");
            }
            // The dgtype >= 58 test sends every value from 58 up, including 59 to 71 handled in
            // Select, to the unfiltered query. Values 6 to 54 match nothing here and get the empty
            // table.
            if (dgtype == 3 || dgtype == 5 || dgtype == 55 || dgtype == 56 || dgtype == 57 || dgtype >= 58)//مالک بنیاد مسکن
            {
                DTlist = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where (FormName=N'انواع زمین' and Id= View_Khanevar_Zamin.NoeZamin and code_dy='" + ClsFunction.code_dy + "'))As NoeZaminTag,(select Name from Table_EP_Tarif where (FormName=N'انواع کاربری' and Id= View_Khanevar_Zamin.Karbari and code_dy='" + ClsFunction.code_dy + "'))As KarbariTag from View_Khanevar_Zamin where code_dy='" + ClsFunction.code_dy + "' order by Id");
            }
            // Same filter as dgtype 2, but it reads SForm_ER_Amaken_Kh and trims the typed last
            // name first. Surrounding spaces therefore do not become part of the LIKE pattern.
            if (dgtype == 4)//مالک خانواده
            {
                DTlist = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where (FormName=N'انواع زمین' and Id= View_Khanevar_Zamin.NoeZamin and code_dy='" + ClsFunction.code_dy + "'))As NoeZaminTag,(select Name from Table_EP_Tarif where (FormName=N'انواع کاربری' and Id= View_Khanevar_Zamin.Karbari and code_dy='" + ClsFunction.code_dy + "'))As KarbariTag from View_Khanevar_Zamin where code_dy='" + ClsFunction.code_dy + "' and LastName like N'%" + ClsFunction.toPersianSQL(Classfrm.SForm_ER_Amaken_Kh.TLastNameMalek.Text.Trim()).Replace("'", "''") + "%' order by Id");
            }
            try
            {
                // Detaches the previous source before the new table is bound; any error the grid
                // raises here is ignored.
                DgF1.DataSource = null;
            }
            catch
            { }
            DgF1.DataSource = DTlist;

            // Puts the cursor at position -2, the same position DgF1_KeyDown treats as off the
            // data rows, and focuses the second column.
            DgF1.Row = -2;
            DgF1.CurrentColumn = DgF1.RootTable.Columns[1];
            // Rows cannot be edited, because the grid only serves for picking.
            DgF1.RootTable.AllowEdit = InheritableBoolean.False;
            try
            {
                // Clears every filter-row cell and the table's filter condition, so the new result
                // is not hidden by a filter from an earlier search. Any failure is ignored.
                for (int i = 0; i < DgF1.RootTable.Columns.Count; i++)
                    DgF1.FilterRow.Cells[i].Value = null;

                DgF1.RootTable.FilterCondition = null;
            }
            catch
            { }

        }

       
        /// <summary>
        /// Copies cells of the current row into the target chosen by dgtype, then closes. It hides
        /// the inherited parameterless Control.Select. Cells are read by position, so reordering
        /// the constructor's column list changes what lands in each field. The whole body is in one
        /// try with an empty catch. If there is no current row or a cell value is null, ToString
        /// throws. Fields already assigned keep their new values, Close is skipped and the picker
        /// stays open.
        /// </summary>
        public void Select()
        {
            try
            {
                if (dgtype == 1 || dgtype == 2)
                {
                    // dgtype 1 and 2 fill TLastNameMalek, TNameMalek and TAddress on
                    // SForm_ER_Amaken_OM from cells 3, 2 and 9, and keep the row Id from cell 0 in
                    // TLastNameMalek.Tag.
                    Classfrm.SForm_ER_Amaken_OM.TLastNameMalek.Text = DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SForm_ER_Amaken_OM.TLastNameMalek.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SForm_ER_Amaken_OM.TNameMalek.Text = DgF1.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SForm_ER_Amaken_OM.TAddress.Text = DgF1.CurrentRow.Cells[9].Value.ToString();
                } //مالک امانی
                if (dgtype == 3 || dgtype == 4)
                {
                    // dgtype 3 and 4 fill the same fields on SForm_ER_Amaken_Kh. Type 3 picks from
                    // the unfiltered list and type 4 from the last-name filtered one.
                    Classfrm.SForm_ER_Amaken_Kh.TLastNameMalek.Text = DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SForm_ER_Amaken_Kh.TLastNameMalek.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SForm_ER_Amaken_Kh.TNameMalek.Text = DgF1.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SForm_ER_Amaken_Kh.TAddress.Text = DgF1.CurrentRow.Cells[9].Value.ToString();
                }//مالک
                 //************************
                if (dgtype == 5)
                {
                    // dgtype 5 and 55 fill two parallel sets on SFrm_parvane1 from cells 2, 3, 4,
                    // 14 and 15, with cell 0 in the name box's Tag. The fields with suffix 2
                    // belong to 55.
                    Classfrm.SFrm_parvane1.NameMalek.Text = DgF1.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SFrm_parvane1.FamilMalek.Text = DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_parvane1.NameMalek.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_parvane1.ShMeli.Text = DgF1.CurrentRow.Cells[4].Value.ToString();
                    Classfrm.SFrm_parvane1.ShShenasnameM.Text = DgF1.CurrentRow.Cells[14].Value.ToString();
                    Classfrm.SFrm_parvane1.Farzand.Text = DgF1.CurrentRow.Cells[15].Value.ToString();
                }//مالک1 تنظیم کردن پروانه
                if (dgtype == 55)
                {
                    Classfrm.SFrm_parvane1.NameMalek2.Text = DgF1.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SFrm_parvane1.FamilMalek2.Text = DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_parvane1.NameMalek2.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_parvane1.ShMeli2.Text = DgF1.CurrentRow.Cells[4].Value.ToString();
                    Classfrm.SFrm_parvane1.ShShenasnameM2.Text = DgF1.CurrentRow.Cells[14].Value.ToString();
                    Classfrm.SFrm_parvane1.Farzand2.Text = DgF1.CurrentRow.Cells[15].Value.ToString();
                }//مالک2 تنظیم کردن پروانه
                //*************************
                if (dgtype == 56)
                {
                    // dgtype 56 to 69 each fill one numbered set on SFrm_AR_MohasebeFardi with the
                    // same cell layout. Cell 1 and cell 0 go to a TShSabti box and its Tag. Cells
                    // 2 and 3 are joined with one space for a TNameShakhash box, so values A and B
                    // give "A B". Cell 16 goes to that box's Tag, and cells 18 and 17 go to the
                    // IdShaksh and CodeKhanevar fields. For 56 the TShSabti box has no suffix
                    // while the other fields end in 2.
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash2.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash2.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh2 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar2 = DgF1.CurrentRow.Cells[17].Value.ToString();


                }
                if (dgtype == 57)
                {
                    // For 57 and 58 the TShSabti suffix (1, 2) is two below the suffix of the
                    // name, Id and household fields (3, 4).
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti1.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti1.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash3.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash3.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh3 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar3 = DgF1.CurrentRow.Cells[17].Value.ToString();


                }
                if (dgtype == 58)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti2.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti2.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash4.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash4.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh4 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar4 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 59)
                {
                    // From 59 on, every field of a set shares one suffix. 59 to 65 map to 5 to 11,
                    // then 66 maps to 13, 67 to 14, 68 to 18 and 69 to 20.
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti5.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti5.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash5.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash5.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh5 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar5 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 60)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti6.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti6.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash6.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash6.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh6 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar6 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 61)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti7.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti7.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash7.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash7.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh7 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar7 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 62)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti8.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti8.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash8.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash8.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh8 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar8 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 63)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti9.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti9.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash9.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash9.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh9 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar9 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 64)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti10.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti10.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash10.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash10.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh10 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar10 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 65)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti11.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti11.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash11.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash11.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh11 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar11 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 66)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti13.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti13.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash13.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash13.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh13 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar13 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 67)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti14.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti14.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash14.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash14.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh14 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar14 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 68)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti18.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti18.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash18.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash18.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh18 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar18 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 69)
                {
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti20.Text = DgF1.CurrentRow.Cells[1].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TShSabti20.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();

                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash20.Text = DgF1.CurrentRow.Cells[2].Value.ToString() + " " + DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.TNameShakhash20.Tag = DgF1.CurrentRow.Cells[16].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.IdShaksh20 = DgF1.CurrentRow.Cells[18].Value.ToString();
                    Classfrm.SFrm_AR_MohasebeFardi.CodeKhanevar20 = DgF1.CurrentRow.Cells[17].Value.ToString();

                }
                if (dgtype == 70)
                {
                    // dgtype 70 fills the third set on SFrm_parvane1 from the same six cells used
                    // for dgtype 5.
                    Classfrm.SFrm_parvane1.FName3.Text = DgF1.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SFrm_parvane1.LName3.Text = DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_parvane1.FName3.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_parvane1.ShMeli3.Text = DgF1.CurrentRow.Cells[4].Value.ToString();
                    Classfrm.SFrm_parvane1.ShShenasnameM3.Text = DgF1.CurrentRow.Cells[14].Value.ToString();
                    Classfrm.SFrm_parvane1.Farzand3.Text = DgF1.CurrentRow.Cells[15].Value.ToString();



                }
                if (dgtype == 71)
                {
                    // dgtype 71 copies only cells 2, 3 and 4 into TTTT168 to TTTT170, with the row
                    // Id from cell 0 in TTTT168.Tag.
                    Classfrm.SFrm_parvane1.TTTT168.Text = DgF1.CurrentRow.Cells[2].Value.ToString();
                    Classfrm.SFrm_parvane1.TTTT169.Text = DgF1.CurrentRow.Cells[3].Value.ToString();
                    Classfrm.SFrm_parvane1.TTTT168.Tag = DgF1.CurrentRow.Cells[0].Value.ToString();
                    Classfrm.SFrm_parvane1.TTTT170.Text = DgF1.CurrentRow.Cells[4].Value.ToString();
                }

                

                // Reached only when no assignment above threw. A dgtype with no branch, such as 0
                // or 72, copies nothing and just closes.
                Close();
            }
            catch
            { }
        }
        //*************************** KeyDown *****************************
        

        private void Form_ER_Zamin_F1_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            // F12 selects from any control on the form, because KeyPreview routes keys here before
            // the focused control gets them.
            if (e.KeyCode == Keys.F12)
                Select();
            if (e.KeyCode == Keys.Escape)
            {
                // Escape closes without copying, so the target form keeps whatever values it had.
                Close();
            }
            // F2 does the same as the new toolbar button.
            if (e.KeyCode == Keys.F2)
                New();
        }
        //*************************** Toolbox Sub && Click *****************************
        
        private void ToolStripButton1_Click(object sender, System.EventArgs e)
        {
            // The toolbar select button does the same as F12.
            Select();
        }

        

        //*************************** FormClosing *****************************


        private void Form_ER_Zamin_F1_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
        {
            try
            {
                // Clears the filter-row cells and the filter condition as the form closes, the
                // same reset dgshow performs. Any error is ignored so closing is not interrupted.
                for (int i = 0; i < DgF1.RootTable.Columns.Count; i++)
                    DgF1.FilterRow.Cells[i].Value = null;

                DgF1.RootTable.FilterCondition = null;
            }
            catch
            { }
        }

        private void DgF1_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                // Enter at position -2, where dgshow leaves the cursor, moves to the first data
                // row instead of selecting. A second Enter then selects that row.
                if (DgF1.Row == -2)
                    DgF1.MoveTo(0);
                else
                {
                    Select();
                    // Marks the key handled, so the grid does not also act on this Enter after
                    // Select has run.
                    e.Handled = true;
                }
            }
        }

        private void DgF1_DoubleClick(object sender, System.EventArgs e)
        {
            // A double-click selects the current row, the same as F12.
            Select();
        }

        private void NewToolStripButton_Click(object sender, System.EventArgs e)
        {
            New();
        }
        /// <summary>
        /// Sets the border style of Classfrm.f1Form_ER_Zamin and shows it modally, which blocks
        /// here until it closes. dgshow then reruns the query for the same dgtype, so records
        /// entered there appear in the list.
        /// </summary>
        public void New()
        {
            Classfrm.f1Form_ER_Zamin.FormBorderStyle = FormBorderStyle.FixedSingle;
            Classfrm.f1Form_ER_Zamin.ShowDialog();
            dgshow();
        }//زمین

    }
}
