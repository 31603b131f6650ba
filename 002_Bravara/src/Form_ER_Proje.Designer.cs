namespace Bravara
{
    partial class Form_ER_Proje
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form_ER_Proje));
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.ButtonX5 = new DevComponents.DotNetBar.ButtonX();
            this.TDeh = new fensaro.TextboxX_fensaroAll();
            this.LDeh = new DevComponents.DotNetBar.LabelX();
            this.GroupPanel2 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.buttonX1 = new DevComponents.DotNetBar.ButtonX();
            this.modat = new fensaro.TextboxX_fensaroAll();
            this.labelX9 = new DevComponents.DotNetBar.LabelX();
            this.DateP = new fensaro.TextboxX_fensaroAll();
            this.labelX8 = new DevComponents.DotNetBar.LabelX();
            this.labelX7 = new DevComponents.DotNetBar.LabelX();
            this.DateS = new fensaro.TextboxX_fensaroAll();
            this.labelX6 = new DevComponents.DotNetBar.LabelX();
            this.MabH = new fensaro.TextboxX_fensaroAll();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.MabB = new fensaro.TextboxX_fensaroAll();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.Mojri = new fensaro.TextboxX_fensaroAll();
            this.labelX2 = new DevComponents.DotNetBar.LabelX();
            this.Name = new fensaro.TextboxX_fensaroAll();
            this.buttonX2 = new DevComponents.DotNetBar.ButtonX();
            this.Sharh = new fensaro.TextboxX_fensaroAll();
            this.LabelX1 = new DevComponents.DotNetBar.LabelX();
            this.labelX4 = new DevComponents.DotNetBar.LabelX();
            this.Id = new fensaro.TextboxX_fensaroAll();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.SaveToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.EditButton = new System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new System.Windows.Forms.ToolStripButton();
            this.NewButton = new System.Windows.Forms.ToolStripButton();
            this.ExportExcelButton = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripButton2 = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.PanelEx1.SuspendLayout();
            this.GroupPanel2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            this.SuspendLayout();
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.ButtonX5);
            this.PanelEx1.Controls.Add(this.TDeh);
            this.PanelEx1.Controls.Add(this.LDeh);
            this.PanelEx1.Controls.Add(this.GroupPanel2);
            this.PanelEx1.Controls.Add(this.Dg);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1014, 606);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 9;
            // 
            // ButtonX5
            // 
            this.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.ButtonX5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ButtonX5.BackColor = System.Drawing.Color.Transparent;
            this.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.ButtonX5.Image = ((System.Drawing.Image)(resources.GetObject("ButtonX5.Image")));
            this.ButtonX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top;
            this.ButtonX5.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.ButtonX5.Location = new System.Drawing.Point(524, 3);
            this.ButtonX5.Name = "ButtonX5";
            this.ButtonX5.Size = new System.Drawing.Size(22, 19);
            this.ButtonX5.TabIndex = 261;
            this.ButtonX5.Tooltip = "انتخاب دهیاری";
            this.ButtonX5.Click += new System.EventHandler(this.ButtonX5_Click);
            // 
            // TDeh
            // 
            this.TDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.TDeh.BackColor = System.Drawing.Color.White;
            this.TDeh.Border.Class = "TextBoxBorder";
            this.TDeh.Location = new System.Drawing.Point(549, 3);
            this.TDeh.MaxLength = 200;
            this.TDeh.Name = "TDeh";
            this.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TDeh.ReadOnly = true;
            this.TDeh.ShortcutsEnabled = false;
            this.TDeh.Size = new System.Drawing.Size(417, 20);
            this.TDeh.TabIndex = 260;
            this.TDeh.TypeAll = fensaro.TypeAll.Text;
            this.TDeh.WatermarkText = "انتخاب با F1";
            this.TDeh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TDeh_KeyDown);
            this.TDeh.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TDeh_KeyUp);
            // 
            // LDeh
            // 
            this.LDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.LDeh.AutoSize = true;
            this.LDeh.BackColor = System.Drawing.Color.Transparent;
            this.LDeh.Location = new System.Drawing.Point(972, 4);
            this.LDeh.Name = "LDeh";
            this.LDeh.Size = new System.Drawing.Size(35, 15);
            this.LDeh.TabIndex = 259;
            this.LDeh.Text = "دهیاری";
            // 
            // GroupPanel2
            // 
            this.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control;
            this.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.GroupPanel2.Controls.Add(this.buttonX1);
            this.GroupPanel2.Controls.Add(this.modat);
            this.GroupPanel2.Controls.Add(this.labelX9);
            this.GroupPanel2.Controls.Add(this.DateP);
            this.GroupPanel2.Controls.Add(this.labelX8);
            this.GroupPanel2.Controls.Add(this.labelX7);
            this.GroupPanel2.Controls.Add(this.DateS);
            this.GroupPanel2.Controls.Add(this.labelX6);
            this.GroupPanel2.Controls.Add(this.MabH);
            this.GroupPanel2.Controls.Add(this.labelX5);
            this.GroupPanel2.Controls.Add(this.MabB);
            this.GroupPanel2.Controls.Add(this.labelX3);
            this.GroupPanel2.Controls.Add(this.Mojri);
            this.GroupPanel2.Controls.Add(this.labelX2);
            this.GroupPanel2.Controls.Add(this.Name);
            this.GroupPanel2.Controls.Add(this.buttonX2);
            this.GroupPanel2.Controls.Add(this.Sharh);
            this.GroupPanel2.Controls.Add(this.LabelX1);
            this.GroupPanel2.Controls.Add(this.labelX4);
            this.GroupPanel2.Controls.Add(this.Id);
            this.GroupPanel2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.GroupPanel2.Location = new System.Drawing.Point(0, 517);
            this.GroupPanel2.Name = "GroupPanel2";
            this.GroupPanel2.Size = new System.Drawing.Size(1014, 89);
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
            this.GroupPanel2.TabIndex = 176;
            // 
            // buttonX1
            // 
            this.buttonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.buttonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.buttonX1.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.buttonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX1.Location = new System.Drawing.Point(270, 58);
            this.buttonX1.Name = "buttonX1";
            this.buttonX1.Size = new System.Drawing.Size(105, 20);
            this.buttonX1.TabIndex = 200;
            this.buttonX1.Text = "بازدید از پروژه";
            this.buttonX1.Click += new System.EventHandler(this.buttonX1_Click);
            // 
            // modat
            // 
            this.modat.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.modat.BackColor = System.Drawing.Color.White;
            this.modat.Border.Class = "TextBoxBorder";
            this.modat.Enabled = false;
            this.modat.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.modat.Location = new System.Drawing.Point(20, 32);
            this.modat.MaxLength = 3;
            this.modat.Name = "modat";
            this.modat.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.modat.Size = new System.Drawing.Size(105, 20);
            this.modat.TabIndex = 0;
            this.modat.TypeAll = fensaro.TypeAll.Text;
            this.modat.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX9
            // 
            this.labelX9.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(514, 34);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(52, 15);
            this.labelX9.TabIndex = 196;
            this.labelX9.Text = "تاریخ شروع";
            // 
            // DateP
            // 
            this.DateP.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.DateP.BackColor = System.Drawing.Color.White;
            this.DateP.Border.Class = "TextBoxBorder";
            this.DateP.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.DateP.Location = new System.Drawing.Point(211, 32);
            this.DateP.MaxLength = 10;
            this.DateP.Name = "DateP";
            this.DateP.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.DateP.Size = new System.Drawing.Size(105, 20);
            this.DateP.TabIndex = 7;
            this.DateP.TypeAll = fensaro.TypeAll.Date;
            this.DateP.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.DateP.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DateS_KeyUp);
            // 
            // labelX8
            // 
            this.labelX8.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.Location = new System.Drawing.Point(322, 7);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new System.Drawing.Size(53, 15);
            this.labelX8.TabIndex = 194;
            this.labelX8.Text = "مجری پروژه";
            // 
            // labelX7
            // 
            this.labelX7.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(329, 33);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(46, 15);
            this.labelX7.TabIndex = 192;
            this.labelX7.Text = "تاریخ پایان";
            // 
            // DateS
            // 
            this.DateS.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.DateS.BackColor = System.Drawing.Color.White;
            this.DateS.Border.Class = "TextBoxBorder";
            this.DateS.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.DateS.Location = new System.Drawing.Point(403, 32);
            this.DateS.MaxLength = 10;
            this.DateS.Name = "DateS";
            this.DateS.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.DateS.Size = new System.Drawing.Size(105, 20);
            this.DateS.TabIndex = 6;
            this.DateS.TypeAll = fensaro.TypeAll.Date;
            this.DateS.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.DateS.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DateS_KeyUp);
            // 
            // labelX6
            // 
            this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(938, 34);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(51, 15);
            this.labelX6.TabIndex = 190;
            this.labelX6.Text = "مبلغ بودجه";
            // 
            // MabH
            // 
            this.MabH.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MabH.BackColor = System.Drawing.Color.White;
            this.MabH.Border.Class = "TextBoxBorder";
            this.MabH.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.MabH.Location = new System.Drawing.Point(582, 32);
            this.MabH.MaxLength = 15;
            this.MabH.Name = "MabH";
            this.MabH.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.MabH.Size = new System.Drawing.Size(137, 20);
            this.MabH.TabIndex = 5;
            this.MabH.TypeAll = fensaro.TypeAll.Currency;
            this.MabH.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.MabH.WatermarkText = "به ریال";
            // 
            // labelX5
            // 
            this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(725, 34);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(56, 15);
            this.labelX5.TabIndex = 188;
            this.labelX5.Text = "مبلغ هزینه ";
            // 
            // MabB
            // 
            this.MabB.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MabB.BackColor = System.Drawing.Color.White;
            this.MabB.Border.Class = "TextBoxBorder";
            this.MabB.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.MabB.Location = new System.Drawing.Point(795, 32);
            this.MabB.MaxLength = 15;
            this.MabB.Name = "MabB";
            this.MabB.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.MabB.Size = new System.Drawing.Size(137, 20);
            this.MabB.TabIndex = 4;
            this.MabB.TypeAll = fensaro.TypeAll.Currency;
            this.MabB.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.MabB.WatermarkText = "به ریال";
            // 
            // labelX3
            // 
            this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(131, 33);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(74, 15);
            this.labelX3.TabIndex = 186;
            this.labelX3.Text = "مدت پروژه به روز";
            // 
            // Mojri
            // 
            this.Mojri.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Mojri.BackColor = System.Drawing.Color.White;
            this.Mojri.Border.Class = "TextBoxBorder";
            this.Mojri.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Mojri.Location = new System.Drawing.Point(20, 6);
            this.Mojri.MaxLength = 200;
            this.Mojri.Name = "Mojri";
            this.Mojri.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.Mojri.Size = new System.Drawing.Size(296, 20);
            this.Mojri.TabIndex = 3;
            this.Mojri.TypeAll = fensaro.TypeAll.Text;
            this.Mojri.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX2
            // 
            this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX2.AutoSize = true;
            this.labelX2.BackColor = System.Drawing.Color.Transparent;
            this.labelX2.Location = new System.Drawing.Point(742, 7);
            this.labelX2.Name = "labelX2";
            this.labelX2.Size = new System.Drawing.Size(39, 15);
            this.labelX2.TabIndex = 184;
            this.labelX2.Text = "نام پروژه";
            // 
            // Name
            // 
            this.Name.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Name.BackColor = System.Drawing.Color.White;
            this.Name.Border.Class = "TextBoxBorder";
            this.Name.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Name.Location = new System.Drawing.Point(403, 6);
            this.Name.MaxLength = 200;
            this.Name.Name = "Name";
            this.Name.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.Name.Size = new System.Drawing.Size(316, 20);
            this.Name.TabIndex = 2;
            this.Name.TypeAll = fensaro.TypeAll.Text;
            this.Name.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // buttonX2
            // 
            this.buttonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.buttonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.buttonX2.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.buttonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX2.Location = new System.Drawing.Point(20, 58);
            this.buttonX2.Name = "buttonX2";
            this.buttonX2.Size = new System.Drawing.Size(105, 20);
            this.buttonX2.TabIndex = 183;
            this.buttonX2.Text = "افراد کمک کننده";
            this.buttonX2.Click += new System.EventHandler(this.buttonX2_Click);
            // 
            // Sharh
            // 
            this.Sharh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Sharh.BackColor = System.Drawing.Color.White;
            this.Sharh.Border.Class = "TextBoxBorder";
            this.Sharh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Sharh.Location = new System.Drawing.Point(403, 58);
            this.Sharh.MaxLength = 200;
            this.Sharh.Name = "Sharh";
            this.Sharh.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.Sharh.Size = new System.Drawing.Size(529, 20);
            this.Sharh.TabIndex = 8;
            this.Sharh.TypeAll = fensaro.TypeAll.Text;
            this.Sharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.Sharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Sharh_KeyDown);
            // 
            // LabelX1
            // 
            this.LabelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.LabelX1.AutoSize = true;
            this.LabelX1.BackColor = System.Drawing.Color.Transparent;
            this.LabelX1.Location = new System.Drawing.Point(973, 7);
            this.LabelX1.Name = "LabelX1";
            this.LabelX1.Size = new System.Drawing.Size(13, 15);
            this.LabelX1.TabIndex = 8;
            this.LabelX1.Text = "کد";
            // 
            // labelX4
            // 
            this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(962, 59);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(24, 15);
            this.labelX4.TabIndex = 71;
            this.labelX4.Text = "شرح";
            // 
            // Id
            // 
            this.Id.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Id.BackColor = System.Drawing.Color.White;
            this.Id.Border.Class = "TextBoxBorder";
            this.Id.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Id.Location = new System.Drawing.Point(795, 6);
            this.Id.MaxLength = 6;
            this.Id.Name = "Id";
            this.Id.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.Id.Size = new System.Drawing.Size(137, 20);
            this.Id.TabIndex = 1;
            this.Id.TypeAll = fensaro.TypeAll.Text;
            this.Id.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.Id.TextChanged += new System.EventHandler(this.Id_TextChanged);
            // 
            // Dg
            // 
            this.Dg.AlternatingColors = true;
            this.Dg.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.Dg.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
            this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
            this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg.GroupByBoxVisible = false;
            this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg.Location = new System.Drawing.Point(10, 28);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(995, 483);
            this.Dg.TabIndex = 175;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
            this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
            // 
            // BindingNavigator1
            // 
            this.BindingNavigator1.AddNewItem = null;
            this.BindingNavigator1.CountItem = null;
            this.BindingNavigator1.DeleteItem = null;
            this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
            this.SaveToolStripButton,
            this.EditButton,
            this.DeleteButton,
            this.NewButton,
            this.ExportExcelButton,
            this.PrintToolStripButton,
            this.toolStripButton2,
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
            this.BindingNavigator1.Size = new System.Drawing.Size(1014, 25);
            this.BindingNavigator1.TabIndex = 34;
            this.BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // SaveToolStripButton
            // 
            this.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.SaveToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("SaveToolStripButton.Image")));
            this.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.SaveToolStripButton.Name = "SaveToolStripButton";
            this.SaveToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.SaveToolStripButton.Text = "&ثبت - F4";
            this.SaveToolStripButton.Click += new System.EventHandler(this.SaveToolStripButton_Click);
            // 
            // EditButton
            // 
            this.EditButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.EditButton.Image = ((System.Drawing.Image)(resources.GetObject("EditButton.Image")));
            this.EditButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.EditButton.Name = "EditButton";
            this.EditButton.Size = new System.Drawing.Size(23, 22);
            this.EditButton.Text = "اصلاح - F8";
            this.EditButton.Click += new System.EventHandler(this.EditButton_Click);
            // 
            // DeleteButton
            // 
            this.DeleteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.DeleteButton.Image = ((System.Drawing.Image)(resources.GetObject("DeleteButton.Image")));
            this.DeleteButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.DeleteButton.Name = "DeleteButton";
            this.DeleteButton.Size = new System.Drawing.Size(23, 22);
            this.DeleteButton.Text = "&حذف - F5";
            this.DeleteButton.Click += new System.EventHandler(this.DeleteButton_Click);
            // 
            // NewButton
            // 
            this.NewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.NewButton.Image = ((System.Drawing.Image)(resources.GetObject("NewButton.Image")));
            this.NewButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.NewButton.Name = "NewButton";
            this.NewButton.Size = new System.Drawing.Size(23, 22);
            this.NewButton.Text = "&جدید - F2";
            this.NewButton.Click += new System.EventHandler(this.NewButton_Click);
            // 
            // ExportExcelButton
            // 
            this.ExportExcelButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ExportExcelButton.Image = global::Bravara.Properties.Resources.Export_Excel32;
            this.ExportExcelButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ExportExcelButton.Name = "ExportExcelButton";
            this.ExportExcelButton.Size = new System.Drawing.Size(23, 22);
            this.ExportExcelButton.Text = "ارسال به ایکسل";
            this.ExportExcelButton.Click += new System.EventHandler(this.ExportExcelButton_Click);
            // 
            // PrintToolStripButton
            // 
            this.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.PrintToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("PrintToolStripButton.Image")));
            this.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.PrintToolStripButton.Name = "PrintToolStripButton";
            this.PrintToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.PrintToolStripButton.Text = "&چاپ - F6";
            this.PrintToolStripButton.Visible = false;
            // 
            // toolStripButton2
            // 
            this.toolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton2.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButton2.Image")));
            this.toolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton2.Name = "toolStripButton2";
            this.toolStripButton2.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton2.Text = "پیوست";
            this.toolStripButton2.Click += new System.EventHandler(this.toolStripButton2_Click);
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
            // Form_ER_Proje
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1014, 606);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "پروژه های عمرانی";
            this.Shown += new System.EventHandler(this.Form_EP_Adavat_Shown);
            this.VisibleChanged += new System.EventHandler(this.Frm_EP_Adavat_VisibleChanged);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form_ER_Proje_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Form_EP_Adavat_KeyDown);
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            this.GroupPanel2.ResumeLayout(false);
            this.GroupPanel2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            this.ResumeLayout(false);

        }

        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        internal DevComponents.DotNetBar.Controls.GroupPanel GroupPanel2;
        internal fensaro.TextboxX_fensaroAll Sharh;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal DevComponents.DotNetBar.LabelX LabelX1;
        internal fensaro.TextboxX_fensaroAll Id;
        internal Janus.Windows.GridEX.GridEX Dg;
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal System.Windows.Forms.ToolStripButton SaveToolStripButton;
        internal System.Windows.Forms.ToolStripButton EditButton;
        internal System.Windows.Forms.ToolStripButton DeleteButton;
        internal System.Windows.Forms.ToolStripButton NewButton;
        internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        internal DevComponents.DotNetBar.ButtonX buttonX2;
        internal DevComponents.DotNetBar.LabelX labelX2;
        internal new fensaro.TextboxX_fensaroAll Name;
        internal DevComponents.DotNetBar.LabelX labelX8;
        internal DevComponents.DotNetBar.LabelX labelX7;
        internal fensaro.TextboxX_fensaroAll DateS;
        internal DevComponents.DotNetBar.LabelX labelX6;
        internal fensaro.TextboxX_fensaroAll MabH;
        internal DevComponents.DotNetBar.LabelX labelX5;
        internal fensaro.TextboxX_fensaroAll MabB;
        internal DevComponents.DotNetBar.LabelX labelX3;
        internal fensaro.TextboxX_fensaroAll Mojri;
        internal DevComponents.DotNetBar.LabelX labelX9;
        internal fensaro.TextboxX_fensaroAll DateP;
        internal fensaro.TextboxX_fensaroAll modat;
        internal DevComponents.DotNetBar.ButtonX buttonX1;
        private System.Windows.Forms.ToolStripButton ExportExcelButton;
        private System.Windows.Forms.ToolStripButton toolStripButton2;
        internal DevComponents.DotNetBar.ButtonX ButtonX5;
        internal fensaro.TextboxX_fensaroAll TDeh;
        internal DevComponents.DotNetBar.LabelX LDeh;
    }
}
