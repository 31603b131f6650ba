namespace Bravara.Form_Deh
{
    partial class Setting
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Setting));
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.ZaribFlag = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.labelX7 = new DevComponents.DotNetBar.LabelX();
            this.ChapD = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.labelX6 = new DevComponents.DotNetBar.LabelX();
            this.PayF3 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.TakF3 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.TId = new fensaro.TextboxX_fensaroAll();
            this.KolDeh = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.N_A5 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.N_A4 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.labelX4 = new DevComponents.DotNetBar.LabelX();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.KhF1 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.KhF2 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.labelX2 = new DevComponents.DotNetBar.LabelX();
            this.PayF1 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.PayF2 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.PayF4 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.labelX1 = new DevComponents.DotNetBar.LabelX();
            this.TakF1 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.TakF2 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.TakF4 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.labelX64 = new DevComponents.DotNetBar.LabelX();
            this.bindingNavigator2 = new System.Windows.Forms.BindingNavigator(this.components);
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.Save = new System.Windows.Forms.ToolStripButton();
            this.toolStripButton2 = new System.Windows.Forms.ToolStripButton();
            this.toolStripButton3 = new System.Windows.Forms.ToolStripButton();
            this.New = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator2 = new System.Windows.Forms.ToolStripSeparator();
            this.toolStripButton5 = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator3 = new System.Windows.Forms.ToolStripSeparator();
            this.labelX8 = new DevComponents.DotNetBar.LabelX();
            this.Serial_Parvane = new fensaro.TextboxX_fensaroAll();
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.bindingNavigator2)).BeginInit();
            this.bindingNavigator2.SuspendLayout();
            this.SuspendLayout();
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.labelX8);
            this.PanelEx1.Controls.Add(this.Serial_Parvane);
            this.PanelEx1.Controls.Add(this.ZaribFlag);
            this.PanelEx1.Controls.Add(this.labelX7);
            this.PanelEx1.Controls.Add(this.ChapD);
            this.PanelEx1.Controls.Add(this.labelX6);
            this.PanelEx1.Controls.Add(this.PayF3);
            this.PanelEx1.Controls.Add(this.TakF3);
            this.PanelEx1.Controls.Add(this.labelX5);
            this.PanelEx1.Controls.Add(this.TId);
            this.PanelEx1.Controls.Add(this.KolDeh);
            this.PanelEx1.Controls.Add(this.N_A5);
            this.PanelEx1.Controls.Add(this.N_A4);
            this.PanelEx1.Controls.Add(this.labelX4);
            this.PanelEx1.Controls.Add(this.labelX3);
            this.PanelEx1.Controls.Add(this.KhF1);
            this.PanelEx1.Controls.Add(this.KhF2);
            this.PanelEx1.Controls.Add(this.labelX2);
            this.PanelEx1.Controls.Add(this.PayF1);
            this.PanelEx1.Controls.Add(this.PayF2);
            this.PanelEx1.Controls.Add(this.PayF4);
            this.PanelEx1.Controls.Add(this.labelX1);
            this.PanelEx1.Controls.Add(this.TakF1);
            this.PanelEx1.Controls.Add(this.TakF2);
            this.PanelEx1.Controls.Add(this.TakF4);
            this.PanelEx1.Controls.Add(this.labelX64);
            this.PanelEx1.Controls.Add(this.bindingNavigator2);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(619, 440);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 180;
            // 
            // ZaribFlag
            // 
            this.ZaribFlag.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ZaribFlag.AutoSize = true;
            this.ZaribFlag.BackColor = System.Drawing.Color.Transparent;
            this.ZaribFlag.Location = new System.Drawing.Point(449, 268);
            this.ZaribFlag.Name = "ZaribFlag";
            this.ZaribFlag.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.ZaribFlag.Size = new System.Drawing.Size(71, 15);
            this.ZaribFlag.TabIndex = 326;
            this.ZaribFlag.Text = "امکان ویرایش";
            // 
            // labelX7
            // 
            this.labelX7.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(544, 268);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(67, 15);
            this.labelX7.TabIndex = 325;
            this.labelX7.Text = ": ضریب عوارض";
            // 
            // ChapD
            // 
            this.ChapD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChapD.AutoSize = true;
            this.ChapD.BackColor = System.Drawing.Color.Transparent;
            this.ChapD.Location = new System.Drawing.Point(477, 232);
            this.ChapD.Name = "ChapD";
            this.ChapD.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.ChapD.Size = new System.Drawing.Size(46, 15);
            this.ChapD.TabIndex = 324;
            this.ChapD.Text = " نمایش";
            // 
            // labelX6
            // 
            this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(557, 232);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(59, 15);
            this.labelX6.TabIndex = 323;
            this.labelX6.Text = ": چاپ دفترچه ";
            // 
            // PayF3
            // 
            this.PayF3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.PayF3.AutoSize = true;
            this.PayF3.BackColor = System.Drawing.Color.Transparent;
            this.PayF3.Location = new System.Drawing.Point(324, 81);
            this.PayF3.Name = "PayF3";
            this.PayF3.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.PayF3.Size = new System.Drawing.Size(75, 15);
            this.PayF3.TabIndex = 322;
            this.PayF3.Text = "فرمت2 مستقیم";
            // 
            // TakF3
            // 
            this.TakF3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TakF3.AutoSize = true;
            this.TakF3.BackColor = System.Drawing.Color.Transparent;
            this.TakF3.Location = new System.Drawing.Point(324, 40);
            this.TakF3.Name = "TakF3";
            this.TakF3.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.TakF3.Size = new System.Drawing.Size(75, 15);
            this.TakF3.TabIndex = 321;
            this.TakF3.Text = "فرمت2 مستقیم";
            // 
            // labelX5
            // 
            this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(599, 409);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(11, 15);
            this.labelX5.TabIndex = 320;
            this.labelX5.Text = "کد";
            this.labelX5.Visible = false;
            // 
            // TId
            // 
            this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId.BackColor = System.Drawing.Color.White;
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId.Location = new System.Drawing.Point(453, 408);
            this.TId.MaxLength = 9;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TId.ShortcutsEnabled = false;
            this.TId.Size = new System.Drawing.Size(108, 20);
            this.TId.TabIndex = 319;
            this.TId.TypeAll = fensaro.TypeAll.Adad;
            this.TId.Visible = false;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // KolDeh
            // 
            this.KolDeh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.KolDeh.AutoSize = true;
            this.KolDeh.BackColor = System.Drawing.Color.Transparent;
            this.KolDeh.Checked = true;
            this.KolDeh.CheckState = System.Windows.Forms.CheckState.Checked;
            this.KolDeh.CheckValue = "Y";
            this.KolDeh.Location = new System.Drawing.Point(12, 40);
            this.KolDeh.Name = "KolDeh";
            this.KolDeh.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.KolDeh.Size = new System.Drawing.Size(111, 15);
            this.KolDeh.TabIndex = 318;
            this.KolDeh.Text = "اعمال در همه دهیاری ها";
            this.KolDeh.Visible = false;
            // 
            // N_A5
            // 
            this.N_A5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.N_A5.AutoSize = true;
            this.N_A5.BackColor = System.Drawing.Color.Transparent;
            this.N_A5.Location = new System.Drawing.Point(477, 198);
            this.N_A5.Name = "N_A5";
            this.N_A5.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.N_A5.Size = new System.Drawing.Size(46, 15);
            this.N_A5.TabIndex = 317;
            this.N_A5.Text = " نمایش";
            // 
            // N_A4
            // 
            this.N_A4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.N_A4.AutoSize = true;
            this.N_A4.BackColor = System.Drawing.Color.Transparent;
            this.N_A4.Location = new System.Drawing.Point(477, 160);
            this.N_A4.Name = "N_A4";
            this.N_A4.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.N_A4.Size = new System.Drawing.Size(43, 15);
            this.N_A4.TabIndex = 316;
            this.N_A4.Text = "نمایش";
            // 
            // labelX4
            // 
            this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(547, 198);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(72, 15);
            this.labelX4.TabIndex = 309;
            this.labelX4.Text = ":A5 چاپ دفترچه ";
            // 
            // labelX3
            // 
            this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(547, 160);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(72, 15);
            this.labelX3.TabIndex = 306;
            this.labelX3.Text = ":A4 چاپ دفترچه ";
            // 
            // KhF1
            // 
            this.KhF1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.KhF1.AutoSize = true;
            this.KhF1.BackColor = System.Drawing.Color.Transparent;
            this.KhF1.Location = new System.Drawing.Point(477, 120);
            this.KhF1.Name = "KhF1";
            this.KhF1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.KhF1.Size = new System.Drawing.Size(51, 15);
            this.KhF1.TabIndex = 304;
            this.KhF1.Text = "فرمت 1";
            // 
            // KhF2
            // 
            this.KhF2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.KhF2.AutoSize = true;
            this.KhF2.BackColor = System.Drawing.Color.Transparent;
            this.KhF2.Location = new System.Drawing.Point(412, 120);
            this.KhF2.Name = "KhF2";
            this.KhF2.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.KhF2.Size = new System.Drawing.Size(51, 15);
            this.KhF2.TabIndex = 305;
            this.KhF2.Text = "فرمت 2";
            // 
            // labelX2
            // 
            this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX2.AutoSize = true;
            this.labelX2.BackColor = System.Drawing.Color.Transparent;
            this.labelX2.Location = new System.Drawing.Point(561, 120);
            this.labelX2.Name = "labelX2";
            this.labelX2.Size = new System.Drawing.Size(50, 15);
            this.labelX2.TabIndex = 303;
            this.labelX2.Text = ": چاپ خلافی";
            // 
            // PayF1
            // 
            this.PayF1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.PayF1.AutoSize = true;
            this.PayF1.BackColor = System.Drawing.Color.Transparent;
            this.PayF1.Location = new System.Drawing.Point(477, 81);
            this.PayF1.Name = "PayF1";
            this.PayF1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.PayF1.Size = new System.Drawing.Size(51, 15);
            this.PayF1.TabIndex = 300;
            this.PayF1.Text = "فرمت 1";
            // 
            // PayF2
            // 
            this.PayF2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.PayF2.AutoSize = true;
            this.PayF2.BackColor = System.Drawing.Color.Transparent;
            this.PayF2.Location = new System.Drawing.Point(411, 81);
            this.PayF2.Name = "PayF2";
            this.PayF2.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.PayF2.Size = new System.Drawing.Size(51, 15);
            this.PayF2.TabIndex = 301;
            this.PayF2.Text = "فرمت 2";
            // 
            // PayF4
            // 
            this.PayF4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.PayF4.AutoSize = true;
            this.PayF4.BackColor = System.Drawing.Color.Transparent;
            this.PayF4.Location = new System.Drawing.Point(259, 81);
            this.PayF4.Name = "PayF4";
            this.PayF4.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.PayF4.Size = new System.Drawing.Size(51, 15);
            this.PayF4.TabIndex = 302;
            this.PayF4.Text = "فرمت 3";
            // 
            // labelX1
            // 
            this.labelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX1.AutoSize = true;
            this.labelX1.BackColor = System.Drawing.Color.Transparent;
            this.labelX1.Location = new System.Drawing.Point(552, 81);
            this.labelX1.Name = "labelX1";
            this.labelX1.Size = new System.Drawing.Size(59, 15);
            this.labelX1.TabIndex = 299;
            this.labelX1.Text = ": چاپ پایان کار";
            // 
            // TakF1
            // 
            this.TakF1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TakF1.AutoSize = true;
            this.TakF1.BackColor = System.Drawing.Color.Transparent;
            this.TakF1.Location = new System.Drawing.Point(477, 40);
            this.TakF1.Name = "TakF1";
            this.TakF1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.TakF1.Size = new System.Drawing.Size(51, 15);
            this.TakF1.TabIndex = 296;
            this.TakF1.Text = "فرمت 1";
            // 
            // TakF2
            // 
            this.TakF2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TakF2.AutoSize = true;
            this.TakF2.BackColor = System.Drawing.Color.Transparent;
            this.TakF2.Location = new System.Drawing.Point(411, 40);
            this.TakF2.Name = "TakF2";
            this.TakF2.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.TakF2.Size = new System.Drawing.Size(51, 15);
            this.TakF2.TabIndex = 297;
            this.TakF2.Text = "فرمت 2";
            // 
            // TakF4
            // 
            this.TakF4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TakF4.AutoSize = true;
            this.TakF4.BackColor = System.Drawing.Color.Transparent;
            this.TakF4.Location = new System.Drawing.Point(259, 40);
            this.TakF4.Name = "TakF4";
            this.TakF4.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.TakF4.Size = new System.Drawing.Size(51, 15);
            this.TakF4.TabIndex = 298;
            this.TakF4.Text = "فرمت 3";
            // 
            // labelX64
            // 
            this.labelX64.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX64.AutoSize = true;
            this.labelX64.BackColor = System.Drawing.Color.Transparent;
            this.labelX64.Location = new System.Drawing.Point(556, 40);
            this.labelX64.Name = "labelX64";
            this.labelX64.Size = new System.Drawing.Size(55, 15);
            this.labelX64.TabIndex = 295;
            this.labelX64.Text = ": چاپ تک برگ";
            // 
            // bindingNavigator2
            // 
            this.bindingNavigator2.AddNewItem = null;
            this.bindingNavigator2.CountItem = null;
            this.bindingNavigator2.DeleteItem = null;
            this.bindingNavigator2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.bindingNavigator2.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolStripSeparator1,
            this.Save,
            this.toolStripButton2,
            this.toolStripButton3,
            this.New,
            this.toolStripSeparator2,
            this.toolStripButton5,
            this.toolStripSeparator3});
            this.bindingNavigator2.Location = new System.Drawing.Point(0, 0);
            this.bindingNavigator2.MoveFirstItem = null;
            this.bindingNavigator2.MoveLastItem = null;
            this.bindingNavigator2.MoveNextItem = null;
            this.bindingNavigator2.MovePreviousItem = null;
            this.bindingNavigator2.Name = "bindingNavigator2";
            this.bindingNavigator2.PositionItem = null;
            this.bindingNavigator2.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.bindingNavigator2.Size = new System.Drawing.Size(619, 25);
            this.bindingNavigator2.TabIndex = 178;
            this.bindingNavigator2.Text = "bindingNavigator2";
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(6, 25);
            // 
            // Save
            // 
            this.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.Save.Image = ((System.Drawing.Image)(resources.GetObject("Save.Image")));
            this.Save.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.Save.Name = "Save";
            this.Save.Size = new System.Drawing.Size(23, 22);
            this.Save.Text = "&ثبت - F4";
            this.Save.Click += new System.EventHandler(this.Save_Click);
            // 
            // toolStripButton2
            // 
            this.toolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton2.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButton2.Image")));
            this.toolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton2.Name = "toolStripButton2";
            this.toolStripButton2.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton2.Text = "اصلاح - F8";
            this.toolStripButton2.Visible = false;
            // 
            // toolStripButton3
            // 
            this.toolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton3.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButton3.Image")));
            this.toolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton3.Name = "toolStripButton3";
            this.toolStripButton3.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton3.Text = "&حذف - F5";
            this.toolStripButton3.Visible = false;
            // 
            // New
            // 
            this.New.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.New.Image = ((System.Drawing.Image)(resources.GetObject("New.Image")));
            this.New.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.New.Name = "New";
            this.New.Size = new System.Drawing.Size(23, 22);
            this.New.Text = "&جدید - F2";
            this.New.Visible = false;
            this.New.Click += new System.EventHandler(this.New_Click);
            // 
            // toolStripSeparator2
            // 
            this.toolStripSeparator2.Name = "toolStripSeparator2";
            this.toolStripSeparator2.Size = new System.Drawing.Size(6, 25);
            // 
            // toolStripButton5
            // 
            this.toolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton5.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButton5.Image")));
            this.toolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton5.Name = "toolStripButton5";
            this.toolStripButton5.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton5.Text = "راهنما";
            // 
            // toolStripSeparator3
            // 
            this.toolStripSeparator3.Name = "toolStripSeparator3";
            this.toolStripSeparator3.Size = new System.Drawing.Size(6, 25);
            // 
            // labelX8
            // 
            this.labelX8.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.Location = new System.Drawing.Point(561, 306);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new System.Drawing.Size(50, 15);
            this.labelX8.TabIndex = 328;
            this.labelX8.Text = "سریال پروانه";
            // 
            // Serial_Parvane
            // 
            this.Serial_Parvane.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Serial_Parvane.BackColor = System.Drawing.Color.White;
            this.Serial_Parvane.Border.Class = "TextBoxBorder";
            this.Serial_Parvane.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.Serial_Parvane.Location = new System.Drawing.Point(420, 305);
            this.Serial_Parvane.MaxLength = 20;
            this.Serial_Parvane.Name = "Serial_Parvane";
            this.Serial_Parvane.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.Serial_Parvane.ShortcutsEnabled = false;
            this.Serial_Parvane.Size = new System.Drawing.Size(108, 20);
            this.Serial_Parvane.TabIndex = 327;
            this.Serial_Parvane.TypeAll = fensaro.TypeAll.Adad;
            this.Serial_Parvane.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // Setting
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(619, 440);
            this.Controls.Add(this.PanelEx1);
            this.MaximumSize = new System.Drawing.Size(635, 479);
            this.MinimumSize = new System.Drawing.Size(635, 479);
            this.Name = "Setting";
            this.RightToLeftLayout = true;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "                                                                                        تنظیمات چاپ در پروانه                 ";
            this.Load += new System.EventHandler(this.Setting_Load);
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.bindingNavigator2)).EndInit();
            this.bindingNavigator2.ResumeLayout(false);
            this.bindingNavigator2.PerformLayout();
            this.ResumeLayout(false);
        }

        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        internal System.Windows.Forms.BindingNavigator bindingNavigator2;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        internal System.Windows.Forms.ToolStripButton Save;
        internal System.Windows.Forms.ToolStripButton toolStripButton2;
        internal System.Windows.Forms.ToolStripButton toolStripButton3;
        internal System.Windows.Forms.ToolStripButton New;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator2;
        internal System.Windows.Forms.ToolStripButton toolStripButton5;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator3;
        internal DevComponents.DotNetBar.Controls.CheckBoxX TakF1;
        internal DevComponents.DotNetBar.Controls.CheckBoxX TakF2;
        internal DevComponents.DotNetBar.Controls.CheckBoxX TakF4;
        internal DevComponents.DotNetBar.LabelX labelX64;
        internal DevComponents.DotNetBar.Controls.CheckBoxX KhF1;
        internal DevComponents.DotNetBar.Controls.CheckBoxX KhF2;
        internal DevComponents.DotNetBar.LabelX labelX2;
        internal DevComponents.DotNetBar.Controls.CheckBoxX PayF1;
        internal DevComponents.DotNetBar.Controls.CheckBoxX PayF2;
        internal DevComponents.DotNetBar.Controls.CheckBoxX PayF4;
        internal DevComponents.DotNetBar.LabelX labelX1;
        internal DevComponents.DotNetBar.LabelX labelX3;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal DevComponents.DotNetBar.Controls.CheckBoxX N_A5;
        internal DevComponents.DotNetBar.Controls.CheckBoxX N_A4;
        internal DevComponents.DotNetBar.Controls.CheckBoxX KolDeh;
        internal DevComponents.DotNetBar.LabelX labelX5;
        internal fensaro.TextboxX_fensaroAll TId;
        internal DevComponents.DotNetBar.Controls.CheckBoxX TakF3;
        internal DevComponents.DotNetBar.Controls.CheckBoxX PayF3;
        internal DevComponents.DotNetBar.Controls.CheckBoxX ChapD;
        internal DevComponents.DotNetBar.LabelX labelX6;
        internal DevComponents.DotNetBar.Controls.CheckBoxX ZaribFlag;
        internal DevComponents.DotNetBar.LabelX labelX7;
        internal DevComponents.DotNetBar.LabelX labelX8;
        internal fensaro.TextboxX_fensaroAll Serial_Parvane;
    }
}
