namespace Bravara
{
    partial class Frm_ER_Zamin_Sanad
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
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_ER_Zamin_Sanad));
            this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.labelX15 = new DevComponents.DotNetBar.LabelX();
            this.TSharh = new fensaro.TextboxX_fensaroAll();
            this.CoNoemalekiat = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.comboItem2 = new DevComponents.Editors.ComboItem();
            this.comboItem3 = new DevComponents.Editors.ComboItem();
            this.labelX11 = new DevComponents.DotNetBar.LabelX();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.CoNoesanad = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.comboItem1 = new DevComponents.Editors.ComboItem();
            this.comboItem4 = new DevComponents.Editors.ComboItem();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.GroupPanel2 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.labelX4 = new DevComponents.DotNetBar.LabelX();
            this.TMizanMalekiat = new fensaro.TextboxX_fensaroAll();
            this.TSharhMoshai = new fensaro.TextboxX_fensaroAll();
            this.labelX16 = new DevComponents.DotNetBar.LabelX();
            this.labelX9 = new DevComponents.DotNetBar.LabelX();
            this.TCodeMellki = new fensaro.TextboxX_fensaroAll();
            this.ChMalekAsli = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.labelX6 = new DevComponents.DotNetBar.LabelX();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.LabelX2 = new DevComponents.DotNetBar.LabelX();
            this.TLastName = new fensaro.TextboxX_fensaroAll();
            this.LabelX1 = new DevComponents.DotNetBar.LabelX();
            this.TId = new fensaro.TextboxX_fensaroAll();
            this.TName = new fensaro.TextboxX_fensaroAll();
            this.SaveButton = new System.Windows.Forms.ToolStripButton();
            this.EditButton = new System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new System.Windows.Forms.ToolStripButton();
            this.NewButton = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripButton1 = new System.Windows.Forms.ToolStripButton();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            this.GroupPanel2.SuspendLayout();
            this.SuspendLayout();
            // 
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                                     اطلاعات سند";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.labelX15);
            this.PanelEx1.Controls.Add(this.TSharh);
            this.PanelEx1.Controls.Add(this.CoNoemalekiat);
            this.PanelEx1.Controls.Add(this.labelX11);
            this.PanelEx1.Controls.Add(this.labelX5);
            this.PanelEx1.Controls.Add(this.CoNoesanad);
            this.PanelEx1.Controls.Add(this.Dg);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Controls.Add(this.GroupPanel2);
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
            this.PanelEx1.TabIndex = 6;
            // 
            // labelX15
            // 
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.Location = new System.Drawing.Point(461, 29);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new System.Drawing.Size(24, 15);
            this.labelX15.TabIndex = 181;
            this.labelX15.Text = "شرح";
            // 
            // TSharh
            // 
            this.TSharh.BackColor = System.Drawing.Color.White;
            this.TSharh.Border.Class = "TextBoxBorder";
            this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh.Location = new System.Drawing.Point(40, 28);
            this.TSharh.MaxLength = 200;
            this.TSharh.Name = "TSharh";
            this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TSharh.Size = new System.Drawing.Size(415, 20);
            this.TSharh.TabIndex = 180;
            this.TSharh.TypeAll = fensaro.TypeAll.Text;
            this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // CoNoemalekiat
            // 
            this.CoNoemalekiat.DisplayMember = "Text";
            this.CoNoemalekiat.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoNoemalekiat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoNoemalekiat.FormattingEnabled = true;
            this.CoNoemalekiat.ItemHeight = 14;
            this.CoNoemalekiat.Items.AddRange(new object[] {
            this.comboItem2,
            this.comboItem3});
            this.CoNoemalekiat.Location = new System.Drawing.Point(534, 28);
            this.CoNoemalekiat.Name = "CoNoemalekiat";
            this.CoNoemalekiat.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoNoemalekiat.Size = new System.Drawing.Size(137, 20);
            this.CoNoemalekiat.TabIndex = 179;
            this.CoNoemalekiat.SelectedIndexChanged += new System.EventHandler(this.CoNoemalekiat_SelectedIndexChanged);
            // 
            // comboItem2
            // 
            this.comboItem2.Text = "شش دانگ";
            this.comboItem2.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem2.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem3
            // 
            this.comboItem3.Text = "مشاعی";
            this.comboItem3.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem3.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX11
            // 
            this.labelX11.AutoSize = true;
            this.labelX11.BackColor = System.Drawing.Color.Transparent;
            this.labelX11.Location = new System.Drawing.Point(677, 29);
            this.labelX11.Name = "labelX11";
            this.labelX11.Size = new System.Drawing.Size(51, 15);
            this.labelX11.TabIndex = 178;
            this.labelX11.Text = "نوع مالکیت";
            // 
            // labelX5
            // 
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(933, 29);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(40, 15);
            this.labelX5.TabIndex = 177;
            this.labelX5.Text = "نوع سند";
            // 
            // CoNoesanad
            // 
            this.CoNoesanad.DisplayMember = "Text";
            this.CoNoesanad.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoNoesanad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoNoesanad.FormattingEnabled = true;
            this.CoNoesanad.ItemHeight = 14;
            this.CoNoesanad.Items.AddRange(new object[] {
            this.comboItem1,
            this.comboItem4});
            this.CoNoesanad.Location = new System.Drawing.Point(790, 28);
            this.CoNoesanad.Name = "CoNoesanad";
            this.CoNoesanad.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoNoesanad.Size = new System.Drawing.Size(137, 20);
            this.CoNoesanad.TabIndex = 176;
            // 
            // comboItem1
            // 
            this.comboItem1.Text = "رسمی";
            this.comboItem1.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem1.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem4
            // 
            this.comboItem4.Text = "عادی";
            this.comboItem4.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem4.TextLineAlignment = System.Drawing.StringAlignment.Far;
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
            this.Dg.Location = new System.Drawing.Point(9, 54);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(995, 483);
            this.Dg.TabIndex = 175;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
            this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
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
            this.BindingNavigator1.Size = new System.Drawing.Size(1012, 25);
            this.BindingNavigator1.TabIndex = 34;
            this.BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // BindingNavigatorSeparator1
            // 
            this.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1";
            this.BindingNavigatorSeparator1.Size = new System.Drawing.Size(6, 25);
            // 
            // toolStripSeparator
            // 
            this.toolStripSeparator.Name = "toolStripSeparator";
            this.toolStripSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // GroupPanel2
            // 
            this.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control;
            this.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.GroupPanel2.Controls.Add(this.labelX4);
            this.GroupPanel2.Controls.Add(this.TMizanMalekiat);
            this.GroupPanel2.Controls.Add(this.TSharhMoshai);
            this.GroupPanel2.Controls.Add(this.labelX16);
            this.GroupPanel2.Controls.Add(this.labelX9);
            this.GroupPanel2.Controls.Add(this.TCodeMellki);
            this.GroupPanel2.Controls.Add(this.ChMalekAsli);
            this.GroupPanel2.Controls.Add(this.labelX6);
            this.GroupPanel2.Controls.Add(this.labelX3);
            this.GroupPanel2.Controls.Add(this.LabelX2);
            this.GroupPanel2.Controls.Add(this.TLastName);
            this.GroupPanel2.Controls.Add(this.LabelX1);
            this.GroupPanel2.Controls.Add(this.TId);
            this.GroupPanel2.Controls.Add(this.TName);
            this.GroupPanel2.Location = new System.Drawing.Point(9, 543);
            this.GroupPanel2.Name = "GroupPanel2";
            this.GroupPanel2.Size = new System.Drawing.Size(995, 121);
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
            this.GroupPanel2.TabIndex = 899999999;
            this.GroupPanel2.Text = "مشخصات مالکان مشاعی";
            // 
            // labelX4
            // 
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(923, 39);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(60, 15);
            this.labelX4.TabIndex = 179;
            this.labelX4.Text = "میزان مالکیت";
            // 
            // TMizanMalekiat
            // 
            this.TMizanMalekiat.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMizanMalekiat.Border.Class = "TextBoxBorder";
            this.TMizanMalekiat.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMizanMalekiat.Location = new System.Drawing.Point(809, 38);
            this.TMizanMalekiat.MaxLength = 4;
            this.TMizanMalekiat.Name = "TMizanMalekiat";
            this.TMizanMalekiat.NoeEjbariAll = fensaro.NoeEjbariAll.Required;
            this.TMizanMalekiat.ShortcutsEnabled = false;
            this.TMizanMalekiat.Size = new System.Drawing.Size(108, 20);
            this.TMizanMalekiat.TabIndex = 3;
            this.TMizanMalekiat.TypeAll = fensaro.TypeAll.Text;
            this.TMizanMalekiat.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMizanMalekiat.TextChanged += new System.EventHandler(this.TMizanMalekiat_TextChanged);
            this.TMizanMalekiat.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TMizanMalekiat_KeyDown);
            this.TMizanMalekiat.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMizanMalekiat_KeyPress);
            this.TMizanMalekiat.Leave += new System.EventHandler(this.TMizanMalekiat_Leave);
            // 
            // TSharhMoshai
            // 
            this.TSharhMoshai.BackColor = System.Drawing.Color.White;
            this.TSharhMoshai.Border.Class = "TextBoxBorder";
            this.TSharhMoshai.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharhMoshai.Location = new System.Drawing.Point(5, 64);
            this.TSharhMoshai.MaxLength = 200;
            this.TSharhMoshai.Name = "TSharhMoshai";
            this.TSharhMoshai.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TSharhMoshai.Size = new System.Drawing.Size(912, 20);
            this.TSharhMoshai.TabIndex = 4;
            this.TSharhMoshai.TypeAll = fensaro.TypeAll.Text;
            this.TSharhMoshai.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhMoshai.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharhMoshai_KeyDown);
            // 
            // labelX16
            // 
            this.labelX16.AutoSize = true;
            this.labelX16.BackColor = System.Drawing.Color.Transparent;
            this.labelX16.Location = new System.Drawing.Point(959, 65);
            this.labelX16.Name = "labelX16";
            this.labelX16.Size = new System.Drawing.Size(24, 15);
            this.labelX16.TabIndex = 52;
            this.labelX16.Text = "شرح";
            // 
            // labelX9
            // 
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(780, 39);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(23, 15);
            this.labelX9.TabIndex = 44;
            this.labelX9.Text = "دانگ";
            // 
            // TCodeMellki
            // 
            this.TCodeMellki.BackColor = System.Drawing.Color.White;
            this.TCodeMellki.Border.Class = "TextBoxBorder";
            this.TCodeMellki.Enabled = false;
            this.TCodeMellki.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TCodeMellki.Location = new System.Drawing.Point(5, 12);
            this.TCodeMellki.MaxLength = 10;
            this.TCodeMellki.Name = "TCodeMellki";
            this.TCodeMellki.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TCodeMellki.ShortcutsEnabled = false;
            this.TCodeMellki.Size = new System.Drawing.Size(172, 20);
            this.TCodeMellki.TabIndex = 19;
            this.TCodeMellki.TypeAll = fensaro.TypeAll.number;
            this.TCodeMellki.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TCodeMellki.TextChanged += new System.EventHandler(this.TCodeMellki_TextChanged);
            // 
            // ChMalekAsli
            // 
            this.ChMalekAsli.AutoSize = true;
            this.ChMalekAsli.Location = new System.Drawing.Point(603, 39);
            this.ChMalekAsli.Name = "ChMalekAsli";
            this.ChMalekAsli.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChMalekAsli.Size = new System.Drawing.Size(72, 15);
            this.ChMalekAsli.TabIndex = 40;
            this.ChMalekAsli.Text = "مالک اصلی";
            // 
            // labelX6
            // 
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(183, 14);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(62, 15);
            this.labelX6.TabIndex = 18;
            this.labelX6.Text = "کد ملی مالک";
            // 
            // labelX3
            // 
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(681, 15);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(85, 15);
            this.labelX3.TabIndex = 12;
            this.labelX3.Text = "نام خانوادگی مالک";
            // 
            // LabelX2
            // 
            this.LabelX2.AutoSize = true;
            this.LabelX2.BackColor = System.Drawing.Color.Transparent;
            this.LabelX2.Location = new System.Drawing.Point(445, 14);
            this.LabelX2.Name = "LabelX2";
            this.LabelX2.Size = new System.Drawing.Size(40, 15);
            this.LabelX2.TabIndex = 10;
            this.LabelX2.Text = "نام مالک";
            // 
            // TLastName
            // 
            this.TLastName.BackColor = System.Drawing.Color.White;
            this.TLastName.Border.Class = "TextBoxBorder";
            this.TLastName.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TLastName.Location = new System.Drawing.Point(503, 12);
            this.TLastName.MaxLength = 150;
            this.TLastName.Name = "TLastName";
            this.TLastName.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TLastName.Size = new System.Drawing.Size(172, 20);
            this.TLastName.TabIndex = 2;
            this.TLastName.TypeAll = fensaro.TypeAll.Text;
            this.TLastName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TLastName.WatermarkText = "انتخاب با F1";
            this.TLastName.TextChanged += new System.EventHandler(this.TLastName_TextChanged);
            this.TLastName.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TLastName_KeyDown);
            this.TLastName.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TLastName_KeyUp);
            this.TLastName.Leave += new System.EventHandler(this.TLastName_Leave);
            // 
            // LabelX1
            // 
            this.LabelX1.AutoSize = true;
            this.LabelX1.BackColor = System.Drawing.Color.Transparent;
            this.LabelX1.Location = new System.Drawing.Point(970, 13);
            this.LabelX1.Name = "LabelX1";
            this.LabelX1.Size = new System.Drawing.Size(13, 15);
            this.LabelX1.TabIndex = 8;
            this.LabelX1.Text = "کد";
            // 
            // TId
            // 
            this.TId.BackColor = System.Drawing.Color.White;
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId.Location = new System.Drawing.Point(809, 12);
            this.TId.MaxLength = 3;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TId.ShortcutsEnabled = false;
            this.TId.Size = new System.Drawing.Size(108, 20);
            this.TId.TabIndex = 1;
            this.TId.TypeAll = fensaro.TypeAll.number;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
            // 
            // TName
            // 
            this.TName.BackColor = System.Drawing.Color.White;
            this.TName.Border.Class = "TextBoxBorder";
            this.TName.Enabled = false;
            this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TName.Location = new System.Drawing.Point(267, 12);
            this.TName.MaxLength = 150;
            this.TName.Name = "TName";
            this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TName.Size = new System.Drawing.Size(172, 20);
            this.TName.TabIndex = 15;
            this.TName.TypeAll = fensaro.TypeAll.Text;
            this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TName.TextChanged += new System.EventHandler(this.TName_TextChanged);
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
            // toolStripButton1
            // 
            this.toolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton1.Image = global::Bravara.Properties.Resources.ToolStripButton101;
            this.toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton1.Name = "toolStripButton1";
            this.toolStripButton1.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton1.Text = "پیوست مدارک";
            this.toolStripButton1.Click += new System.EventHandler(this.toolStripButton1_Click);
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
            // Frm_ER_Zamin_Sanad
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1012, 676);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MaximumSize = new System.Drawing.Size(1020, 710);
            this.MinimizeBox = false;
            this.MinimumSize = new System.Drawing.Size(1020, 710);
            this.Name = "Frm_ER_Zamin_Sanad";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "اطلاعات سند";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form_ER_Zamin_Sanad_FormClosing);
            this.Load += new System.EventHandler(this.Form_ER_Zamin_Sanad_Load);
            this.Shown += new System.EventHandler(this.Form_ER_Zamin_Sanad_Shown);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Form_ER_Zamin_Sanad_KeyDown);
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            this.GroupPanel2.ResumeLayout(false);
            this.GroupPanel2.PerformLayout();
            this.ResumeLayout(false);

        }

        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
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
        internal DevComponents.DotNetBar.Controls.GroupPanel GroupPanel2;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal fensaro.TextboxX_fensaroAll TMizanMalekiat;
        internal fensaro.TextboxX_fensaroAll TSharhMoshai;
        internal DevComponents.DotNetBar.LabelX labelX16;
        internal DevComponents.DotNetBar.LabelX labelX9;
        internal fensaro.TextboxX_fensaroAll TCodeMellki;
        internal DevComponents.DotNetBar.Controls.CheckBoxX ChMalekAsli;
        internal DevComponents.DotNetBar.LabelX labelX6;
        internal DevComponents.DotNetBar.LabelX labelX3;
        internal DevComponents.DotNetBar.LabelX LabelX2;
        internal fensaro.TextboxX_fensaroAll TLastName;
        internal DevComponents.DotNetBar.LabelX LabelX1;
        internal fensaro.TextboxX_fensaroAll TId;
        internal fensaro.TextboxX_fensaroAll TName;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx CoNoesanad;
        internal DevComponents.Editors.ComboItem comboItem1;
        internal DevComponents.Editors.ComboItem comboItem4;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx CoNoemalekiat;
        internal DevComponents.Editors.ComboItem comboItem2;
        internal DevComponents.Editors.ComboItem comboItem3;
        internal DevComponents.DotNetBar.LabelX labelX11;
        internal DevComponents.DotNetBar.LabelX labelX5;
        internal DevComponents.DotNetBar.LabelX labelX15;
        internal fensaro.TextboxX_fensaroAll TSharh;
        internal System.Windows.Forms.ToolStripButton toolStripButton1;
    }
}
