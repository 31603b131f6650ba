using DevComponents.DotNetBar.Controls;

namespace Bravara
{
    public class Form_AR_Print_Ghabz_Avarez : System.Windows.Forms.Form
    {
        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        internal DevComponents.DotNetBar.ButtonX buttonX3;
        internal DevComponents.DotNetBar.ButtonX buttonX2;
        internal DevComponents.DotNetBar.ButtonX buttonX1;
        internal DevComponents.DotNetBar.ButtonX ButtonX5;
        internal GroupPanel groupPanel1;
        internal GroupPanel GroupPanel2;
        internal Janus.Windows.GridEX.GridEX GridEX1;
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        internal Janus.Windows.GridEX.GridEX gridEX2;
        private System.ComponentModel.IContainer components = null;
        public Form_AR_Print_Ghabz_Avarez()
        {
            InitializeComponent();
        }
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form_AR_Print_Ghabz_Avarez));
            Janus.Windows.GridEX.GridEXLayout gridEX2_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout GridEX1_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            buttonX3 = new DevComponents.DotNetBar.ButtonX();
            buttonX2 = new DevComponents.DotNetBar.ButtonX();
            buttonX1 = new DevComponents.DotNetBar.ButtonX();
            ButtonX5 = new DevComponents.DotNetBar.ButtonX();
            this.groupPanel1 = new DevComponents.DotNetBar.Controls.GroupPanel();
            gridEX2 = new Janus.Windows.GridEX.GridEX();
            this.GroupPanel2 = new DevComponents.DotNetBar.Controls.GroupPanel();
            GridEX1 = new Janus.Windows.GridEX.GridEX();
            BindingNavigator1 = new System.Windows.Forms.BindingNavigator(components);
            BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            PanelEx1.SuspendLayout();
            this.groupPanel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(gridEX2)).BeginInit();
            this.GroupPanel2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(GridEX1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(BindingNavigator1)).BeginInit();
            BindingNavigator1.SuspendLayout();
            this.SuspendLayout();
            // 
            // PanelEx1
            // 
            PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            PanelEx1.Controls.Add(buttonX3);
            PanelEx1.Controls.Add(buttonX2);
            PanelEx1.Controls.Add(buttonX1);
            PanelEx1.Controls.Add(ButtonX5);
            PanelEx1.Controls.Add(this.groupPanel1);
            PanelEx1.Controls.Add(this.GroupPanel2);
            PanelEx1.Controls.Add(BindingNavigator1);
            PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            PanelEx1.Location = new System.Drawing.Point(0, 0);
            PanelEx1.Name = "PanelEx1";
            PanelEx1.Size = new System.Drawing.Size(1004, 611);
            PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            PanelEx1.Style.GradientAngle = 90;
            PanelEx1.TabIndex = 5;
            // 
            // buttonX3
            // 
            buttonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            buttonX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            buttonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            buttonX3.Image = ((System.Drawing.Image)(resources.GetObject("buttonX3.Image")));
            buttonX3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            buttonX3.Location = new System.Drawing.Point(486, 327);
            buttonX3.Name = "buttonX3";
            buttonX3.Size = new System.Drawing.Size(25, 25);
            buttonX3.TabIndex = 241;
            // 
            // buttonX2
            // 
            buttonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            buttonX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            buttonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            buttonX2.Image = ((System.Drawing.Image)(resources.GetObject("buttonX2.Image")));
            buttonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            buttonX2.Location = new System.Drawing.Point(486, 296);
            buttonX2.Name = "buttonX2";
            buttonX2.Size = new System.Drawing.Size(25, 25);
            buttonX2.TabIndex = 240;
            // 
            // buttonX1
            // 
            buttonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            buttonX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            buttonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            buttonX1.Image = ((System.Drawing.Image)(resources.GetObject("buttonX1.Image")));
            buttonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            buttonX1.Location = new System.Drawing.Point(486, 223);
            buttonX1.Name = "buttonX1";
            buttonX1.Size = new System.Drawing.Size(25, 25);
            buttonX1.TabIndex = 239;
            // 
            // ButtonX5
            // 
            ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            ButtonX5.Anchor = System.Windows.Forms.AnchorStyles.None;
            ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            ButtonX5.Image = ((System.Drawing.Image)(resources.GetObject("ButtonX5.Image")));
            ButtonX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            ButtonX5.Location = new System.Drawing.Point(486, 192);
            ButtonX5.Name = "ButtonX5";
            ButtonX5.Size = new System.Drawing.Size(25, 25);
            ButtonX5.TabIndex = 238;
            // 
            // groupPanel1
            // 
            this.groupPanel1.BackColor = System.Drawing.Color.Transparent;
            this.groupPanel1.CanvasColor = System.Drawing.Color.Transparent;
            this.groupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.groupPanel1.Controls.Add(gridEX2);
            this.groupPanel1.Location = new System.Drawing.Point(3, 28);
            this.groupPanel1.Name = "groupPanel1";
            this.groupPanel1.Size = new System.Drawing.Size(474, 580);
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
            this.groupPanel1.Text = "عوارض انتخاب شده برای چاپ";
            // 
            // gridEX2
            // 
            gridEX2.AlternatingColors = true;
            gridEX2.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX2_DesignTimeLayout.LayoutString = resources.GetString("gridEX2_DesignTimeLayout.LayoutString");
            gridEX2.DesignTimeLayout = gridEX2_DesignTimeLayout;
            gridEX2.Dock = System.Windows.Forms.DockStyle.Fill;
            gridEX2.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            gridEX2.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            gridEX2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            gridEX2.GroupByBoxVisible = false;
            gridEX2.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            gridEX2.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            gridEX2.Location = new System.Drawing.Point(0, 0);
            gridEX2.Name = "gridEX2";
            gridEX2.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX2.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            gridEX2.ScrollBarWidth = 17;
            gridEX2.Size = new System.Drawing.Size(468, 559);
            gridEX2.TabIndex = 177;
            gridEX2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // GroupPanel2
            // 
            this.GroupPanel2.BackColor = System.Drawing.Color.Transparent;
            this.GroupPanel2.CanvasColor = System.Drawing.Color.Transparent;
            this.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.GroupPanel2.Controls.Add(GridEX1);
            this.GroupPanel2.Location = new System.Drawing.Point(522, 28);
            this.GroupPanel2.Name = "GroupPanel2";
            this.GroupPanel2.Size = new System.Drawing.Size(474, 580);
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
            this.GroupPanel2.Text = "عوارض محاسبه شده";
            // 
            // GridEX1
            // 
            GridEX1.AlternatingColors = true;
            GridEX1.BackColor = System.Drawing.Color.WhiteSmoke;
            GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString");
            GridEX1.DesignTimeLayout = GridEX1_DesignTimeLayout;
            GridEX1.Dock = System.Windows.Forms.DockStyle.Fill;
            GridEX1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            GridEX1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            GridEX1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            GridEX1.GroupByBoxVisible = false;
            GridEX1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            GridEX1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            GridEX1.Location = new System.Drawing.Point(0, 0);
            GridEX1.Name = "GridEX1";
            GridEX1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            GridEX1.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            GridEX1.ScrollBarWidth = 17;
            GridEX1.Size = new System.Drawing.Size(468, 559);
            GridEX1.TabIndex = 176;
            GridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // BindingNavigator1
            // 
            BindingNavigator1.AddNewItem = null;
            BindingNavigator1.CountItem = null;
            BindingNavigator1.DeleteItem = null;
            BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { BindingNavigatorSeparator, HelpToolStripButton, toolStripSeparator });
            BindingNavigator1.Location = new System.Drawing.Point(0, 0);
            BindingNavigator1.MoveFirstItem = null;
            BindingNavigator1.MoveLastItem = null;
            BindingNavigator1.MoveNextItem = null;
            BindingNavigator1.MovePreviousItem = null;
            BindingNavigator1.Name = "BindingNavigator1";
            BindingNavigator1.PositionItem = null;
            BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            BindingNavigator1.Size = new System.Drawing.Size(1004, 25);
            BindingNavigator1.TabIndex = 34;
            BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // HelpToolStripButton
            // 
            HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            HelpToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("HelpToolStripButton.Image")));
            HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            HelpToolStripButton.Name = "HelpToolStripButton";
            HelpToolStripButton.Size = new System.Drawing.Size(23, 22);
            HelpToolStripButton.Text = "راهنما";
            // 
            // toolStripSeparator
            // 
            toolStripSeparator.Name = "toolStripSeparator";
            toolStripSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // Form_AR_Print_Ghabz_Avarez
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1004, 611);
            this.Controls.Add(PanelEx1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MaximumSize = new System.Drawing.Size(1020, 650);
            this.MinimizeBox = false;
            this.MinimumSize = new System.Drawing.Size(1020, 650);
            this.Name = "Form_AR_Print_Ghabz_Avarez";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "انتخاب عوارض محاسبه شده";
            PanelEx1.ResumeLayout(false);
            PanelEx1.PerformLayout();
            this.groupPanel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(gridEX2)).EndInit();
            this.GroupPanel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(GridEX1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(BindingNavigator1)).EndInit();
            BindingNavigator1.ResumeLayout(false);
            BindingNavigator1.PerformLayout();
            this.ResumeLayout(false);
        }
    }
}
