namespace Bravara
{
    partial class Frm_ER_Zamin : global::System.Windows.Forms.Form
    {
        private global::System.ComponentModel.IContainer components = null;
        public int dgcount = 0;
        internal global::DevComponents.DotNetBar.PanelEx PanelEx1;
        internal global::System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal global::System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal global::System.Windows.Forms.ToolStripButton SaveButton;
        internal global::System.Windows.Forms.ToolStripButton EditButton;
        internal global::System.Windows.Forms.ToolStripButton DeleteButton;
        internal global::System.Windows.Forms.ToolStripButton NewButton;
        internal global::System.Windows.Forms.ToolStripButton PrintToolStripButton;
        internal global::System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal global::System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal global::System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        internal global::Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
        internal global::Janus.Windows.GridEX.GridEX Dg;
        private global::DevComponents.DotNetBar.TabControl tabControl1;
        private global::DevComponents.DotNetBar.TabControlPanel tabControlPanel2;
        private global::DevComponents.DotNetBar.TabItem tabItem2;
        private global::DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
        private global::DevComponents.DotNetBar.TabItem tabItem1;
        internal global::fensaro.TextboxX_fensaroAll TMasahat;
        internal global::DevComponents.DotNetBar.LabelX labelX4;
        internal global::DevComponents.DotNetBar.ButtonX BSanad;
        internal global::DevComponents.DotNetBar.ButtonX BChah;
        internal global::fensaro.TextboxX_fensaroAll TSharh;
        internal global::fensaro.TextboxX_fensaroAll TNoeZamin;
        internal global::fensaro.TextboxX_fensaroAll TKarbari;
        internal global::DevComponents.DotNetBar.LabelX labelX16;
        internal global::DevComponents.DotNetBar.LabelX labelX15;
        internal global::DevComponents.DotNetBar.LabelX labelX14;
        internal global::DevComponents.DotNetBar.Controls.CheckBoxX ChSanad;
        internal global::DevComponents.DotNetBar.LabelX labelX7;
        internal global::fensaro.TextboxX_fensaroAll TCodeMelli;
        internal global::DevComponents.DotNetBar.Controls.CheckBoxX Chchah;
        internal global::fensaro.TextboxX_fensaroAll TAddress;
        internal global::DevComponents.DotNetBar.LabelX labelX6;
        internal global::DevComponents.DotNetBar.LabelX labelX3;
        internal global::DevComponents.DotNetBar.LabelX LabelX2;
        internal global::fensaro.TextboxX_fensaroAll TLastName;
        internal global::DevComponents.DotNetBar.LabelX LabelX1;
        internal global::fensaro.TextboxX_fensaroAll TId;
        internal global::fensaro.TextboxX_fensaroAll TName;
        internal global::fensaro.TextboxX_fensaroAll TIdboluk;
        internal global::DevComponents.DotNetBar.LabelX labelX27;
        internal global::fensaro.TextboxX_fensaroAll TIdZirBoluk;
        internal global::DevComponents.DotNetBar.LabelX labelX28;
        internal global::fensaro.TextboxX_fensaroAll TNameZirBoluk;
        internal global::fensaro.TextboxX_fensaroAll TNameBoluk;
        private global::System.Windows.Forms.ToolStripButton ExportExcel;
        internal global::System.Windows.Forms.ToolStripButton toolStripButton1;
        internal global::fensaro.TextboxX_fensaroAll TDeh;
        internal global::DevComponents.DotNetBar.LabelX LDeh;
        internal global::DevComponents.DotNetBar.ButtonX ButtonX5;
        internal global::fensaro.TextboxX_fensaroAll TGharb;
        internal global::fensaro.TextboxX_fensaroAll TJonub;
        internal global::fensaro.TextboxX_fensaroAll TShomal;
        internal global::fensaro.TextboxX_fensaroAll TSharg;
        internal global::DevComponents.DotNetBar.LabelX labelX12;
        internal global::DevComponents.DotNetBar.LabelX labelX10;
        internal global::DevComponents.DotNetBar.LabelX labelX9;
        internal global::DevComponents.DotNetBar.LabelX labelX8;
        internal fensaro.TextboxX_fensaroAll Bakh;
        internal fensaro.TextboxX_fensaroAll ShPelak;
        internal DevComponents.DotNetBar.LabelX labelX22;
        internal DevComponents.DotNetBar.LabelX labelX23;
        internal fensaro.TextboxX_fensaroAll Hoze;
        internal fensaro.TextboxX_fensaroAll Gatae;
        internal DevComponents.DotNetBar.LabelX labelX24;
        internal DevComponents.DotNetBar.LabelX labelX25;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        [global::System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            this.components = new global::System.ComponentModel.Container();
            global::System.ComponentModel.ComponentResourceManager resources = new global::System.ComponentModel.ComponentResourceManager(typeof(global::Bravara.Frm_ER_Zamin));
            global::Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new global::Janus.Windows.GridEX.GridEXLayout();
            this.PanelEx1 = new global::DevComponents.DotNetBar.PanelEx();
            this.ButtonX5 = new global::DevComponents.DotNetBar.ButtonX();
            this.TDeh = new global::fensaro.TextboxX_fensaroAll();
            this.LDeh = new global::DevComponents.DotNetBar.LabelX();
            this.Dg = new global::Janus.Windows.GridEX.GridEX();
            this.tabControl1 = new global::DevComponents.DotNetBar.TabControl();
            this.tabControlPanel1 = new global::DevComponents.DotNetBar.TabControlPanel();
            this.Hoze = new fensaro.TextboxX_fensaroAll();
            this.Gatae = new fensaro.TextboxX_fensaroAll();
            this.labelX24 = new DevComponents.DotNetBar.LabelX();
            this.labelX25 = new DevComponents.DotNetBar.LabelX();
            this.Bakh = new fensaro.TextboxX_fensaroAll();
            this.ShPelak = new fensaro.TextboxX_fensaroAll();
            this.labelX22 = new DevComponents.DotNetBar.LabelX();
            this.labelX23 = new DevComponents.DotNetBar.LabelX();
            this.TMasahat = new global::fensaro.TextboxX_fensaroAll();
            this.labelX4 = new DevComponents.DotNetBar.LabelX();
            this.BSanad = new global::DevComponents.DotNetBar.ButtonX();
            this.BChah = new global::DevComponents.DotNetBar.ButtonX();
            this.TSharh = new global::fensaro.TextboxX_fensaroAll();
            this.TNoeZamin = new global::fensaro.TextboxX_fensaroAll();
            this.TKarbari = new global::fensaro.TextboxX_fensaroAll();
            this.labelX16 = new DevComponents.DotNetBar.LabelX();
            this.labelX15 = new DevComponents.DotNetBar.LabelX();
            this.labelX14 = new DevComponents.DotNetBar.LabelX();
            this.ChSanad = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.labelX7 = new DevComponents.DotNetBar.LabelX();
            this.TCodeMelli = new global::fensaro.TextboxX_fensaroAll();
            this.Chchah = new global::DevComponents.DotNetBar.Controls.CheckBoxX();
            this.TAddress = new global::fensaro.TextboxX_fensaroAll();
            this.labelX6 = new DevComponents.DotNetBar.LabelX();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.LabelX2 = new DevComponents.DotNetBar.LabelX();
            this.TLastName = new global::fensaro.TextboxX_fensaroAll();
            this.LabelX1 = new DevComponents.DotNetBar.LabelX();
            this.TId = new global::fensaro.TextboxX_fensaroAll();
            this.TName = new global::fensaro.TextboxX_fensaroAll();
            this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabControlPanel2 = new global::DevComponents.DotNetBar.TabControlPanel();
            this.TGharb = new global::fensaro.TextboxX_fensaroAll();
            this.TJonub = new global::fensaro.TextboxX_fensaroAll();
            this.TShomal = new global::fensaro.TextboxX_fensaroAll();
            this.TSharg = new global::fensaro.TextboxX_fensaroAll();
            this.labelX12 = new DevComponents.DotNetBar.LabelX();
            this.labelX10 = new DevComponents.DotNetBar.LabelX();
            this.labelX9 = new DevComponents.DotNetBar.LabelX();
            this.labelX8 = new DevComponents.DotNetBar.LabelX();
            this.TNameZirBoluk = new fensaro.TextboxX_fensaroAll();
            this.TNameBoluk = new fensaro.TextboxX_fensaroAll();
            this.TIdboluk = new fensaro.TextboxX_fensaroAll();
            this.labelX27 = new DevComponents.DotNetBar.LabelX();
            this.TIdZirBoluk = new fensaro.TextboxX_fensaroAll();
            this.labelX28 = new DevComponents.DotNetBar.LabelX();
            this.tabItem2 = new DevComponents.DotNetBar.TabItem(this.components);
            this.BindingNavigator1 = new global::System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new global::System.Windows.Forms.ToolStripSeparator();
            this.SaveButton = new global::System.Windows.Forms.ToolStripButton();
            this.EditButton = new global::System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new global::System.Windows.Forms.ToolStripButton();
            this.NewButton = new global::System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new global::System.Windows.Forms.ToolStripButton();
            this.ExportExcel = new global::System.Windows.Forms.ToolStripButton();
            this.toolStripButton1 = new global::System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new global::System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new global::System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new global::System.Windows.Forms.ToolStripSeparator();
            this.OfficeFormAdorner1 = new global::Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
            this.PanelEx1.SuspendLayout();
            ((global::System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.tabControl1)).BeginInit();
            this.tabControl1.SuspendLayout();
            this.tabControlPanel1.SuspendLayout();
            this.tabControlPanel2.SuspendLayout();
            ((global::System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            ((global::System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            this.SuspendLayout();
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = global::System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = global::DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.ButtonX5);
            this.PanelEx1.Controls.Add(this.TDeh);
            this.PanelEx1.Controls.Add(this.LDeh);
            this.PanelEx1.Controls.Add(this.Dg);
            this.PanelEx1.Controls.Add(this.tabControl1);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = global::System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new global::System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new global::System.Drawing.Size(1020, 650);
            // 
            // 
            // 
            this.PanelEx1.Style.Alignment = global::System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = global::DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = global::DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = global::DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = global::DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = global::DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 5;
            // 
            // ButtonX5
            // 
            this.ButtonX5.AccessibleRole = global::System.Windows.Forms.AccessibleRole.PushButton;
            this.ButtonX5.Anchor = (global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
            this.ButtonX5.BackColor = global::System.Drawing.Color.Transparent;
            this.ButtonX5.ColorTable = global::DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.ButtonX5.Image = (global::System.Drawing.Image)(resources.GetObject("ButtonX5.Image"));
            this.ButtonX5.ImagePosition = global::DevComponents.DotNetBar.eImagePosition.Top;
            this.ButtonX5.ImeMode = global::System.Windows.Forms.ImeMode.NoControl;
            this.ButtonX5.Location = new global::System.Drawing.Point(532, 3);
            this.ButtonX5.Name = "ButtonX5";
            this.ButtonX5.Size = new global::System.Drawing.Size(22, 19);
            this.ButtonX5.TabIndex = 257;
            this.ButtonX5.Tooltip = "انتخاب دهیاری";
            this.ButtonX5.Click += new global::System.EventHandler(this.ButtonX5_Click_1);
            // 
            // TDeh
            // 
            this.TDeh.Anchor = (global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
            this.TDeh.BackColor = global::System.Drawing.Color.White;
            this.TDeh.Border.Class = "TextBoxBorder";
            this.TDeh.Location = new global::System.Drawing.Point(557, 2);
            this.TDeh.MaxLength = 200;
            this.TDeh.Name = "TDeh";
            this.TDeh.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TDeh.ReadOnly = true;
            this.TDeh.ShortcutsEnabled = false;
            this.TDeh.Size = new global::System.Drawing.Size(417, 20);
            this.TDeh.TabIndex = 256;
            this.TDeh.TypeAll = global::fensaro.TypeAll.String;
            this.TDeh.WatermarkText = "انتخاب با F1";
            this.TDeh.KeyDown += new global::System.Windows.Forms.KeyEventHandler(this.TDeh_KeyDown);
            // 
            // LDeh
            // 
            this.LDeh.Anchor = (global::System.Windows.Forms.AnchorStyles.Top | global::System.Windows.Forms.AnchorStyles.Right);
            this.LDeh.AutoSize = true;
            this.LDeh.BackColor = global::System.Drawing.Color.Transparent;
            this.LDeh.Location = new global::System.Drawing.Point(980, 4);
            this.LDeh.Name = "LDeh";
            this.LDeh.Size = new global::System.Drawing.Size(35, 15);
            this.LDeh.TabIndex = 255;
            this.LDeh.Text = "دهیاری";
            // 
            // Dg
            // 
            this.Dg.AlternatingColors = true;
            this.Dg.BackColor = global::System.Drawing.Color.WhiteSmoke;
            Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
            this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
            this.Dg.Dock = global::System.Windows.Forms.DockStyle.Fill;
            this.Dg.FilterMode = global::Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg.FilterRowUpdateMode = global::Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg.FlatBorderColor = global::System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg.Font = new global::System.Drawing.Font("Tahoma", 8.25F);
            this.Dg.GroupByBoxVisible = false;
            this.Dg.HeaderFormatStyle.LineAlignment = global::Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg.HeaderFormatStyle.TextAlignment = global::Janus.Windows.GridEX.TextAlignment.Far;
            this.Dg.Location = new global::System.Drawing.Point(0, 25);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = global::System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = global::Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new global::System.Drawing.Size(1020, 478);
            this.Dg.TabIndex = 176;
            this.Dg.VisualStyle = global::Janus.Windows.GridEX.VisualStyle.Office2010;
            this.Dg.MouseDown += new global::System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
            this.Dg.KeyUp += new global::System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
            // 
            // tabControl1
            // 
            this.tabControl1.BackColor = global::System.Drawing.Color.Transparent;
            // 
            // 
            // 
            // 
            // 
            // 
            this.tabControl1.CanReorderTabs = false;
            this.tabControl1.Controls.Add(this.tabControlPanel1);
            this.tabControl1.Controls.Add(this.tabControlPanel2);
            this.tabControl1.Dock = global::System.Windows.Forms.DockStyle.Bottom;
            this.tabControl1.Location = new global::System.Drawing.Point(0, 503);
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedTabFont = new global::System.Drawing.Font("Tahoma", 8F, global::System.Drawing.FontStyle.Bold);
            this.tabControl1.SelectedTabIndex = 0;
            this.tabControl1.Size = new global::System.Drawing.Size(1020, 147);
            this.tabControl1.TabIndex = 187;
            this.tabControl1.TabLayoutType = global::DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl1.Tabs.Add(this.tabItem1);
            this.tabControl1.Tabs.Add(this.tabItem2);
            this.tabControl1.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel1
            // 
            this.tabControlPanel1.Controls.Add(this.Hoze);
            this.tabControlPanel1.Controls.Add(this.Gatae);
            this.tabControlPanel1.Controls.Add(this.labelX24);
            this.tabControlPanel1.Controls.Add(this.labelX25);
            this.tabControlPanel1.Controls.Add(this.Bakh);
            this.tabControlPanel1.Controls.Add(this.ShPelak);
            this.tabControlPanel1.Controls.Add(this.labelX22);
            this.tabControlPanel1.Controls.Add(this.labelX23);
            this.tabControlPanel1.Controls.Add(this.TMasahat);
            this.tabControlPanel1.Controls.Add(this.labelX4);
            this.tabControlPanel1.Controls.Add(this.BSanad);
            this.tabControlPanel1.Controls.Add(this.BChah);
            this.tabControlPanel1.Controls.Add(this.TSharh);
            this.tabControlPanel1.Controls.Add(this.TNoeZamin);
            this.tabControlPanel1.Controls.Add(this.TKarbari);
            this.tabControlPanel1.Controls.Add(this.labelX16);
            this.tabControlPanel1.Controls.Add(this.labelX15);
            this.tabControlPanel1.Controls.Add(this.labelX14);
            this.tabControlPanel1.Controls.Add(this.ChSanad);
            this.tabControlPanel1.Controls.Add(this.labelX7);
            this.tabControlPanel1.Controls.Add(this.TCodeMelli);
            this.tabControlPanel1.Controls.Add(this.Chchah);
            this.tabControlPanel1.Controls.Add(this.TAddress);
            this.tabControlPanel1.Controls.Add(this.labelX6);
            this.tabControlPanel1.Controls.Add(this.labelX3);
            this.tabControlPanel1.Controls.Add(this.LabelX2);
            this.tabControlPanel1.Controls.Add(this.TLastName);
            this.tabControlPanel1.Controls.Add(this.LabelX1);
            this.tabControlPanel1.Controls.Add(this.TId);
            this.tabControlPanel1.Controls.Add(this.TName);
            this.tabControlPanel1.Dock = global::System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel1.Location = new global::System.Drawing.Point(0, 26);
            this.tabControlPanel1.Name = "tabControlPanel1";
            this.tabControlPanel1.Padding = new global::System.Windows.Forms.Padding(1, 1, 1, 1);
            this.tabControlPanel1.Size = new global::System.Drawing.Size(1020, 121);
            // 
            // 
            // 
            this.tabControlPanel1.Style.BackColor1.Color = global::System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel1.Style.BackColor2.Color = global::System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel1.Style.Border = global::DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel1.Style.BorderColor.Color = global::System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel1.Style.BorderSide = ((global::DevComponents.DotNetBar.eBorderSide)(((global::DevComponents.DotNetBar.eBorderSide.Left | global::DevComponents.DotNetBar.eBorderSide.Right) | global::DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel1.Style.GradientAngle = 90;
            this.tabControlPanel1.TabIndex = 1;
            this.tabControlPanel1.TabItem = this.tabItem1;
            // 
            // Hoze
            // 
            this.Hoze.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.Hoze.BackColor = global::System.Drawing.Color.White;
            this.Hoze.Border.Class = "TextBoxBorder";
            this.Hoze.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Hoze.Location = new global::System.Drawing.Point(211, 90);
            this.Hoze.MaxLength = 50;
            this.Hoze.Name = "Hoze";
            this.Hoze.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.Hoze.Size = new global::System.Drawing.Size(204, 20);
            this.Hoze.TabIndex = 11;
            this.Hoze.TypeAll = global::fensaro.TypeAll.String;
            this.Hoze.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // Gatae
            // 
            this.Gatae.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.Gatae.BackColor = global::System.Drawing.Color.White;
            this.Gatae.Border.Class = "TextBoxBorder";
            this.Gatae.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Gatae.Location = new global::System.Drawing.Point(761, 92);
            this.Gatae.MaxLength = 50;
            this.Gatae.Name = "Gatae";
            this.Gatae.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.Gatae.Size = new global::System.Drawing.Size(168, 20);
            this.Gatae.TabIndex = 10;
            this.Gatae.TypeAll = global::fensaro.TypeAll.String;
            this.Gatae.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX24
            // 
            this.labelX24.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX24.AutoSize = true;
            this.labelX24.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX24.Location = new global::System.Drawing.Point(989, 91);
            this.labelX24.Name = "labelX24";
            this.labelX24.Size = new global::System.Drawing.Size(26, 15);
            this.labelX24.TabIndex = 274;
            this.labelX24.Text = "قطعه";
            // 
            // labelX25
            // 
            this.labelX25.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX25.AutoSize = true;
            this.labelX25.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX25.Location = new global::System.Drawing.Point(439, 88);
            this.labelX25.Name = "labelX25";
            this.labelX25.Size = new global::System.Drawing.Size(23, 15);
            this.labelX25.TabIndex = 275;
            this.labelX25.Text = "حوزه";
            // 
            // Bakh
            // 
            this.Bakh.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.Bakh.BackColor = global::System.Drawing.Color.White;
            this.Bakh.Border.Class = "TextBoxBorder";
            this.Bakh.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Bakh.Location = new global::System.Drawing.Point(211, 64);
            this.Bakh.MaxLength = 50;
            this.Bakh.Name = "Bakh";
            this.Bakh.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.Bakh.Size = new global::System.Drawing.Size(204, 20);
            this.Bakh.TabIndex = 9;
            this.Bakh.TypeAll = global::fensaro.TypeAll.String;
            this.Bakh.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // ShPelak
            // 
            this.ShPelak.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.ShPelak.BackColor = global::System.Drawing.Color.White;
            this.ShPelak.Border.Class = "TextBoxBorder";
            this.ShPelak.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.ShPelak.Location = new global::System.Drawing.Point(761, 66);
            this.ShPelak.MaxLength = 50;
            this.ShPelak.Name = "ShPelak";
            this.ShPelak.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.ShPelak.Size = new global::System.Drawing.Size(168, 20);
            this.ShPelak.TabIndex = 8;
            this.ShPelak.TypeAll = global::fensaro.TypeAll.String;
            this.ShPelak.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX22
            // 
            this.labelX22.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX22.AutoSize = true;
            this.labelX22.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX22.Location = new global::System.Drawing.Point(935, 67);
            this.labelX22.Name = "labelX22";
            this.labelX22.Size = new global::System.Drawing.Size(80, 15);
            this.labelX22.TabIndex = 270;
            this.labelX22.Text = "شماره پلاک ثبتی";
            // 
            // labelX23
            // 
            this.labelX23.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX23.AutoSize = true;
            this.labelX23.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX23.Location = new global::System.Drawing.Point(435, 67);
            this.labelX23.Name = "labelX23";
            this.labelX23.Size = new global::System.Drawing.Size(27, 15);
            this.labelX23.TabIndex = 271;
            this.labelX23.Text = "بخش";
            // 
            // TMasahat
            // 
            this.TMasahat.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TMasahat.BackColor = global::System.Drawing.Color.White;
            this.TMasahat.Border.Class = "TextBoxBorder";
            this.TMasahat.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMasahat.Location = new global::System.Drawing.Point(618, 39);
            this.TMasahat.MaxLength = 9;
            this.TMasahat.Name = "TMasahat";
            this.TMasahat.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TMasahat.ShortcutsEnabled = false;
            this.TMasahat.Size = new global::System.Drawing.Size(92, 20);
            this.TMasahat.TabIndex = 5;
            this.TMasahat.TypeAll = global::fensaro.TypeAll.String;
            this.TMasahat.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMasahat.WatermarkText = "مترمربع";
            this.TMasahat.KeyPress += new global::System.Windows.Forms.KeyPressEventHandler(this.TMasahat_KeyPress);
            // 
            // labelX4
            // 
            this.labelX4.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX4.Location = new global::System.Drawing.Point(716, 40);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new global::System.Drawing.Size(39, 15);
            this.labelX4.TabIndex = 209;
            this.labelX4.Text = "مساحت";
            // 
            // BSanad
            // 
            this.BSanad.AccessibleRole = global::System.Windows.Forms.AccessibleRole.PushButton;
            this.BSanad.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.BSanad.ColorTable = global::DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.BSanad.Font = new global::System.Drawing.Font("Tahoma", 8.25F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BSanad.ImagePosition = global::DevComponents.DotNetBar.eImagePosition.Right;
            this.BSanad.Location = new global::System.Drawing.Point(21, 90);
            this.BSanad.Name = "BSanad";
            this.BSanad.Size = new global::System.Drawing.Size(117, 20);
            this.BSanad.TabIndex = 208;
            this.BSanad.Text = "اطلاعات سند";
            this.BSanad.Click += new global::System.EventHandler(this.buttonX1_Click);
            // 
            // BChah
            // 
            this.BChah.AccessibleRole = global::System.Windows.Forms.AccessibleRole.PushButton;
            this.BChah.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.BChah.ColorTable = global::DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.BChah.Font = new global::System.Drawing.Font("Tahoma", 8.25F, global::System.Drawing.FontStyle.Regular, global::System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BChah.ImagePosition = global::DevComponents.DotNetBar.eImagePosition.Right;
            this.BChah.Location = new global::System.Drawing.Point(21, 64);
            this.BChah.Name = "BChah";
            this.BChah.Size = new global::System.Drawing.Size(117, 20);
            this.BChah.TabIndex = 207;
            this.BChah.Text = "مشخصات چاه";
            this.BChah.Click += new global::System.EventHandler(this.ButtonX5_Click);
            // 
            // TSharh
            // 
            this.TSharh.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TSharh.BackColor = global::System.Drawing.Color.White;
            this.TSharh.Border.Class = "TextBoxBorder";
            this.TSharh.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharh.Location = new global::System.Drawing.Point(761, 38);
            this.TSharh.MaxLength = 200;
            this.TSharh.Name = "TSharh";
            this.TSharh.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TSharh.Size = new global::System.Drawing.Size(203, 20);
            this.TSharh.TabIndex = 4;
            this.TSharh.TypeAll = global::fensaro.TypeAll.String;
            this.TSharh.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TNoeZamin
            // 
            this.TNoeZamin.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TNoeZamin.BackColor = global::System.Drawing.Color.LemonChiffon;
            this.TNoeZamin.Border.Class = "TextBoxBorder";
            this.TNoeZamin.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNoeZamin.Location = new global::System.Drawing.Point(21, 12);
            this.TNoeZamin.MaxLength = 200;
            this.TNoeZamin.Name = "TNoeZamin";
            this.TNoeZamin.NoeEjbariAll = global::fensaro.NoeEjbariAll.AllNotJustEjbari;
            this.TNoeZamin.Size = new global::System.Drawing.Size(137, 20);
            this.TNoeZamin.TabIndex = 3;
            this.TNoeZamin.TypeAll = global::fensaro.TypeAll.String;
            this.TNoeZamin.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNoeZamin.WatermarkText = "انتخاب با F1";
            this.TNoeZamin.KeyDown += new global::System.Windows.Forms.KeyEventHandler(this.TNoeZamin_KeyDown);
            this.TNoeZamin.Leave += new global::System.EventHandler(this.TNoeZamin_Leave);
            this.TNoeZamin.KeyUp += new global::System.Windows.Forms.KeyEventHandler(this.TNoeZamin_KeyUp);
            // 
            // TKarbari
            // 
            this.TKarbari.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TKarbari.BackColor = global::System.Drawing.Color.White;
            this.TKarbari.Border.Class = "TextBoxBorder";
            this.TKarbari.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TKarbari.Location = new global::System.Drawing.Point(21, 38);
            this.TKarbari.MaxLength = 200;
            this.TKarbari.Name = "TKarbari";
            this.TKarbari.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TKarbari.Size = new global::System.Drawing.Size(137, 20);
            this.TKarbari.TabIndex = 7;
            this.TKarbari.TypeAll = global::fensaro.TypeAll.String;
            this.TKarbari.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TKarbari.WatermarkText = "انتخاب با F1";
            this.TKarbari.KeyDown += new global::System.Windows.Forms.KeyEventHandler(this.TKarbari_KeyDown);
            this.TKarbari.Leave += new global::System.EventHandler(this.TKarbari_Leave);
            this.TKarbari.KeyUp += new global::System.Windows.Forms.KeyEventHandler(this.TKarbari_KeyUp);
            // 
            // labelX16
            // 
            this.labelX16.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX16.AutoSize = true;
            this.labelX16.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX16.Location = new global::System.Drawing.Point(991, 39);
            this.labelX16.Name = "labelX16";
            this.labelX16.Size = new global::System.Drawing.Size(24, 15);
            this.labelX16.TabIndex = 199;
            this.labelX16.Text = "شرح";
            // 
            // labelX15
            // 
            this.labelX15.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX15.Location = new global::System.Drawing.Point(577, 39);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new global::System.Drawing.Size(27, 15);
            this.labelX15.TabIndex = 198;
            this.labelX15.Text = "آدرس";
            // 
            // labelX14
            // 
            this.labelX14.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX14.AutoSize = true;
            this.labelX14.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX14.Location = new global::System.Drawing.Point(174, 39);
            this.labelX14.Name = "labelX14";
            this.labelX14.Size = new global::System.Drawing.Size(31, 15);
            this.labelX14.TabIndex = 197;
            this.labelX14.Text = "کاربری";
            // 
            // ChSanad
            // 
            this.ChSanad.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.ChSanad.AutoSize = true;
            this.ChSanad.BackColor = global::System.Drawing.Color.Transparent;
            this.ChSanad.Enabled = false;
            this.ChSanad.Location = new global::System.Drawing.Point(144, 93);
            this.ChSanad.Name = "ChSanad";
            this.ChSanad.RightToLeft = global::System.Windows.Forms.RightToLeft.Yes;
            this.ChSanad.Size = new global::System.Drawing.Size(61, 15);
            this.ChSanad.TabIndex = 196;
            this.ChSanad.Text = "سند دارد";
            this.ChSanad.CheckedChanged += new global::System.EventHandler(this.ChSanad_CheckedChanged);
            // 
            // labelX7
            // 
            this.labelX7.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX7.Location = new global::System.Drawing.Point(164, 13);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new global::System.Drawing.Size(41, 15);
            this.labelX7.TabIndex = 191;
            this.labelX7.Text = "نوع زمین";
            // 
            // TCodeMelli
            // 
            this.TCodeMelli.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TCodeMelli.BackColor = global::System.Drawing.Color.LemonChiffon;
            this.TCodeMelli.Border.Class = "TextBoxBorder";
            this.TCodeMelli.Enabled = false;
            this.TCodeMelli.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TCodeMelli.Location = new global::System.Drawing.Point(211, 12);
            this.TCodeMelli.MaxLength = 10;
            this.TCodeMelli.Name = "TCodeMelli";
            this.TCodeMelli.NoeEjbariAll = global::fensaro.NoeEjbariAll.AllNotJustEjbari;
            this.TCodeMelli.Size = new global::System.Drawing.Size(137, 20);
            this.TCodeMelli.TabIndex = 189;
            this.TCodeMelli.TypeAll = global::fensaro.TypeAll.String;
            this.TCodeMelli.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TCodeMelli.TextChanged += new global::System.EventHandler(this.TCodeMelli_TextChanged);
            // 
            // Chchah
            // 
            this.Chchah.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.Chchah.AutoSize = true;
            this.Chchah.BackColor = global::System.Drawing.Color.Transparent;
            this.Chchah.Enabled = false;
            this.Chchah.Location = new global::System.Drawing.Point(145, 67);
            this.Chchah.Name = "Chchah";
            this.Chchah.RightToLeft = global::System.Windows.Forms.RightToLeft.Yes;
            this.Chchah.Size = new global::System.Drawing.Size(60, 15);
            this.Chchah.TabIndex = 190;
            this.Chchah.Text = " چاه دارد";
            this.Chchah.CheckValueChanged += new global::System.EventHandler(this.Chchah_CheckValueChanged);
            // 
            // TAddress
            // 
            this.TAddress.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TAddress.BackColor = global::System.Drawing.Color.White;
            this.TAddress.Border.Class = "TextBoxBorder";
            this.TAddress.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TAddress.Location = new global::System.Drawing.Point(211, 38);
            this.TAddress.MaxLength = 200;
            this.TAddress.Name = "TAddress";
            this.TAddress.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TAddress.Size = new global::System.Drawing.Size(347, 20);
            this.TAddress.TabIndex = 6;
            this.TAddress.TypeAll = global::fensaro.TypeAll.String;
            this.TAddress.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX6
            // 
            this.labelX6.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX6.Location = new global::System.Drawing.Point(354, 13);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new global::System.Drawing.Size(62, 15);
            this.labelX6.TabIndex = 188;
            this.labelX6.Text = "کد ملی مالک";
            // 
            // labelX3
            // 
            this.labelX3.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX3.Location = new global::System.Drawing.Point(761, 13);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new global::System.Drawing.Size(85, 15);
            this.labelX3.TabIndex = 185;
            this.labelX3.Text = "نام خانوادگی مالک";
            // 
            // LabelX2
            // 
            this.LabelX2.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.LabelX2.AutoSize = true;
            this.LabelX2.BackColor = global::System.Drawing.Color.Transparent;
            this.LabelX2.Location = new global::System.Drawing.Point(564, 13);
            this.LabelX2.Name = "LabelX2";
            this.LabelX2.Size = new global::System.Drawing.Size(40, 15);
            this.LabelX2.TabIndex = 183;
            this.LabelX2.Text = "نام مالک";
            // 
            // TLastName
            // 
            this.TLastName.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TLastName.BackColor = global::System.Drawing.Color.LemonChiffon;
            this.TLastName.Border.Class = "TextBoxBorder";
            this.TLastName.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TLastName.Location = new global::System.Drawing.Point(618, 12);
            this.TLastName.MaxLength = 150;
            this.TLastName.Name = "TLastName";
            this.TLastName.NoeEjbariAll = global::fensaro.NoeEjbariAll.AllNotJustEjbari;
            this.TLastName.Size = new global::System.Drawing.Size(137, 20);
            this.TLastName.TabIndex = 1;
            this.TLastName.TypeAll = global::fensaro.TypeAll.String;
            this.TLastName.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TLastName.WatermarkText = "انتخاب با F1";
            this.TLastName.KeyDown += new global::System.Windows.Forms.KeyEventHandler(this.TLastName_KeyDown);
            this.TLastName.Leave += new global::System.EventHandler(this.TLastName_Leave);
            this.TLastName.KeyUp += new global::System.Windows.Forms.KeyEventHandler(this.TLastName_KeyUp);
            // 
            // LabelX1
            // 
            this.LabelX1.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.LabelX1.AutoSize = true;
            this.LabelX1.BackColor = global::System.Drawing.Color.Transparent;
            this.LabelX1.Location = new global::System.Drawing.Point(1002, 13);
            this.LabelX1.Name = "LabelX1";
            this.LabelX1.Size = new global::System.Drawing.Size(13, 15);
            this.LabelX1.TabIndex = 181;
            this.LabelX1.Text = "کد";
            // 
            // TId
            // 
            this.TId.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TId.BackColor = global::System.Drawing.Color.White;
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId.Location = new global::System.Drawing.Point(856, 12);
            this.TId.MaxLength = 9;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TId.ShortcutsEnabled = false;
            this.TId.Size = new global::System.Drawing.Size(108, 20);
            this.TId.TabIndex = 0;
            this.TId.TypeAll = global::fensaro.TypeAll.JustNumbers;
            this.TId.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId.TextChanged += new global::System.EventHandler(this.TId_TextChanged);
            // 
            // TName
            // 
            this.TName.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TName.BackColor = global::System.Drawing.Color.LemonChiffon;
            this.TName.Border.Class = "TextBoxBorder";
            this.TName.Enabled = false;
            this.TName.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TName.Location = new global::System.Drawing.Point(421, 11);
            this.TName.MaxLength = 150;
            this.TName.Name = "TName";
            this.TName.NoeEjbariAll = global::fensaro.NoeEjbariAll.AllNotJustEjbari;
            this.TName.Size = new global::System.Drawing.Size(137, 20);
            this.TName.TabIndex = 186;
            this.TName.TypeAll = global::fensaro.TypeAll.String;
            this.TName.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // tabItem1
            // 
            this.tabItem1.AttachedControl = this.tabControlPanel1;
            this.tabItem1.Name = "tabItem1";
            this.tabItem1.Text = "مشخصات ";
            // 
            // tabControlPanel2
            // 
            this.tabControlPanel2.Controls.Add(this.TGharb);
            this.tabControlPanel2.Controls.Add(this.TJonub);
            this.tabControlPanel2.Controls.Add(this.TShomal);
            this.tabControlPanel2.Controls.Add(this.TSharg);
            this.tabControlPanel2.Controls.Add(this.labelX12);
            this.tabControlPanel2.Controls.Add(this.labelX10);
            this.tabControlPanel2.Controls.Add(this.labelX9);
            this.tabControlPanel2.Controls.Add(this.labelX8);
            this.tabControlPanel2.Controls.Add(this.TNameZirBoluk);
            this.tabControlPanel2.Controls.Add(this.TNameBoluk);
            this.tabControlPanel2.Controls.Add(this.TIdboluk);
            this.tabControlPanel2.Controls.Add(this.labelX27);
            this.tabControlPanel2.Controls.Add(this.TIdZirBoluk);
            this.tabControlPanel2.Controls.Add(this.labelX28);
            this.tabControlPanel2.Dock = global::System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel2.Location = new global::System.Drawing.Point(0, 26);
            this.tabControlPanel2.Name = "tabControlPanel2";
            this.tabControlPanel2.Padding = new global::System.Windows.Forms.Padding(1, 1, 1, 1);
            this.tabControlPanel2.Size = new global::System.Drawing.Size(1020, 121);
            // 
            // 
            // 
            this.tabControlPanel2.Style.BackColor1.Color = global::System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel2.Style.BackColor2.Color = global::System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel2.Style.Border = global::DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel2.Style.BorderColor.Color = global::System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel2.Style.BorderSide = ((global::DevComponents.DotNetBar.eBorderSide)(((global::DevComponents.DotNetBar.eBorderSide.Left | global::DevComponents.DotNetBar.eBorderSide.Right) | global::DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel2.Style.GradientAngle = 90;
            this.tabControlPanel2.TabIndex = 2;
            this.tabControlPanel2.TabItem = this.tabItem2;
            // 
            // TGharb
            // 
            this.TGharb.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TGharb.BackColor = global::System.Drawing.Color.White;
            this.TGharb.Border.Class = "TextBoxBorder";
            this.TGharb.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TGharb.Location = new global::System.Drawing.Point(116, 91);
            this.TGharb.MaxLength = 200;
            this.TGharb.Name = "TGharb";
            this.TGharb.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TGharb.Size = new global::System.Drawing.Size(347, 20);
            this.TGharb.TabIndex = 21;
            this.TGharb.TypeAll = global::fensaro.TypeAll.String;
            this.TGharb.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TGharb.KeyDown += new global::System.Windows.Forms.KeyEventHandler(this.TGharb_KeyDown);
            // 
            // TJonub
            // 
            this.TJonub.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TJonub.BackColor = global::System.Drawing.Color.White;
            this.TJonub.Border.Class = "TextBoxBorder";
            this.TJonub.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TJonub.Location = new global::System.Drawing.Point(116, 65);
            this.TJonub.MaxLength = 200;
            this.TJonub.Name = "TJonub";
            this.TJonub.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TJonub.Size = new global::System.Drawing.Size(347, 20);
            this.TJonub.TabIndex = 19;
            this.TJonub.TypeAll = global::fensaro.TypeAll.String;
            this.TJonub.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TShomal
            // 
            this.TShomal.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TShomal.BackColor = global::System.Drawing.Color.White;
            this.TShomal.Border.Class = "TextBoxBorder";
            this.TShomal.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TShomal.Location = new global::System.Drawing.Point(523, 65);
            this.TShomal.MaxLength = 200;
            this.TShomal.Name = "TShomal";
            this.TShomal.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TShomal.Size = new global::System.Drawing.Size(346, 20);
            this.TShomal.TabIndex = 18;
            this.TShomal.TypeAll = global::fensaro.TypeAll.String;
            this.TShomal.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TSharg
            // 
            this.TSharg.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TSharg.BackColor = global::System.Drawing.Color.White;
            this.TSharg.Border.Class = "TextBoxBorder";
            this.TSharg.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharg.Location = new global::System.Drawing.Point(522, 91);
            this.TSharg.MaxLength = 200;
            this.TSharg.Name = "TSharg";
            this.TSharg.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TSharg.Size = new global::System.Drawing.Size(347, 20);
            this.TSharg.TabIndex = 20;
            this.TSharg.TypeAll = global::fensaro.TypeAll.String;
            this.TSharg.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX12
            // 
            this.labelX12.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX12.AutoSize = true;
            this.labelX12.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX12.Location = new global::System.Drawing.Point(487, 92);
            this.labelX12.Name = "labelX12";
            this.labelX12.Size = new global::System.Drawing.Size(22, 15);
            this.labelX12.TabIndex = 203;
            this.labelX12.Text = "غرب";
            // 
            // labelX10
            // 
            this.labelX10.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX10.AutoSize = true;
            this.labelX10.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX10.Location = new global::System.Drawing.Point(877, 92);
            this.labelX10.Name = "labelX10";
            this.labelX10.Size = new global::System.Drawing.Size(27, 15);
            this.labelX10.TabIndex = 202;
            this.labelX10.Text = "شرق";
            // 
            // labelX9
            // 
            this.labelX9.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX9.Location = new global::System.Drawing.Point(482, 66);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new global::System.Drawing.Size(27, 15);
            this.labelX9.TabIndex = 201;
            this.labelX9.Text = "جنوب";
            // 
            // labelX8
            // 
            this.labelX8.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX8.Location = new global::System.Drawing.Point(875, 66);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new global::System.Drawing.Size(29, 15);
            this.labelX8.TabIndex = 200;
            this.labelX8.Text = "شمال";
            // 
            // TNameZirBoluk
            // 
            this.TNameZirBoluk.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TNameZirBoluk.BackColor = global::System.Drawing.Color.White;
            this.TNameZirBoluk.Border.Class = "TextBoxBorder";
            this.TNameZirBoluk.Enabled = false;
            this.TNameZirBoluk.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNameZirBoluk.Location = new global::System.Drawing.Point(278, 10);
            this.TNameZirBoluk.MaxLength = 3;
            this.TNameZirBoluk.Name = "TNameZirBoluk";
            this.TNameZirBoluk.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TNameZirBoluk.Size = new global::System.Drawing.Size(350, 20);
            this.TNameZirBoluk.TabIndex = 19;
            this.TNameZirBoluk.TypeAll = global::fensaro.TypeAll.JustNumbers;
            this.TNameZirBoluk.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TNameBoluk
            // 
            this.TNameBoluk.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TNameBoluk.BackColor = global::System.Drawing.Color.White;
            this.TNameBoluk.Border.Class = "TextBoxBorder";
            this.TNameBoluk.Enabled = false;
            this.TNameBoluk.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNameBoluk.Location = new global::System.Drawing.Point(278, 37);
            this.TNameBoluk.MaxLength = 3;
            this.TNameBoluk.Name = "TNameBoluk";
            this.TNameBoluk.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TNameBoluk.Size = new global::System.Drawing.Size(350, 20);
            this.TNameBoluk.TabIndex = 18;
            this.TNameBoluk.TypeAll = global::fensaro.TypeAll.JustNumbers;
            this.TNameBoluk.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TIdboluk
            // 
            this.TIdboluk.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TIdboluk.BackColor = global::System.Drawing.Color.White;
            this.TIdboluk.Border.Class = "TextBoxBorder";
            this.TIdboluk.Enabled = false;
            this.TIdboluk.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdboluk.Location = new global::System.Drawing.Point(626, 37);
            this.TIdboluk.MaxLength = 3;
            this.TIdboluk.Name = "TIdboluk";
            this.TIdboluk.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TIdboluk.Size = new global::System.Drawing.Size(73, 20);
            this.TIdboluk.TabIndex = 17;
            this.TIdboluk.TypeAll = global::fensaro.TypeAll.JustNumbers;
            this.TIdboluk.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdboluk.KeyUp += new global::System.Windows.Forms.KeyEventHandler(this.TIdboluk_KeyUp);
            // 
            // labelX27
            // 
            this.labelX27.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX27.AutoSize = true;
            this.labelX27.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX27.Location = new global::System.Drawing.Point(705, 11);
            this.labelX27.Name = "labelX27";
            this.labelX27.Size = new global::System.Drawing.Size(38, 15);
            this.labelX27.TabIndex = 16;
            this.labelX27.Text = "زیر بلوک";
            // 
            // TIdZirBoluk
            // 
            this.TIdZirBoluk.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.TIdZirBoluk.BackColor = global::System.Drawing.Color.White;
            this.TIdZirBoluk.Border.Class = "TextBoxBorder";
            this.TIdZirBoluk.FocusHighlightColor = global::System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdZirBoluk.Location = new global::System.Drawing.Point(626, 10);
            this.TIdZirBoluk.MaxLength = 3;
            this.TIdZirBoluk.Name = "TIdZirBoluk";
            this.TIdZirBoluk.NoeEjbariAll = global::fensaro.NoeEjbariAll.JustHoroof;
            this.TIdZirBoluk.Size = new global::System.Drawing.Size(73, 20);
            this.TIdZirBoluk.TabIndex = 15;
            this.TIdZirBoluk.TypeAll = global::fensaro.TypeAll.String;
            this.TIdZirBoluk.WatermarkBehavior = global::DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdZirBoluk.WatermarkText = "انتخاب با F1";
            this.TIdZirBoluk.KeyDown += new global::System.Windows.Forms.KeyEventHandler(this.TIdZirBoluk_KeyDown);
            this.TIdZirBoluk.Leave += new global::System.EventHandler(this.TIdZirBoluk_Leave);
            this.TIdZirBoluk.KeyUp += new global::System.Windows.Forms.KeyEventHandler(this.TIdZirBoluk_KeyUp);
            // 
            // labelX28
            // 
            this.labelX28.Anchor = ((global::System.Windows.Forms.AnchorStyles)(global::System.Windows.Forms.AnchorStyles.None));
            this.labelX28.AutoSize = true;
            this.labelX28.BackColor = global::System.Drawing.Color.Transparent;
            this.labelX28.Location = new global::System.Drawing.Point(719, 42);
            this.labelX28.Name = "labelX28";
            this.labelX28.Size = new global::System.Drawing.Size(24, 15);
            this.labelX28.TabIndex = 13;
            this.labelX28.Text = "بلوک";
            // 
            // tabItem2
            // 
            this.tabItem2.AttachedControl = this.tabControlPanel2;
            this.tabItem2.Name = "tabItem2";
            this.tabItem2.Text = "سایر";
            // 
            // BindingNavigator1
            // 
            this.BindingNavigator1.AddNewItem = null;
            this.BindingNavigator1.CountItem = null;
            this.BindingNavigator1.DeleteItem = null;
            this.BindingNavigator1.GripStyle = global::System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.BindingNavigator1.Items.AddRange(new global::System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
            this.SaveButton,
            this.EditButton,
            this.DeleteButton,
            this.NewButton,
            this.PrintToolStripButton,
            this.ExportExcel,
            this.toolStripButton1,
            this.BindingNavigatorSeparator1,
            this.HelpToolStripButton,
            this.toolStripSeparator});
            this.BindingNavigator1.Location = new global::System.Drawing.Point(0, 0);
            this.BindingNavigator1.MoveFirstItem = null;
            this.BindingNavigator1.MoveLastItem = null;
            this.BindingNavigator1.MoveNextItem = null;
            this.BindingNavigator1.MovePreviousItem = null;
            this.BindingNavigator1.Name = "BindingNavigator1";
            this.BindingNavigator1.PositionItem = null;
            this.BindingNavigator1.RightToLeft = global::System.Windows.Forms.RightToLeft.No;
            this.BindingNavigator1.Size = new global::System.Drawing.Size(1020, 25);
            this.BindingNavigator1.TabIndex = 34;
            this.BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new global::System.Drawing.Size(6, 25);
            // 
            // SaveButton
            // 
            this.SaveButton.DisplayStyle = global::System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.SaveButton.Image = (global::System.Drawing.Image)(resources.GetObject("SaveButton.Image"));
            this.SaveButton.ImageTransparentColor = global::System.Drawing.Color.Magenta;
            this.SaveButton.Name = "SaveButton";
            this.SaveButton.Size = new global::System.Drawing.Size(23, 22);
            this.SaveButton.Text = "&ثبت - F4";
            this.SaveButton.Click += new global::System.EventHandler(this.SaveButton_Click);
            // 
            // EditButton
            // 
            this.EditButton.DisplayStyle = global::System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.EditButton.Image = (global::System.Drawing.Image)(resources.GetObject("EditButton.Image"));
            this.EditButton.ImageTransparentColor = global::System.Drawing.Color.Magenta;
            this.EditButton.Name = "EditButton";
            this.EditButton.Size = new global::System.Drawing.Size(23, 22);
            this.EditButton.Text = "اصلاح - F8";
            this.EditButton.Click += new global::System.EventHandler(this.EditButton_Click);
            // 
            // DeleteButton
            // 
            this.DeleteButton.DisplayStyle = global::System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.DeleteButton.Image = (global::System.Drawing.Image)(resources.GetObject("DeleteButton.Image"));
            this.DeleteButton.ImageTransparentColor = global::System.Drawing.Color.Magenta;
            this.DeleteButton.Name = "DeleteButton";
            this.DeleteButton.Size = new global::System.Drawing.Size(23, 22);
            this.DeleteButton.Text = "&حذف - F5";
            this.DeleteButton.Click += new global::System.EventHandler(this.DeleteButton_Click);
            // 
            // NewButton
            // 
            this.NewButton.DisplayStyle = global::System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.NewButton.Image = (global::System.Drawing.Image)(resources.GetObject("NewButton.Image"));
            this.NewButton.ImageTransparentColor = global::System.Drawing.Color.Magenta;
            this.NewButton.Name = "NewButton";
            this.NewButton.Size = new global::System.Drawing.Size(23, 22);
            this.NewButton.Text = "&جدید - F2";
            this.NewButton.Click += new global::System.EventHandler(this.NewButton_Click);
            // 
            // PrintToolStripButton
            // 
            this.PrintToolStripButton.DisplayStyle = global::System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.PrintToolStripButton.Image = (global::System.Drawing.Image)(resources.GetObject("PrintToolStripButton.Image"));
            this.PrintToolStripButton.ImageTransparentColor = global::System.Drawing.Color.Magenta;
            this.PrintToolStripButton.Name = "PrintToolStripButton";
            this.PrintToolStripButton.Size = new global::System.Drawing.Size(23, 22);
            this.PrintToolStripButton.Text = "&چاپ - F6";
            this.PrintToolStripButton.Visible = false;
            // 
            // ExportExcel
            // 
            this.ExportExcel.DisplayStyle = global::System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ExportExcel.Image = global::Bravara.Properties.Resources.Export_Excel32;
            this.ExportExcel.ImageTransparentColor = global::System.Drawing.Color.Magenta;
            this.ExportExcel.Name = "ExportExcel";
            this.ExportExcel.Size = new global::System.Drawing.Size(23, 22);
            this.ExportExcel.Text = "ارسال به ایکسل";
            this.ExportExcel.Click += new global::System.EventHandler(this.ExportExcel_Click);
            // 
            // toolStripButton1
            // 
            this.toolStripButton1.DisplayStyle = global::System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton1.Image = global::Bravara.Properties.Resources.ToolStripButton10_Image;
            this.toolStripButton1.ImageTransparentColor = global::System.Drawing.Color.Magenta;
            this.toolStripButton1.Name = "toolStripButton1";
            this.toolStripButton1.Size = new global::System.Drawing.Size(23, 22);
            this.toolStripButton1.Text = "پیوست مدارک";
            this.toolStripButton1.Click += new global::System.EventHandler(this.toolStripButton1_Click);
            // 
            // BindingNavigatorSeparator1
            // 
            this.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1";
            this.BindingNavigatorSeparator1.Size = new global::System.Drawing.Size(6, 25);
            // 
            // HelpToolStripButton
            // 
            this.HelpToolStripButton.DisplayStyle = global::System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.HelpToolStripButton.Image = (global::System.Drawing.Image)(resources.GetObject("HelpToolStripButton.Image"));
            this.HelpToolStripButton.ImageTransparentColor = global::System.Drawing.Color.Magenta;
            this.HelpToolStripButton.Name = "HelpToolStripButton";
            this.HelpToolStripButton.Size = new global::System.Drawing.Size(23, 22);
            this.HelpToolStripButton.Text = "راهنما";
            // 
            // toolStripSeparator
            // 
            this.toolStripSeparator.Name = "toolStripSeparator";
            this.toolStripSeparator.Size = new global::System.Drawing.Size(6, 25);
            // 
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                                                           زمین ها";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = global::Janus.Windows.Ribbon.Office2007ColorScheme.Default;
            this.OfficeFormAdorner1.Office2007CustomColor = global::System.Drawing.Color.Empty;
            // 
            // Frm_ER_Zamin
            // 
            this.AutoScaleDimensions = new global::System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoScroll = true;
            this.AutoSize = true;
            this.ClientSize = new global::System.Drawing.Size(1020, 650);
            this.Controls.Add(this.PanelEx1);
            this.Font = new global::System.Drawing.Font("Tahoma", 8F);
            this.FormBorderStyle = global::System.Windows.Forms.FormBorderStyle.None;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MaximumSize = new global::System.Drawing.Size(1020, 650);
            this.MinimizeBox = false;
            this.MinimumSize = new global::System.Drawing.Size(1020, 650);
            this.Name = "Frm_ER_Zamin";
            this.RightToLeft = global::System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = global::System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Tag = "";
            this.Text = "زمین ها";
            this.Shown += new global::System.EventHandler(this.Form_ER_Zamin_Shown);
            this.KeyDown += new global::System.Windows.Forms.KeyEventHandler(this.Form_ER_Zamin_KeyDown);
            this.VisibleChanged += new global::System.EventHandler(this.Form_ER_Zamin_VisibleChanged);
            this.FormClosing += new global::System.Windows.Forms.FormClosingEventHandler(this.Form_ER_Zamin_FormClosing);
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((global::System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)(this.tabControl1)).EndInit();
            this.tabControl1.ResumeLayout(false);
            this.tabControlPanel1.ResumeLayout(false);
            this.tabControlPanel1.PerformLayout();
            this.tabControlPanel2.ResumeLayout(false);
            this.tabControlPanel2.PerformLayout();
            ((global::System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            ((global::System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
