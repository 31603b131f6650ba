namespace Bravara
{
    partial class Frm_ER_Adavat1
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_ER_Adavat1));
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.ButtonX5 = new DevComponents.DotNetBar.ButtonX();
            this.TDeh = new fensaro.TextboxX_fensaroAll();
            this.LDeh = new DevComponents.DotNetBar.LabelX();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.tabControl1 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.TShomare3 = new fensaro.TextboxX_fensaroAll();
            this.TShomare2 = new fensaro.TextboxX_fensaroAll();
            this.TShomare1 = new fensaro.TextboxX_fensaroAll();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.TSharh = new fensaro.TextboxX_fensaroAll();
            this.CoSukht = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.ComboItem2 = new DevComponents.Editors.ComboItem();
            this.comboItem6 = new DevComponents.Editors.ComboItem();
            this.comboItem7 = new DevComponents.Editors.ComboItem();
            this.ComboItem3 = new DevComponents.Editors.ComboItem();
            this.comboItem1 = new DevComponents.Editors.ComboItem();
            this.comboItem4 = new DevComponents.Editors.ComboItem();
            this.comboItem5 = new DevComponents.Editors.ComboItem();
            this.labelX9 = new DevComponents.DotNetBar.LabelX();
            this.labelX8 = new DevComponents.DotNetBar.LabelX();
            this.TDate = new fensaro.TextboxX_fensaroAll();
            this.labelX4 = new DevComponents.DotNetBar.LabelX();
            this.labelX7 = new DevComponents.DotNetBar.LabelX();
            this.TNoe = new fensaro.TextboxX_fensaroAll();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.TCodeMelli = new fensaro.TextboxX_fensaroAll();
            this.labelX6 = new DevComponents.DotNetBar.LabelX();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.LabelX2 = new DevComponents.DotNetBar.LabelX();
            this.TLastName = new fensaro.TextboxX_fensaroAll();
            this.TName = new fensaro.TextboxX_fensaroAll();
            this.LabelX1 = new DevComponents.DotNetBar.LabelX();
            this.ChGheyreFaal = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.TId = new fensaro.TextboxX_fensaroAll();
            this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.SaveButton = new System.Windows.Forms.ToolStripButton();
            this.EditButton = new System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new System.Windows.Forms.ToolStripButton();
            this.NewButton = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.ExportExcelButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripButton1 = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl1)).BeginInit();
            this.tabControl1.SuspendLayout();
            this.tabControlPanel1.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.groupBox1.SuspendLayout();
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
            this.PanelEx1.Controls.Add(this.Dg);
            this.PanelEx1.Controls.Add(this.tabControl1);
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
            this.PanelEx1.TabIndex = 7;
            // 
            // ButtonX5
            // 
            this.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.ButtonX5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ButtonX5.BackColor = System.Drawing.Color.Transparent;
            this.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.ButtonX5.Image = ((System.Drawing.Image)(resources.GetObject("ButtonX5.Image")));
            this.ButtonX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top;
            this.ButtonX5.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.ButtonX5.Location = new System.Drawing.Point(528, 2);
            this.ButtonX5.Name = "ButtonX5";
            this.ButtonX5.Size = new System.Drawing.Size(22, 19);
            this.ButtonX5.TabIndex = 257;
            this.ButtonX5.Tooltip = "انتخاب دهیاری";
            this.ButtonX5.Click += new System.EventHandler(this.ButtonX5_Click);
            // 
            // TDeh
            // 
            this.TDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.TDeh.BackColor = System.Drawing.Color.White;
            this.TDeh.Border.Class = "TextBoxBorder";
            this.TDeh.Location = new System.Drawing.Point(553, 1);
            this.TDeh.MaxLength = 200;
            this.TDeh.Name = "TDeh";
            this.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TDeh.ReadOnly = true;
            this.TDeh.ShortcutsEnabled = false;
            this.TDeh.Size = new System.Drawing.Size(417, 20);
            this.TDeh.TabIndex = 256;
            this.TDeh.TypeAll = fensaro.TypeAll.Text;
            this.TDeh.WatermarkText = "انتخاب با F1";
            this.TDeh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TDeh_KeyDown);
            // 
            // LDeh
            // 
            this.LDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.LDeh.AutoSize = true;
            this.LDeh.BackColor = System.Drawing.Color.Transparent;
            this.LDeh.Location = new System.Drawing.Point(976, 2);
            this.LDeh.Name = "LDeh";
            this.LDeh.Size = new System.Drawing.Size(35, 15);
            this.LDeh.TabIndex = 255;
            this.LDeh.Text = "دهیاری";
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
            this.Dg.Location = new System.Drawing.Point(0, 25);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(1020, 478);
            this.Dg.TabIndex = 175;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
            this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
            // 
            // tabControl1
            // 
            this.tabControl1.BackColor = System.Drawing.Color.Transparent;
            this.tabControl1.CanReorderTabs = true;
            this.tabControl1.Controls.Add(this.tabControlPanel1);
            this.tabControl1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl1.Location = new System.Drawing.Point(0, 503);
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl1.SelectedTabIndex = 0;
            this.tabControl1.Size = new System.Drawing.Size(1020, 147);
            this.tabControl1.TabIndex = 188;
            this.tabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl1.Tabs.Add(this.tabItem1);
            this.tabControl1.TabsVisible = false;
            this.tabControl1.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel1
            // 
            this.tabControlPanel1.Controls.Add(this.groupBox2);
            this.tabControlPanel1.Controls.Add(this.groupBox1);
            this.tabControlPanel1.Controls.Add(this.LabelX1);
            this.tabControlPanel1.Controls.Add(this.ChGheyreFaal);
            this.tabControlPanel1.Controls.Add(this.TId);
            this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel1.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel1.Name = "tabControlPanel1";
            this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel1.Size = new System.Drawing.Size(1020, 121);
            this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel1.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel1.Style.GradientAngle = 90;
            this.tabControlPanel1.TabIndex = 1;
            this.tabControlPanel1.TabItem = this.tabItem1;
            // 
            // groupBox2
            // 
            this.groupBox2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.groupBox2.BackColor = System.Drawing.Color.Transparent;
            this.groupBox2.Controls.Add(this.TShomare3);
            this.groupBox2.Controls.Add(this.TShomare2);
            this.groupBox2.Controls.Add(this.TShomare1);
            this.groupBox2.Controls.Add(this.labelX5);
            this.groupBox2.Controls.Add(this.TSharh);
            this.groupBox2.Controls.Add(this.CoSukht);
            this.groupBox2.Controls.Add(this.labelX9);
            this.groupBox2.Controls.Add(this.labelX8);
            this.groupBox2.Controls.Add(this.TDate);
            this.groupBox2.Controls.Add(this.labelX4);
            this.groupBox2.Controls.Add(this.labelX7);
            this.groupBox2.Controls.Add(this.TNoe);
            this.groupBox2.Location = new System.Drawing.Point(31, 47);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(780, 67);
            this.groupBox2.TabIndex = 187;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "مشخصات ادوات";
            // 
            // TShomare3
            // 
            this.TShomare3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShomare3.BackColor = System.Drawing.Color.White;
            this.TShomare3.Border.Class = "TextBoxBorder";
            this.TShomare3.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TShomare3.Location = new System.Drawing.Point(519, 38);
            this.TShomare3.MaxLength = 3;
            this.TShomare3.Name = "TShomare3";
            this.TShomare3.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TShomare3.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.TShomare3.Size = new System.Drawing.Size(94, 20);
            this.TShomare3.TabIndex = 8;
            this.TShomare3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.TShomare3.TypeAll = fensaro.TypeAll.number;
            this.TShomare3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TShomare2
            // 
            this.TShomare2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShomare2.BackColor = System.Drawing.Color.White;
            this.TShomare2.Border.Class = "TextBoxBorder";
            this.TShomare2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TShomare2.Location = new System.Drawing.Point(612, 38);
            this.TShomare2.MaxLength = 1;
            this.TShomare2.Name = "TShomare2";
            this.TShomare2.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TShomare2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.TShomare2.Size = new System.Drawing.Size(31, 20);
            this.TShomare2.TabIndex = 7;
            this.TShomare2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.TShomare2.TypeAll = fensaro.TypeAll.Text;
            this.TShomare2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TShomare1
            // 
            this.TShomare1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShomare1.BackColor = System.Drawing.Color.White;
            this.TShomare1.Border.Class = "TextBoxBorder";
            this.TShomare1.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TShomare1.Location = new System.Drawing.Point(641, 38);
            this.TShomare1.MaxLength = 2;
            this.TShomare1.Name = "TShomare1";
            this.TShomare1.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TShomare1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.TShomare1.Size = new System.Drawing.Size(44, 20);
            this.TShomare1.TabIndex = 6;
            this.TShomare1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.TShomare1.TypeAll = fensaro.TypeAll.number;
            this.TShomare1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX5
            // 
            this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(719, 39);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(31, 15);
            this.labelX5.TabIndex = 85;
            this.labelX5.Text = "شماره";
            // 
            // TSharh
            // 
            this.TSharh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh.BackColor = System.Drawing.Color.White;
            this.TSharh.Border.Class = "TextBoxBorder";
            this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharh.Location = new System.Drawing.Point(31, 38);
            this.TSharh.MaxLength = 200;
            this.TSharh.Name = "TSharh";
            this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TSharh.Size = new System.Drawing.Size(426, 20);
            this.TSharh.TabIndex = 9;
            this.TSharh.TypeAll = fensaro.TypeAll.Text;
            this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // CoSukht
            // 
            this.CoSukht.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CoSukht.DisplayMember = "Text";
            this.CoSukht.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoSukht.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoSukht.FormattingEnabled = true;
            this.CoSukht.ItemHeight = 14;
            this.CoSukht.Items.AddRange(new object[] {
            this.ComboItem2,
            this.comboItem6,
            this.comboItem7,
            this.ComboItem3,
            this.comboItem1,
            this.comboItem4,
            this.comboItem5});
            this.CoSukht.Location = new System.Drawing.Point(290, 12);
            this.CoSukht.Name = "CoSukht";
            this.CoSukht.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoSukht.Size = new System.Drawing.Size(167, 20);
            this.CoSukht.TabIndex = 4;
            this.CoSukht.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoSukht_KeyDown);
            // 
            // ComboItem2
            // 
            this.ComboItem2.Text = "بنزینی";
            this.ComboItem2.TextAlignment = System.Drawing.StringAlignment.Far;
            this.ComboItem2.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem6
            // 
            this.comboItem6.Text = "گازی";
            this.comboItem6.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem6.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem7
            // 
            this.comboItem7.Text = "گازی و بنزینی";
            this.comboItem7.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem7.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // ComboItem3
            // 
            this.ComboItem3.Text = "گازوئیلی";
            this.ComboItem3.TextAlignment = System.Drawing.StringAlignment.Far;
            this.ComboItem3.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem1
            // 
            this.comboItem1.Text = "برقی";
            this.comboItem1.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem1.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem4
            // 
            this.comboItem4.Text = "نفتی";
            this.comboItem4.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem4.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem5
            // 
            this.comboItem5.Text = "نفتی - بنزینی";
            this.comboItem5.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem5.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX9
            // 
            this.labelX9.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(463, 15);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(35, 15);
            this.labelX9.TabIndex = 75;
            this.labelX9.Text = "سوخت";
            // 
            // labelX8
            // 
            this.labelX8.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.Location = new System.Drawing.Point(727, 14);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new System.Drawing.Size(23, 15);
            this.labelX8.TabIndex = 74;
            this.labelX8.Text = "نوع ";
            // 
            // TDate
            // 
            this.TDate.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate.BackColor = System.Drawing.Color.White;
            this.TDate.Border.Class = "TextBoxBorder";
            this.TDate.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDate.Location = new System.Drawing.Point(31, 12);
            this.TDate.MaxLength = 10;
            this.TDate.Name = "TDate";
            this.TDate.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TDate.Size = new System.Drawing.Size(167, 20);
            this.TDate.TabIndex = 5;
            this.TDate.TypeAll = fensaro.TypeAll.Date;
            this.TDate.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX4
            // 
            this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(474, 39);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(24, 15);
            this.labelX4.TabIndex = 71;
            this.labelX4.Text = "شرح";
            // 
            // labelX7
            // 
            this.labelX7.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(204, 15);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(57, 15);
            this.labelX7.TabIndex = 67;
            this.labelX7.Text = "سال ساخت";
            // 
            // TNoe
            // 
            this.TNoe.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNoe.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNoe.Border.Class = "TextBoxBorder";
            this.TNoe.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNoe.Location = new System.Drawing.Point(518, 12);
            this.TNoe.MaxLength = 200;
            this.TNoe.Name = "TNoe";
            this.TNoe.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TNoe.Size = new System.Drawing.Size(167, 20);
            this.TNoe.TabIndex = 3;
            this.TNoe.TypeAll = fensaro.TypeAll.Text;
            this.TNoe.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNoe.WatermarkText = "انتخاب با F1";
            this.TNoe.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TNoe_KeyDown);
            this.TNoe.Leave += new System.EventHandler(this.TNoe_Leave);
            this.TNoe.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TNoe_KeyUp);
            // 
            // groupBox1
            // 
            this.groupBox1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.groupBox1.BackColor = System.Drawing.Color.Transparent;
            this.groupBox1.Controls.Add(this.TCodeMelli);
            this.groupBox1.Controls.Add(this.labelX6);
            this.groupBox1.Controls.Add(this.labelX3);
            this.groupBox1.Controls.Add(this.LabelX2);
            this.groupBox1.Controls.Add(this.TLastName);
            this.groupBox1.Controls.Add(this.TName);
            this.groupBox1.Location = new System.Drawing.Point(31, 0);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(780, 41);
            this.groupBox1.TabIndex = 186;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "مشخصات مالک";
            // 
            // TCodeMelli
            // 
            this.TCodeMelli.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TCodeMelli.BackColor = System.Drawing.Color.LemonChiffon;
            this.TCodeMelli.Border.Class = "TextBoxBorder";
            this.TCodeMelli.Enabled = false;
            this.TCodeMelli.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TCodeMelli.Location = new System.Drawing.Point(31, 13);
            this.TCodeMelli.MaxLength = 10;
            this.TCodeMelli.Name = "TCodeMelli";
            this.TCodeMelli.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TCodeMelli.Size = new System.Drawing.Size(167, 20);
            this.TCodeMelli.TabIndex = 72;
            this.TCodeMelli.TypeAll = fensaro.TypeAll.number;
            this.TCodeMelli.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX6
            // 
            this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(224, 15);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(37, 15);
            this.labelX6.TabIndex = 71;
            this.labelX6.Text = "کد ملی";
            // 
            // labelX3
            // 
            this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(691, 16);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(59, 15);
            this.labelX3.TabIndex = 69;
            this.labelX3.Text = "نام خانوادگی";
            // 
            // LabelX2
            // 
            this.LabelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.LabelX2.AutoSize = true;
            this.LabelX2.BackColor = System.Drawing.Color.Transparent;
            this.LabelX2.Location = new System.Drawing.Point(483, 14);
            this.LabelX2.Name = "LabelX2";
            this.LabelX2.Size = new System.Drawing.Size(15, 15);
            this.LabelX2.TabIndex = 67;
            this.LabelX2.Text = "نام";
            // 
            // TLastName
            // 
            this.TLastName.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TLastName.BackColor = System.Drawing.Color.LemonChiffon;
            this.TLastName.Border.Class = "TextBoxBorder";
            this.TLastName.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TLastName.Location = new System.Drawing.Point(518, 13);
            this.TLastName.MaxLength = 150;
            this.TLastName.Name = "TLastName";
            this.TLastName.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TLastName.Size = new System.Drawing.Size(167, 20);
            this.TLastName.TabIndex = 2;
            this.TLastName.TypeAll = fensaro.TypeAll.Text;
            this.TLastName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TLastName.WatermarkText = "انتخاب با F1";
            this.TLastName.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TLastName_KeyDown);
            this.TLastName.Leave += new System.EventHandler(this.TLastName_Leave);
            this.TLastName.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TLastName_KeyUp);
            // 
            // TName
            // 
            this.TName.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TName.BackColor = System.Drawing.Color.LemonChiffon;
            this.TName.Border.Class = "TextBoxBorder";
            this.TName.Enabled = false;
            this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TName.Location = new System.Drawing.Point(290, 13);
            this.TName.MaxLength = 150;
            this.TName.Name = "TName";
            this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TName.Size = new System.Drawing.Size(167, 20);
            this.TName.TabIndex = 70;
            this.TName.TypeAll = fensaro.TypeAll.Text;
            this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // LabelX1
            // 
            this.LabelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.LabelX1.AutoSize = true;
            this.LabelX1.BackColor = System.Drawing.Color.Transparent;
            this.LabelX1.Location = new System.Drawing.Point(976, 16);
            this.LabelX1.Name = "LabelX1";
            this.LabelX1.Size = new System.Drawing.Size(13, 15);
            this.LabelX1.TabIndex = 183;
            this.LabelX1.Text = "کد";
            // 
            // ChGheyreFaal
            // 
            this.ChGheyreFaal.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChGheyreFaal.AutoSize = true;
            this.ChGheyreFaal.BackColor = System.Drawing.Color.Transparent;
            this.ChGheyreFaal.Location = new System.Drawing.Point(898, 63);
            this.ChGheyreFaal.Name = "ChGheyreFaal";
            this.ChGheyreFaal.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.ChGheyreFaal.Size = new System.Drawing.Size(59, 15);
            this.ChGheyreFaal.TabIndex = 9999999;
            this.ChGheyreFaal.Text = "غیر فعال";
            // 
            // TId
            // 
            this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId.BackColor = System.Drawing.Color.White;
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId.Location = new System.Drawing.Point(833, 15);
            this.TId.MaxLength = 9;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TId.ShortcutsEnabled = false;
            this.TId.Size = new System.Drawing.Size(137, 20);
            this.TId.TabIndex = 1;
            this.TId.TypeAll = fensaro.TypeAll.number;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
            // 
            // tabItem1
            // 
            this.tabItem1.AttachedControl = this.tabControlPanel1;
            this.tabItem1.Name = "tabItem1";
            this.tabItem1.Text = "مشخصات ";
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
            this.toolStripButton1,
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
            this.BindingNavigator1.Size = new System.Drawing.Size(1020, 25);
            this.BindingNavigator1.TabIndex = 88;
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
            // toolStripButton1
            // 
            this.toolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton1.Image = global::Bravara.Properties.Resources.ToolStripButton104;
            this.toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton1.Name = "toolStripButton1";
            this.toolStripButton1.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton1.Text = "پیوست مدارک";
            this.toolStripButton1.Click += new System.EventHandler(this.toolStripButton1_Click);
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
            // Frm_ER_Adavat1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1020, 650);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.KeyPreview = true;
            this.Name = "Frm_ER_Adavat1";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ادوات";
            this.Shown += new System.EventHandler(this.Form_ER_Adavat_Shown);
            this.VisibleChanged += new System.EventHandler(this.Frm_ER_Adavat_VisibleChanged);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form_ER_Adavat_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Form_ER_Adavat_KeyDown);
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl1)).EndInit();
            this.tabControl1.ResumeLayout(false);
            this.tabControlPanel1.ResumeLayout(false);
            this.tabControlPanel1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            this.ResumeLayout(false);

        }

        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        internal Janus.Windows.GridEX.GridEX Dg;
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal System.Windows.Forms.ToolStripButton SaveButton;
        internal System.Windows.Forms.ToolStripButton EditButton;
        internal System.Windows.Forms.ToolStripButton DeleteButton;
        internal System.Windows.Forms.ToolStripButton NewButton;
        internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        private DevComponents.DotNetBar.TabControl tabControl1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
        private System.Windows.Forms.GroupBox groupBox2;
        internal fensaro.TextboxX_fensaroAll TShomare1;
        internal DevComponents.DotNetBar.LabelX labelX5;
        internal fensaro.TextboxX_fensaroAll TSharh;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx CoSukht;
        internal DevComponents.Editors.ComboItem ComboItem2;
        internal DevComponents.Editors.ComboItem comboItem6;
        internal DevComponents.Editors.ComboItem comboItem7;
        internal DevComponents.Editors.ComboItem ComboItem3;
        internal DevComponents.Editors.ComboItem comboItem1;
        internal DevComponents.Editors.ComboItem comboItem4;
        internal DevComponents.Editors.ComboItem comboItem5;
        internal DevComponents.DotNetBar.LabelX labelX9;
        internal DevComponents.DotNetBar.LabelX labelX8;
        internal fensaro.TextboxX_fensaroAll TDate;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal DevComponents.DotNetBar.LabelX labelX7;
        internal fensaro.TextboxX_fensaroAll TNoe;
        private System.Windows.Forms.GroupBox groupBox1;
        internal fensaro.TextboxX_fensaroAll TCodeMelli;
        internal DevComponents.DotNetBar.LabelX labelX6;
        internal DevComponents.DotNetBar.LabelX labelX3;
        internal DevComponents.DotNetBar.LabelX LabelX2;
        internal fensaro.TextboxX_fensaroAll TLastName;
        internal fensaro.TextboxX_fensaroAll TName;
        internal DevComponents.DotNetBar.LabelX LabelX1;
        internal DevComponents.DotNetBar.Controls.CheckBoxX ChGheyreFaal;
        internal fensaro.TextboxX_fensaroAll TId;
        private DevComponents.DotNetBar.TabItem tabItem1;
        private System.Windows.Forms.ToolStripButton ExportExcelButton;
        internal System.Windows.Forms.ToolStripButton toolStripButton1;
        internal fensaro.TextboxX_fensaroAll TDeh;
        internal DevComponents.DotNetBar.LabelX LDeh;
        internal DevComponents.DotNetBar.ButtonX ButtonX5;
        internal fensaro.TextboxX_fensaroAll TShomare3;
        internal fensaro.TextboxX_fensaroAll TShomare2;
    }
}
