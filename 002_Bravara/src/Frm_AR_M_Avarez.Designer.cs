namespace Bravara
{
    partial class Frm_AR_M_Avarez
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

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_M_Avarez));
            Janus.Windows.GridEX.GridEXLayout DgNahve_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.tab1 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.tabControl2 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel3 = new DevComponents.DotNetBar.TabControlPanel();
            this.ChSaken = new System.Windows.Forms.CheckBox();
            this.TId = new fensaro.TextboxX_fensaroAll();
            this.labelX11 = new DevComponents.DotNetBar.LabelX();
            this.CoMablagh = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.comboItem40 = new DevComponents.Editors.ComboItem();
            this.comboItem41 = new DevComponents.Editors.ComboItem();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.TSharh = new fensaro.TextboxX_fensaroAll();
            this.textboxX_fensaro3 = new fensaro.TextboxX_fensaroAll();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.TName = new fensaro.TextboxX_fensaroAll();
            this.LabelX1 = new DevComponents.DotNetBar.LabelX();
            this.TIdhesab = new fensaro.TextboxX_fensaroAll();
            this.tabItem3 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabControlPanel2 = new DevComponents.DotNetBar.TabControlPanel();
            this.DgNahve = new Janus.Windows.GridEX.GridEX();
            this.tabControl3 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel4 = new DevComponents.DotNetBar.TabControlPanel();
            this.TIdD = new fensaro.TextboxX_fensaroAll();
            this.labelX8 = new DevComponents.DotNetBar.LabelX();
            this.TSharhNahve = new fensaro.TextboxX_fensaroAll();
            this.TDateEtebar = new fensaro.TextboxX_fensaroAll();
            this.labelX6 = new DevComponents.DotNetBar.LabelX();
            this.TDateEjra = new fensaro.TextboxX_fensaroAll();
            this.labelX2 = new DevComponents.DotNetBar.LabelX();
            this.TDateSodur = new fensaro.TextboxX_fensaroAll();
            this.labelX7 = new DevComponents.DotNetBar.LabelX();
            this.BFormol = new DevComponents.DotNetBar.ButtonX();
            this.labelX18 = new DevComponents.DotNetBar.LabelX();
            this.CoMabnayemohasebe = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.comboItem5 = new DevComponents.Editors.ComboItem();
            this.comboItem6 = new DevComponents.Editors.ComboItem();
            this.comboItem7 = new DevComponents.Editors.ComboItem();
            this.comboItem1 = new DevComponents.Editors.ComboItem();
            this.comboItem2 = new DevComponents.Editors.ComboItem();
            this.lMablagh = new DevComponents.DotNetBar.LabelX();
            this.TmablaghSabet = new fensaro.TextboxX_fensaroAll();
            this.tabItem4 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabItem2 = new DevComponents.DotNetBar.TabItem(this.components);
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.SaveButton = new System.Windows.Forms.ToolStripButton();
            this.EditButton = new System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new System.Windows.Forms.ToolStripButton();
            this.NewButton = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.ExportExcelButton = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.TitleLabel = new System.Windows.Forms.ToolStripLabel();
            this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tab1)).BeginInit();
            this.tab1.SuspendLayout();
            this.tabControlPanel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).BeginInit();
            this.tabControl2.SuspendLayout();
            this.tabControlPanel3.SuspendLayout();
            this.tabControlPanel2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgNahve)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl3)).BeginInit();
            this.tabControl3.SuspendLayout();
            this.tabControlPanel4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            this.SuspendLayout();
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.tab1);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1020, 650);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 2;
            // 
            // tab1
            // 
            this.tab1.BackColor = System.Drawing.Color.Transparent;
            this.tab1.CanReorderTabs = false;
            this.tab1.Controls.Add(this.tabControlPanel1);
            this.tab1.Controls.Add(this.tabControlPanel2);
            this.tab1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tab1.Location = new System.Drawing.Point(0, 25);
            this.tab1.Name = "tab1";
            this.tab1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tab1.SelectedTabIndex = 0;
            this.tab1.Size = new System.Drawing.Size(1020, 625);
            this.tab1.TabIndex = 185;
            this.tab1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tab1.Tabs.Add(this.tabItem1);
            this.tab1.Tabs.Add(this.tabItem2);
            this.tab1.Text = "مشخصات مکان خصوصی";
            this.tab1.SelectedTabChanged += new DevComponents.DotNetBar.TabStrip.SelectedTabChangedEventHandler(this.tab1_SelectedTabChanged);
            // 
            // tabControlPanel1
            // 
            this.tabControlPanel1.Controls.Add(this.Dg);
            this.tabControlPanel1.Controls.Add(this.tabControl2);
            this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel1.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel1.Name = "tabControlPanel1";
            this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel1.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel1.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel1.Style.GradientAngle = 90;
            this.tabControlPanel1.TabIndex = 1;
            this.tabControlPanel1.TabItem = this.tabItem1;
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
            this.Dg.Location = new System.Drawing.Point(1, 1);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(1018, 494);
            this.Dg.TabIndex = 192;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg.DoubleClick += new System.EventHandler(this.Dg_DoubleClick);
            this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
            this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
            // 
            // tabControl2
            // 
            this.tabControl2.CanReorderTabs = false;
            this.tabControl2.Controls.Add(this.tabControlPanel3);
            this.tabControl2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl2.Location = new System.Drawing.Point(1, 495);
            this.tabControl2.Name = "tabControl2";
            this.tabControl2.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl2.SelectedTabIndex = 0;
            this.tabControl2.Size = new System.Drawing.Size(1018, 103);
            this.tabControl2.TabIndex = 197;
            this.tabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl2.Tabs.Add(this.tabItem3);
            this.tabControl2.TabsVisible = false;
            this.tabControl2.Text = "tabControl2";
            // 
            // tabControlPanel3
            // 
            this.tabControlPanel3.Controls.Add(this.ChSaken);
            this.tabControlPanel3.Controls.Add(this.TId);
            this.tabControlPanel3.Controls.Add(this.labelX11);
            this.tabControlPanel3.Controls.Add(this.CoMablagh);
            this.tabControlPanel3.Controls.Add(this.labelX3);
            this.tabControlPanel3.Controls.Add(this.TSharh);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro3);
            this.tabControlPanel3.Controls.Add(this.labelX5);
            this.tabControlPanel3.Controls.Add(this.TName);
            this.tabControlPanel3.Controls.Add(this.LabelX1);
            this.tabControlPanel3.Controls.Add(this.TIdhesab);
            this.tabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel3.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel3.Name = "tabControlPanel3";
            this.tabControlPanel3.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel3.Size = new System.Drawing.Size(1018, 77);
            this.tabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel3.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel3.Style.GradientAngle = 90;
            this.tabControlPanel3.TabIndex = 1;
            this.tabControlPanel3.TabItem = this.tabItem3;
            // 
            // ChSaken
            // 
            this.ChSaken.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken.AutoSize = true;
            this.ChSaken.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken.Location = new System.Drawing.Point(85, 13);
            this.ChSaken.Name = "ChSaken";
            this.ChSaken.Size = new System.Drawing.Size(81, 17);
            this.ChSaken.TabIndex = 223;
            this.ChSaken.Text = "ارزش افزوده";
            this.ChSaken.UseVisualStyleBackColor = false;
            // 
            // TId
            // 
            this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId.BackColor = System.Drawing.Color.White;
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.Enabled = false;
            this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId.Location = new System.Drawing.Point(922, 7);
            this.TId.MaxLength = 15;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TId.Size = new System.Drawing.Size(62, 20);
            this.TId.TabIndex = 222;
            this.TId.TypeAll = fensaro.TypeAll.Adad;
            this.TId.Visible = false;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
            // 
            // labelX11
            // 
            this.labelX11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX11.AutoSize = true;
            this.labelX11.BackColor = System.Drawing.Color.Transparent;
            this.labelX11.Location = new System.Drawing.Point(286, 11);
            this.labelX11.Name = "labelX11";
            this.labelX11.Size = new System.Drawing.Size(55, 15);
            this.labelX11.TabIndex = 221;
            this.labelX11.Text = "مبلغ عوارض";
            // 
            // CoMablagh
            // 
            this.CoMablagh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CoMablagh.DisplayMember = "Text";
            this.CoMablagh.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoMablagh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoMablagh.FormattingEnabled = true;
            this.CoMablagh.ItemHeight = 14;
            this.CoMablagh.Items.AddRange(new object[] {
            this.comboItem40,
            this.comboItem41});
            this.CoMablagh.Location = new System.Drawing.Point(172, 11);
            this.CoMablagh.Name = "CoMablagh";
            this.CoMablagh.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoMablagh.Size = new System.Drawing.Size(110, 20);
            this.CoMablagh.TabIndex = 2;
            this.CoMablagh.SelectedIndexChanged += new System.EventHandler(this.CoMablagh_SelectedIndexChanged);
            this.CoMablagh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoMablagh_KeyDown);
            // 
            // comboItem40
            // 
            this.comboItem40.Text = "مبلغ ثابت دارد";
            this.comboItem40.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem40.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem41
            // 
            this.comboItem41.Text = "محاسبه با فرمول";
            this.comboItem41.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem41.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX3
            // 
            this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(832, 63);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(24, 15);
            this.labelX3.TabIndex = 211;
            this.labelX3.Text = "شرح";
            // 
            // TSharh
            // 
            this.TSharh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh.BackColor = System.Drawing.Color.White;
            this.TSharh.Border.Class = "TextBoxBorder";
            this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh.Location = new System.Drawing.Point(172, 62);
            this.TSharh.MaxLength = 200;
            this.TSharh.Name = "TSharh";
            this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TSharh.Size = new System.Drawing.Size(630, 20);
            this.TSharh.TabIndex = 3;
            this.TSharh.TypeAll = fensaro.TypeAll.Harf;
            this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // textboxX_fensaro3
            // 
            this.textboxX_fensaro3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro3.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro3.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro3.Enabled = false;
            this.textboxX_fensaro3.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro3.Location = new System.Drawing.Point(172, 36);
            this.textboxX_fensaro3.MaxLength = 3;
            this.textboxX_fensaro3.Name = "textboxX_fensaro3";
            this.textboxX_fensaro3.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.textboxX_fensaro3.Size = new System.Drawing.Size(494, 20);
            this.textboxX_fensaro3.TabIndex = 209;
            this.textboxX_fensaro3.TypeAll = fensaro.TypeAll.Harf;
            this.textboxX_fensaro3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX5
            // 
            this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(807, 11);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(48, 15);
            this.labelX5.TabIndex = 208;
            this.labelX5.Text = "نام عوارض";
            // 
            // TName
            // 
            this.TName.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TName.BackColor = System.Drawing.Color.LemonChiffon;
            this.TName.Border.Class = "TextBoxBorder";
            this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TName.Location = new System.Drawing.Point(357, 10);
            this.TName.MaxLength = 200;
            this.TName.Name = "TName";
            this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TName.Size = new System.Drawing.Size(445, 20);
            this.TName.TabIndex = 1;
            this.TName.TypeAll = fensaro.TypeAll.Harf;
            this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // LabelX1
            // 
            this.LabelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.LabelX1.AutoSize = true;
            this.LabelX1.BackColor = System.Drawing.Color.Transparent;
            this.LabelX1.Location = new System.Drawing.Point(823, 37);
            this.LabelX1.Name = "LabelX1";
            this.LabelX1.Size = new System.Drawing.Size(33, 15);
            this.LabelX1.TabIndex = 204;
            this.LabelX1.Text = "حساب";
            // 
            // TIdhesab
            // 
            this.TIdhesab.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdhesab.BackColor = System.Drawing.Color.White;
            this.TIdhesab.Border.Class = "TextBoxBorder";
            this.TIdhesab.Enabled = false;
            this.TIdhesab.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TIdhesab.Location = new System.Drawing.Point(665, 36);
            this.TIdhesab.MaxLength = 3;
            this.TIdhesab.Name = "TIdhesab";
            this.TIdhesab.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TIdhesab.Size = new System.Drawing.Size(137, 20);
            this.TIdhesab.TabIndex = 205;
            this.TIdhesab.TypeAll = fensaro.TypeAll.Harf;
            this.TIdhesab.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdhesab.WatermarkText = "انتخاب با F1";
            // 
            // tabItem3
            // 
            this.tabItem3.AttachedControl = this.tabControlPanel3;
            this.tabItem3.Name = "tabItem3";
            this.tabItem3.Text = "معرفی عوارض";
            // 
            // tabItem1
            // 
            this.tabItem1.AttachedControl = this.tabControlPanel1;
            this.tabItem1.Name = "tabItem1";
            this.tabItem1.Text = "لیست عوارض";
            // 
            // tabControlPanel2
            // 
            this.tabControlPanel2.Controls.Add(this.DgNahve);
            this.tabControlPanel2.Controls.Add(this.tabControl3);
            this.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel2.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel2.Name = "tabControlPanel2";
            this.tabControlPanel2.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel2.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel2.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel2.Style.GradientAngle = 90;
            this.tabControlPanel2.TabIndex = 2;
            this.tabControlPanel2.TabItem = this.tabItem2;
            // 
            // DgNahve
            // 
            this.DgNahve.AlternatingColors = true;
            this.DgNahve.BackColor = System.Drawing.Color.WhiteSmoke;
            DgNahve_DesignTimeLayout.LayoutString = resources.GetString("DgNahve_DesignTimeLayout.LayoutString");
            this.DgNahve.DesignTimeLayout = DgNahve_DesignTimeLayout;
            this.DgNahve.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgNahve.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgNahve.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgNahve.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgNahve.GroupByBoxVisible = false;
            this.DgNahve.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgNahve.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgNahve.Location = new System.Drawing.Point(1, 1);
            this.DgNahve.Name = "DgNahve";
            this.DgNahve.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgNahve.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgNahve.ScrollBarWidth = 17;
            this.DgNahve.Size = new System.Drawing.Size(1018, 499);
            this.DgNahve.TabIndex = 193;
            this.DgNahve.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgNahve.MouseDown += new System.Windows.Forms.MouseEventHandler(this.DgNahve_MouseDown);
            this.DgNahve.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgNahve_KeyUp);
            // 
            // tabControl3
            // 
            this.tabControl3.CanReorderTabs = true;
            this.tabControl3.Controls.Add(this.tabControlPanel4);
            this.tabControl3.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl3.Location = new System.Drawing.Point(1, 500);
            this.tabControl3.Name = "tabControl3";
            this.tabControl3.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl3.SelectedTabIndex = 0;
            this.tabControl3.Size = new System.Drawing.Size(1018, 98);
            this.tabControl3.TabIndex = 202;
            this.tabControl3.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl3.Tabs.Add(this.tabItem4);
            this.tabControl3.TabsVisible = false;
            this.tabControl3.Text = "tabControl3";
            // 
            // tabControlPanel4
            // 
            this.tabControlPanel4.Controls.Add(this.TIdD);
            this.tabControlPanel4.Controls.Add(this.labelX8);
            this.tabControlPanel4.Controls.Add(this.TSharhNahve);
            this.tabControlPanel4.Controls.Add(this.TDateEtebar);
            this.tabControlPanel4.Controls.Add(this.labelX6);
            this.tabControlPanel4.Controls.Add(this.TDateEjra);
            this.tabControlPanel4.Controls.Add(this.labelX2);
            this.tabControlPanel4.Controls.Add(this.TDateSodur);
            this.tabControlPanel4.Controls.Add(this.labelX7);
            this.tabControlPanel4.Controls.Add(this.BFormol);
            this.tabControlPanel4.Controls.Add(this.labelX18);
            this.tabControlPanel4.Controls.Add(this.CoMabnayemohasebe);
            this.tabControlPanel4.Controls.Add(this.lMablagh);
            this.tabControlPanel4.Controls.Add(this.TmablaghSabet);
            this.tabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel4.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel4.Name = "tabControlPanel4";
            this.tabControlPanel4.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel4.Size = new System.Drawing.Size(1018, 72);
            this.tabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel4.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel4.Style.GradientAngle = 90;
            this.tabControlPanel4.TabIndex = 1;
            this.tabControlPanel4.TabItem = this.tabItem4;
            // 
            // TIdD
            // 
            this.TIdD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdD.BackColor = System.Drawing.Color.White;
            this.TIdD.Border.Class = "TextBoxBorder";
            this.TIdD.Enabled = false;
            this.TIdD.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TIdD.Location = new System.Drawing.Point(945, 21);
            this.TIdD.MaxLength = 15;
            this.TIdD.Name = "TIdD";
            this.TIdD.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TIdD.Size = new System.Drawing.Size(54, 20);
            this.TIdD.TabIndex = 237;
            this.TIdD.TypeAll = fensaro.TypeAll.Adad;
            this.TIdD.Visible = false;
            this.TIdD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdD.TextChanged += new System.EventHandler(this.TIdD_TextChanged);
            // 
            // labelX8
            // 
            this.labelX8.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.Location = new System.Drawing.Point(882, 54);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new System.Drawing.Size(24, 15);
            this.labelX8.TabIndex = 236;
            this.labelX8.Text = "شرح";
            // 
            // TSharhNahve
            // 
            this.TSharhNahve.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhNahve.BackColor = System.Drawing.Color.White;
            this.TSharhNahve.Border.Class = "TextBoxBorder";
            this.TSharhNahve.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharhNahve.Location = new System.Drawing.Point(125, 53);
            this.TSharhNahve.MaxLength = 200;
            this.TSharhNahve.Name = "TSharhNahve";
            this.TSharhNahve.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TSharhNahve.Size = new System.Drawing.Size(708, 20);
            this.TSharhNahve.TabIndex = 6;
            this.TSharhNahve.TypeAll = fensaro.TypeAll.Harf;
            this.TSharhNahve.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhNahve.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharhNahve_KeyDown);
            // 
            // TDateEtebar
            // 
            this.TDateEtebar.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateEtebar.BackColor = System.Drawing.Color.White;
            this.TDateEtebar.Border.Class = "TextBoxBorder";
            this.TDateEtebar.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDateEtebar.Location = new System.Drawing.Point(127, 1);
            this.TDateEtebar.MaxLength = 10;
            this.TDateEtebar.Name = "TDateEtebar";
            this.TDateEtebar.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TDateEtebar.Size = new System.Drawing.Size(94, 20);
            this.TDateEtebar.TabIndex = 3;
            this.TDateEtebar.TypeAll = fensaro.TypeAll.Tarikh;
            this.TDateEtebar.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX6
            // 
            this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(231, 2);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(50, 15);
            this.labelX6.TabIndex = 233;
            this.labelX6.Text = "تاریخ اعتبار";
            // 
            // TDateEjra
            // 
            this.TDateEjra.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateEjra.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateEjra.Border.Class = "TextBoxBorder";
            this.TDateEjra.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDateEjra.Location = new System.Drawing.Point(422, 0);
            this.TDateEjra.MaxLength = 10;
            this.TDateEjra.Name = "TDateEjra";
            this.TDateEjra.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDateEjra.Size = new System.Drawing.Size(94, 20);
            this.TDateEjra.TabIndex = 2;
            this.TDateEjra.TypeAll = fensaro.TypeAll.Tarikh;
            this.TDateEjra.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDateEjra.TextChanged += new System.EventHandler(this.TDateEjra_TextChanged);
            // 
            // labelX2
            // 
            this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX2.AutoSize = true;
            this.labelX2.BackColor = System.Drawing.Color.Transparent;
            this.labelX2.Location = new System.Drawing.Point(533, 1);
            this.labelX2.Name = "labelX2";
            this.labelX2.Size = new System.Drawing.Size(43, 15);
            this.labelX2.TabIndex = 231;
            this.labelX2.Text = "تاریخ اجرا";
            // 
            // TDateSodur
            // 
            this.TDateSodur.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateSodur.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateSodur.Border.Class = "TextBoxBorder";
            this.TDateSodur.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDateSodur.Location = new System.Drawing.Point(739, 1);
            this.TDateSodur.MaxLength = 10;
            this.TDateSodur.Name = "TDateSodur";
            this.TDateSodur.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDateSodur.Size = new System.Drawing.Size(94, 20);
            this.TDateSodur.TabIndex = 1;
            this.TDateSodur.TypeAll = fensaro.TypeAll.Tarikh;
            this.TDateSodur.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDateSodur.TextChanged += new System.EventHandler(this.TDateSodur_TextChanged);
            // 
            // labelX7
            // 
            this.labelX7.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(858, 2);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(48, 15);
            this.labelX7.TabIndex = 229;
            this.labelX7.Text = "تاریخ صدور";
            // 
            // BFormol
            // 
            this.BFormol.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BFormol.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BFormol.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.BFormol.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.BFormol.Location = new System.Drawing.Point(127, 27);
            this.BFormol.Name = "BFormol";
            this.BFormol.Size = new System.Drawing.Size(150, 20);
            this.BFormol.TabIndex = 88;
            this.BFormol.Text = "فرمول محاسباتی";
            this.BFormol.Click += new System.EventHandler(this.BFormol_Click);
            // 
            // labelX18
            // 
            this.labelX18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX18.AutoSize = true;
            this.labelX18.BackColor = System.Drawing.Color.Transparent;
            this.labelX18.Location = new System.Drawing.Point(840, 27);
            this.labelX18.Name = "labelX18";
            this.labelX18.Size = new System.Drawing.Size(67, 15);
            this.labelX18.TabIndex = 214;
            this.labelX18.Text = "مبنای محاسبه";
            // 
            // CoMabnayemohasebe
            // 
            this.CoMabnayemohasebe.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CoMabnayemohasebe.DisplayMember = "Text";
            this.CoMabnayemohasebe.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoMabnayemohasebe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoMabnayemohasebe.FormattingEnabled = true;
            this.CoMabnayemohasebe.ItemHeight = 14;
            this.CoMabnayemohasebe.Items.AddRange(new object[] {
            this.comboItem5,
            this.comboItem6,
            this.comboItem7,
            this.comboItem1,
            this.comboItem2});
            this.CoMabnayemohasebe.Location = new System.Drawing.Point(723, 27);
            this.CoMabnayemohasebe.Name = "CoMabnayemohasebe";
            this.CoMabnayemohasebe.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoMabnayemohasebe.Size = new System.Drawing.Size(110, 20);
            this.CoMabnayemohasebe.TabIndex = 4;
            this.CoMabnayemohasebe.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoMabnayemohasebe_KeyDown);
            // 
            // comboItem5
            // 
            this.comboItem5.Text = "روزانه";
            this.comboItem5.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem5.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem6
            // 
            this.comboItem6.Text = "ماهانه";
            this.comboItem6.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem6.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem7
            // 
            this.comboItem7.Text = "سالانه";
            this.comboItem7.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem7.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem1
            // 
            this.comboItem1.Text = "موردی";
            this.comboItem1.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem1.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem2
            // 
            this.comboItem2.Text = "فصلی";
            this.comboItem2.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem2.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // lMablagh
            // 
            this.lMablagh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.lMablagh.AutoSize = true;
            this.lMablagh.BackColor = System.Drawing.Color.Transparent;
            this.lMablagh.Location = new System.Drawing.Point(534, 26);
            this.lMablagh.Name = "lMablagh";
            this.lMablagh.Size = new System.Drawing.Size(44, 15);
            this.lMablagh.TabIndex = 211;
            this.lMablagh.Text = "مبلغ ثابت";
            // 
            // TmablaghSabet
            // 
            this.TmablaghSabet.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TmablaghSabet.BackColor = System.Drawing.Color.LemonChiffon;
            this.TmablaghSabet.Border.Class = "TextBoxBorder";
            this.TmablaghSabet.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TmablaghSabet.Location = new System.Drawing.Point(380, 26);
            this.TmablaghSabet.MaxLength = 15;
            this.TmablaghSabet.Name = "TmablaghSabet";
            this.TmablaghSabet.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TmablaghSabet.Size = new System.Drawing.Size(137, 20);
            this.TmablaghSabet.TabIndex = 5;
            this.TmablaghSabet.TypeAll = fensaro.TypeAll.Mablagh;
            this.TmablaghSabet.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // tabItem4
            // 
            this.tabItem4.AttachedControl = this.tabControlPanel4;
            this.tabItem4.Name = "tabItem4";
            this.tabItem4.Text = "نحوه محاسبه عوارض";
            // 
            // tabItem2
            // 
            this.tabItem2.AttachedControl = this.tabControlPanel2;
            this.tabItem2.Name = "tabItem2";
            this.tabItem2.Text = "نحوه محاسبه عوارض";
            // 
            // BindingNavigator1
            // 
            this.BindingNavigator1.AddNewItem = null;
            this.BindingNavigator1.CountItem = null;
            this.BindingNavigator1.DeleteItem = null;
            this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
            this.SaveButton,
            this.EditButton,
            this.DeleteButton,
            this.NewButton,
            this.PrintToolStripButton,
            this.ExportExcelButton,
            this.BindingNavigatorSeparator1,
            this.HelpToolStripButton,
            this.toolStripSeparator,
            this.TitleLabel});
            this.BindingNavigator1.Location = new System.Drawing.Point(0, 0);
            this.BindingNavigator1.MoveFirstItem = null;
            this.BindingNavigator1.MoveLastItem = null;
            this.BindingNavigator1.MoveNextItem = null;
            this.BindingNavigator1.MovePreviousItem = null;
            this.BindingNavigator1.Name = "BindingNavigator1";
            this.BindingNavigator1.PositionItem = null;
            this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.BindingNavigator1.Size = new System.Drawing.Size(1020, 25);
            this.BindingNavigator1.TabIndex = 34;
            this.BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // SaveButton
            // 
            this.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.SaveButton.Image = ((System.Drawing.Image)(resources.GetObject("SaveButton.Image")));
            this.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.SaveButton.Name = "SaveButton";
            this.SaveButton.Size = new System.Drawing.Size(23, 22);
            this.SaveButton.Text = "&ثبت - F4";
            this.SaveButton.Click += new System.EventHandler(this.SaveButton_Click);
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
            // TitleLabel
            // 
            this.TitleLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right;
            this.TitleLabel.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.TitleLabel.Name = "TitleLabel";
            this.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.TitleLabel.Size = new System.Drawing.Size(811, 22);
            this.TitleLabel.Text = resources.GetString("TitleLabel.Text");
            this.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                                           مدیریت عوارض";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Silver;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // Frm_AR_M_Avarez
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1020, 650);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MaximumSize = new System.Drawing.Size(1020, 650);
            this.MinimizeBox = false;
            this.MinimumSize = new System.Drawing.Size(1020, 650);
            this.Name = "Frm_AR_M_Avarez";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "مدیریت عوارض";
            this.Shown += new System.EventHandler(this.Frm_AR_M_Avarez_Shown);
            this.VisibleChanged += new System.EventHandler(this.Frm_AR_M_Avarez_VisibleChanged);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Frm_AR_M_Avarez_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Frm_AR_M_Avarez_KeyDown);
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tab1)).EndInit();
            this.tab1.ResumeLayout(false);
            this.tabControlPanel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).EndInit();
            this.tabControl2.ResumeLayout(false);
            this.tabControlPanel3.ResumeLayout(false);
            this.tabControlPanel3.PerformLayout();
            this.tabControlPanel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DgNahve)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl3)).EndInit();
            this.tabControl3.ResumeLayout(false);
            this.tabControlPanel4.ResumeLayout(false);
            this.tabControlPanel4.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal System.Windows.Forms.ToolStripButton SaveButton;
        internal System.Windows.Forms.ToolStripButton DeleteButton;
        internal System.Windows.Forms.ToolStripButton NewButton;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
        internal System.Windows.Forms.ToolStripButton EditButton;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
        private DevComponents.DotNetBar.TabItem tabItem1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel2;
        private DevComponents.DotNetBar.TabItem tabItem2;
        internal Janus.Windows.GridEX.GridEX Dg;
        internal Janus.Windows.GridEX.GridEX DgNahve;
        private DevComponents.DotNetBar.TabControl tabControl2;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel3;
        internal DevComponents.DotNetBar.LabelX labelX3;
        internal fensaro.TextboxX_fensaroAll TSharh;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro3;
        internal DevComponents.DotNetBar.LabelX labelX5;
        internal fensaro.TextboxX_fensaroAll TName;
        internal DevComponents.DotNetBar.LabelX LabelX1;
        internal fensaro.TextboxX_fensaroAll TIdhesab;
        private DevComponents.DotNetBar.TabItem tabItem3;
        private DevComponents.DotNetBar.TabControl tabControl3;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel4;
        internal DevComponents.DotNetBar.ButtonX BFormol;
        internal DevComponents.DotNetBar.LabelX labelX18;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx CoMabnayemohasebe;
        internal DevComponents.Editors.ComboItem comboItem5;
        internal DevComponents.Editors.ComboItem comboItem6;
        private DevComponents.Editors.ComboItem comboItem7;
        internal DevComponents.DotNetBar.LabelX lMablagh;
        internal fensaro.TextboxX_fensaroAll TmablaghSabet;
        private DevComponents.DotNetBar.TabItem tabItem4;
        internal DevComponents.DotNetBar.LabelX labelX11;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx CoMablagh;
        internal DevComponents.Editors.ComboItem comboItem40;
        internal DevComponents.Editors.ComboItem comboItem41;
        internal fensaro.TextboxX_fensaroAll TDateEtebar;
        internal DevComponents.DotNetBar.LabelX labelX6;
        internal fensaro.TextboxX_fensaroAll TDateEjra;
        internal DevComponents.DotNetBar.LabelX labelX2;
        internal fensaro.TextboxX_fensaroAll TDateSodur;
        internal DevComponents.DotNetBar.LabelX labelX7;
        internal DevComponents.DotNetBar.LabelX labelX8;
        internal fensaro.TextboxX_fensaroAll TSharhNahve;
        private System.Windows.Forms.ToolStripLabel TitleLabel;
        internal fensaro.TextboxX_fensaroAll TId;
        internal fensaro.TextboxX_fensaroAll TIdD;
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
        private System.Windows.Forms.ToolStripButton ExportExcelButton;
        public DevComponents.DotNetBar.TabControl tab1;
        private DevComponents.Editors.ComboItem comboItem1;
        private System.Windows.Forms.CheckBox ChSaken;
        private DevComponents.Editors.ComboItem comboItem2;
    }
}
