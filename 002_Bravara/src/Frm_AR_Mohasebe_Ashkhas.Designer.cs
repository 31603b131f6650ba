namespace Bravara
{
    partial class Frm_AR_Mohasebe_Ashkhas
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Mohasebe_Ashkhas));
            Janus.Windows.GridEX.GridEXLayout DgEntekhab_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.BAllBack = new DevComponents.DotNetBar.ButtonX();
            this.BBack = new DevComponents.DotNetBar.ButtonX();
            this.BAllForward = new DevComponents.DotNetBar.ButtonX();
            this.BForward = new DevComponents.DotNetBar.ButtonX();
            this.groupPanel1 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.DgEntekhab = new Janus.Windows.GridEX.GridEX();
            this.GroupPanel2 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
            this.PanelEx1.SuspendLayout();
            this.groupPanel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgEntekhab)).BeginInit();
            this.GroupPanel2.SuspendLayout();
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
            this.PanelEx1.Controls.Add(this.BAllBack);
            this.PanelEx1.Controls.Add(this.BBack);
            this.PanelEx1.Controls.Add(this.BAllForward);
            this.PanelEx1.Controls.Add(this.BForward);
            this.PanelEx1.Controls.Add(this.groupPanel1);
            this.PanelEx1.Controls.Add(this.GroupPanel2);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1012, 616);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 4;
            // 
            // BAllBack
            // 
            this.BAllBack.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BAllBack.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BAllBack.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BAllBack.Image = ((System.Drawing.Image)(resources.GetObject("BAllBack.Image")));
            this.BAllBack.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.BAllBack.Location = new System.Drawing.Point(490, 327);
            this.BAllBack.Name = "BAllBack";
            this.BAllBack.Size = new System.Drawing.Size(25, 25);
            this.BAllBack.TabIndex = 241;
            this.BAllBack.Click += new System.EventHandler(this.BAllBack_Click);
            // 
            // BBack
            // 
            this.BBack.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BBack.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BBack.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BBack.Image = ((System.Drawing.Image)(resources.GetObject("BBack.Image")));
            this.BBack.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.BBack.Location = new System.Drawing.Point(490, 296);
            this.BBack.Name = "BBack";
            this.BBack.Size = new System.Drawing.Size(25, 25);
            this.BBack.TabIndex = 240;
            this.BBack.Click += new System.EventHandler(this.BBack_Click);
            // 
            // BAllForward
            // 
            this.BAllForward.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BAllForward.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BAllForward.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BAllForward.Image = ((System.Drawing.Image)(resources.GetObject("BAllForward.Image")));
            this.BAllForward.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.BAllForward.Location = new System.Drawing.Point(490, 223);
            this.BAllForward.Name = "BAllForward";
            this.BAllForward.Size = new System.Drawing.Size(25, 25);
            this.BAllForward.TabIndex = 239;
            this.BAllForward.Click += new System.EventHandler(this.BAllForward_Click);
            // 
            // BForward
            // 
            this.BForward.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BForward.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BForward.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BForward.Image = ((System.Drawing.Image)(resources.GetObject("BForward.Image")));
            this.BForward.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.BForward.Location = new System.Drawing.Point(490, 192);
            this.BForward.Name = "BForward";
            this.BForward.Size = new System.Drawing.Size(25, 25);
            this.BForward.TabIndex = 238;
            this.BForward.Click += new System.EventHandler(this.BForward_Click);
            // 
            // groupPanel1
            // 
            this.groupPanel1.BackColor = System.Drawing.Color.Transparent;
            this.groupPanel1.CanvasColor = System.Drawing.Color.Transparent;
            this.groupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.groupPanel1.Controls.Add(this.DgEntekhab);
            this.groupPanel1.Location = new System.Drawing.Point(3, 28);
            this.groupPanel1.Name = "groupPanel1";
            this.groupPanel1.Size = new System.Drawing.Size(481, 580);
            this.groupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.groupPanel1.Style.BackColorGradientAngle = 90;
            this.groupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.groupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel1.Style.BorderBottomWidth = 1;
            this.groupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.groupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel1.Style.BorderLeftWidth = 1;
            this.groupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel1.Style.BorderRightWidth = 1;
            this.groupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel1.Style.BorderTopWidth = 1;
            this.groupPanel1.Style.CornerDiameter = 4;
            this.groupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
            this.groupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
            this.groupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.groupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
            this.groupPanel1.TabIndex = 204;
            this.groupPanel1.Text = "اشخاص انتخاب شده";
            // 
            // DgEntekhab
            // 
            this.DgEntekhab.AlternatingColors = true;
            this.DgEntekhab.BackColor = System.Drawing.Color.WhiteSmoke;
            DgEntekhab_DesignTimeLayout.LayoutString = resources.GetString("DgEntekhab_DesignTimeLayout.LayoutString");
            this.DgEntekhab.DesignTimeLayout = DgEntekhab_DesignTimeLayout;
            this.DgEntekhab.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgEntekhab.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgEntekhab.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.DgEntekhab.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgEntekhab.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgEntekhab.GroupByBoxVisible = false;
            this.DgEntekhab.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgEntekhab.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgEntekhab.Location = new System.Drawing.Point(0, 0);
            this.DgEntekhab.Name = "DgEntekhab";
            this.DgEntekhab.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgEntekhab.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgEntekhab.ScrollBarWidth = 17;
            this.DgEntekhab.Size = new System.Drawing.Size(475, 559);
            this.DgEntekhab.TabIndex = 177;
            this.DgEntekhab.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // GroupPanel2
            // 
            this.GroupPanel2.BackColor = System.Drawing.Color.Transparent;
            this.GroupPanel2.CanvasColor = System.Drawing.Color.Transparent;
            this.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.GroupPanel2.Controls.Add(this.Dg);
            this.GroupPanel2.Location = new System.Drawing.Point(521, 28);
            this.GroupPanel2.Name = "GroupPanel2";
            this.GroupPanel2.Size = new System.Drawing.Size(480, 580);
            this.GroupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.GroupPanel2.Style.BackColorGradientAngle = 90;
            this.GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.GroupPanel2.Style.BorderBottomWidth = 1;
            this.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.GroupPanel2.Style.BorderLeftWidth = 1;
            this.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.GroupPanel2.Style.BorderRightWidth = 1;
            this.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.GroupPanel2.Style.BorderTopWidth = 1;
            this.GroupPanel2.Style.CornerDiameter = 4;
            this.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
            this.GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
            this.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
            this.GroupPanel2.TabIndex = 203;
            this.GroupPanel2.Text = "اشخاص";
            // 
            // Dg
            // 
            this.Dg.AlternatingColors = true;
            this.Dg.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
            this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
            this.Dg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg.GroupByBoxVisible = false;
            this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg.Location = new System.Drawing.Point(0, 0);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(474, 559);
            this.Dg.TabIndex = 176;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg.DoubleClick += new System.EventHandler(this.Dg_DoubleClick);
            // 
            // BindingNavigator1
            // 
            this.BindingNavigator1.AddNewItem = null;
            this.BindingNavigator1.CountItem = null;
            this.BindingNavigator1.DeleteItem = null;
            this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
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
            this.BindingNavigator1.TabIndex = 34;
            this.BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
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
            this.OfficeFormAdorner1.DocumentName = "                                                                                                             انتخاب اشخاص";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // Frm_AR_Mohasebe_Ashkhas
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1012, 616);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MaximumSize = new System.Drawing.Size(1020, 650);
            this.MinimizeBox = false;
            this.MinimumSize = new System.Drawing.Size(1020, 650);
            this.Name = "Frm_AR_Mohasebe_Ashkhas";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "انتخاب اشخاص";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Frm_AR_Mohasebe_Ashkhas_FormClosing);
            this.Shown += new System.EventHandler(this.Frm_AR_Mohasebe_Ashkhas_Shown);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Frm_AR_Mohasebe_Ashkhas_KeyDown);
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            this.groupPanel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DgEntekhab)).EndInit();
            this.GroupPanel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            this.ResumeLayout(false);

        }

        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        internal DevComponents.DotNetBar.Controls.GroupPanel groupPanel1;
        internal DevComponents.DotNetBar.Controls.GroupPanel GroupPanel2;
        internal Janus.Windows.GridEX.GridEX Dg;
        internal DevComponents.DotNetBar.ButtonX BAllBack;
        internal DevComponents.DotNetBar.ButtonX BBack;
        internal DevComponents.DotNetBar.ButtonX BAllForward;
        internal DevComponents.DotNetBar.ButtonX BForward;
        internal Janus.Windows.GridEX.GridEX DgEntekhab;
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
    }
}
