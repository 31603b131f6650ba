/*
 * Places boxes, labels, a grid and a menu on two tab panels.
 */
using fensaro;

namespace Bravara
{
    partial class Form_AR_Mohasebe
    {
        private void InitializeComponentPart10()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form_AR_Mohasebe));
            Janus.Windows.GridEX.GridEXLayout gridEX4_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.tabControlPanel5.Controls.Add(this.labelX44);
            this.tabControlPanel5.Controls.Add(this.textboxX_chekad38);
            this.tabControlPanel5.Controls.Add(this.labelX45);
            this.tabControlPanel5.Controls.Add(this.textboxX_chekad39);
            this.tabControlPanel5.Controls.Add(this.labelX46);
            this.tabControlPanel5.Controls.Add(this.comboBoxEx6);
            this.tabControlPanel5.Controls.Add(this.labelX47);
            this.tabControlPanel5.Controls.Add(this.gridEX4);
            this.tabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel5.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel5.Name = "tabControlPanel5";
            this.tabControlPanel5.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel5.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel5.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel5.Style.GradientAngle = 90;
            this.tabControlPanel5.TabIndex = 5;
            this.tabControlPanel5.TabItem = this.tabItem5;
            // 
            // textboxX_chekad41
            // 
            this.textboxX_chekad41.Border.Class = "TextBoxBorder";
            this.textboxX_chekad41.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad41.Location = new System.Drawing.Point(197, 468);
            this.textboxX_chekad41.MaxLength = 150;
            this.textboxX_chekad41.Name = "textboxX_chekad41";
            this.textboxX_chekad41.Size = new System.Drawing.Size(49, 20);
            this.textboxX_chekad41.TabIndex = 291;
            this.textboxX_chekad41.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad41.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.textboxX_chekad41.WatermarkText = "%";
            // 
            // labelX49
            // 
            this.labelX49.AutoSize = true;
            this.labelX49.BackColor = System.Drawing.Color.Transparent;
            this.labelX49.Location = new System.Drawing.Point(471, 469);
            this.labelX49.Name = "labelX49";
            this.labelX49.Size = new System.Drawing.Size(57, 15);
            this.labelX49.TabIndex = 290;
            this.labelX49.Text = "تا عرض معبر";
            // 
            // textboxX_chekad40
            // 
            this.textboxX_chekad40.Border.Class = "TextBoxBorder";
            this.textboxX_chekad40.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad40.Location = new System.Drawing.Point(360, 468);
            this.textboxX_chekad40.MaxLength = 150;
            this.textboxX_chekad40.Name = "textboxX_chekad40";
            this.textboxX_chekad40.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad40.TabIndex = 289;
            this.textboxX_chekad40.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad40.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // comboBoxEx7
            // 
            this.comboBoxEx7.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx7.DisplayMember = "Text";
            this.comboBoxEx7.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx7.FormattingEnabled = true;
            this.comboBoxEx7.ItemHeight = 14;
            this.comboBoxEx7.Items.AddRange(new object[] {
            this.comboItem21,
            this.comboItem22,
            this.comboItem26});
            this.comboBoxEx7.Location = new System.Drawing.Point(360, 442);
            this.comboBoxEx7.Name = "comboBoxEx7";
            this.comboBoxEx7.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx7.Size = new System.Drawing.Size(105, 20);
            this.comboBoxEx7.TabIndex = 288;
            // 
            // comboItem21
            // 
            this.comboItem21.Text = "مسکونی";
            this.comboItem21.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem21.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem22
            // 
            this.comboItem22.Text = "تجاری";
            this.comboItem22.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem22.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem26
            // 
            this.comboItem26.Text = "سایر";
            this.comboItem26.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem26.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX48
            // 
            this.labelX48.AutoSize = true;
            this.labelX48.BackColor = System.Drawing.Color.Transparent;
            this.labelX48.Location = new System.Drawing.Point(479, 443);
            this.labelX48.Name = "labelX48";
            this.labelX48.Size = new System.Drawing.Size(49, 15);
            this.labelX48.TabIndex = 287;
            this.labelX48.Text = "نوع کاربری";
            // 
            // textboxX_chekad35
            // 
            this.textboxX_chekad35.Border.Class = "TextBoxBorder";
            this.textboxX_chekad35.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad35.Location = new System.Drawing.Point(197, 520);
            this.textboxX_chekad35.MaxLength = 150;
            this.textboxX_chekad35.Name = "textboxX_chekad35";
            this.textboxX_chekad35.Size = new System.Drawing.Size(543, 20);
            this.textboxX_chekad35.TabIndex = 286;
            this.textboxX_chekad35.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad35.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX41
            // 
            this.labelX41.AutoSize = true;
            this.labelX41.BackColor = System.Drawing.Color.Transparent;
            this.labelX41.Location = new System.Drawing.Point(779, 521);
            this.labelX41.Name = "labelX41";
            this.labelX41.Size = new System.Drawing.Size(24, 15);
            this.labelX41.TabIndex = 285;
            this.labelX41.Text = "شرح";
            // 
            // labelX42
            // 
            this.labelX42.AutoSize = true;
            this.labelX42.BackColor = System.Drawing.Color.Transparent;
            this.labelX42.Location = new System.Drawing.Point(746, 469);
            this.labelX42.Name = "labelX42";
            this.labelX42.Size = new System.Drawing.Size(57, 15);
            this.labelX42.TabIndex = 284;
            this.labelX42.Text = "از عرض معبر";
            // 
            // textboxX_chekad36
            // 
            this.textboxX_chekad36.Border.Class = "TextBoxBorder";
            this.textboxX_chekad36.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad36.Location = new System.Drawing.Point(360, 494);
            this.textboxX_chekad36.MaxLength = 150;
            this.textboxX_chekad36.Name = "textboxX_chekad36";
            this.textboxX_chekad36.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad36.TabIndex = 283;
            this.textboxX_chekad36.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad36.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX43
            // 
            this.labelX43.AutoSize = true;
            this.labelX43.BackColor = System.Drawing.Color.Transparent;
            this.labelX43.Location = new System.Drawing.Point(476, 495);
            this.labelX43.Name = "labelX43";
            this.labelX43.Size = new System.Drawing.Size(52, 15);
            this.labelX43.TabIndex = 282;
            this.labelX43.Text = "تاریخ اجرا تا";
            // 
            // textboxX_chekad37
            // 
            this.textboxX_chekad37.Border.Class = "TextBoxBorder";
            this.textboxX_chekad37.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad37.Location = new System.Drawing.Point(635, 494);
            this.textboxX_chekad37.MaxLength = 150;
            this.textboxX_chekad37.Name = "textboxX_chekad37";
            this.textboxX_chekad37.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad37.TabIndex = 281;
            this.textboxX_chekad37.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad37.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX44
            // 
            this.labelX44.AutoSize = true;
            this.labelX44.BackColor = System.Drawing.Color.Transparent;
            this.labelX44.Location = new System.Drawing.Point(750, 495);
            this.labelX44.Name = "labelX44";
            this.labelX44.Size = new System.Drawing.Size(53, 15);
            this.labelX44.TabIndex = 280;
            this.labelX44.Text = "تاریخ اجرا از";
            // 
            // textboxX_chekad38
            // 
            this.textboxX_chekad38.Border.Class = "TextBoxBorder";
            this.textboxX_chekad38.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad38.Location = new System.Drawing.Point(197, 442);
            this.textboxX_chekad38.MaxLength = 150;
            this.textboxX_chekad38.Name = "textboxX_chekad38";
            this.textboxX_chekad38.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad38.TabIndex = 279;
            this.textboxX_chekad38.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad38.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX45
            // 
            this.labelX45.AutoSize = true;
            this.labelX45.BackColor = System.Drawing.Color.Transparent;
            this.labelX45.Location = new System.Drawing.Point(332, 443);
            this.labelX45.Name = "labelX45";
            this.labelX45.Size = new System.Drawing.Size(22, 15);
            this.labelX45.TabIndex = 278;
            this.labelX45.Text = "مبلغ";
            // 
            // textboxX_chekad39
            // 
            this.textboxX_chekad39.Border.Class = "TextBoxBorder";
            this.textboxX_chekad39.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad39.Location = new System.Drawing.Point(635, 468);
            this.textboxX_chekad39.MaxLength = 150;
            this.textboxX_chekad39.Name = "textboxX_chekad39";
            this.textboxX_chekad39.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad39.TabIndex = 277;
            this.textboxX_chekad39.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad39.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX46
            // 
            this.labelX46.AutoSize = true;
            this.labelX46.BackColor = System.Drawing.Color.Transparent;
            this.labelX46.Location = new System.Drawing.Point(252, 469);
            this.labelX46.Name = "labelX46";
            this.labelX46.Size = new System.Drawing.Size(102, 15);
            this.labelX46.TabIndex = 276;
            this.labelX46.Text = "ضریب افزایش / کاهش";
            // 
            // comboBoxEx6
            // 
            this.comboBoxEx6.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx6.DisplayMember = "Text";
            this.comboBoxEx6.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx6.FormattingEnabled = true;
            this.comboBoxEx6.ItemHeight = 14;
            this.comboBoxEx6.Items.AddRange(new object[] {
            this.comboItem19,
            this.comboItem20,
            this.comboItem23,
            this.comboItem24,
            this.comboItem25});
            this.comboBoxEx6.Location = new System.Drawing.Point(635, 442);
            this.comboBoxEx6.Name = "comboBoxEx6";
            this.comboBoxEx6.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx6.Size = new System.Drawing.Size(105, 20);
            this.comboBoxEx6.TabIndex = 275;
            // 
            // comboItem19
            // 
            this.comboItem19.Text = "الف";
            this.comboItem19.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem19.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem20
            // 
            this.comboItem20.Text = "ب";
            this.comboItem20.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem20.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem23
            // 
            this.comboItem23.Text = "ج";
            this.comboItem23.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem23.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem24
            // 
            this.comboItem24.Text = "د";
            this.comboItem24.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem24.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem25
            // 
            this.comboItem25.Text = "ه";
            this.comboItem25.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem25.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX47
            // 
            this.labelX47.AutoSize = true;
            this.labelX47.BackColor = System.Drawing.Color.Transparent;
            this.labelX47.Location = new System.Drawing.Point(752, 443);
            this.labelX47.Name = "labelX47";
            this.labelX47.Size = new System.Drawing.Size(51, 15);
            this.labelX47.TabIndex = 274;
            this.labelX47.Text = "گروه روستا";
            // 
            // gridEX4
            // 
            this.gridEX4.AlternatingColors = true;
            this.gridEX4.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX4.ContextMenuStrip = this.ContextMenuStrip1;
            gridEX4_DesignTimeLayout.LayoutString = resources.GetString("gridEX4_DesignTimeLayout.LayoutString");
            this.gridEX4.DesignTimeLayout = gridEX4_DesignTimeLayout;
            this.gridEX4.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridEX4.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX4.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX4.GroupByBoxVisible = false;
            this.gridEX4.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX4.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX4.Location = new System.Drawing.Point(4, 4);
            this.gridEX4.Name = "gridEX4";
            this.gridEX4.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX4.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX4.ScrollBarWidth = 17;
            this.gridEX4.Size = new System.Drawing.Size(996, 432);
            this.gridEX4.TabIndex = 273;
            this.gridEX4.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            // 
            // ContextMenuStrip1
            // 
            this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.ToolStripSeparator6,
            this.ToolStripMenuItem1,
            this.toolStripSeparator1,
            this.ToolStripMenuItem2,
            this.ToolStripSeparator4});
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional;
            this.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ContextMenuStrip1.Size = new System.Drawing.Size(205, 66);
            // 
            // ToolStripSeparator6
            // 
            this.ToolStripSeparator6.Name = "ToolStripSeparator6";
            this.ToolStripSeparator6.Size = new System.Drawing.Size(201, 6);
            // 
            // ToolStripMenuItem1
            // 
            this.ToolStripMenuItem1.Image = ((System.Drawing.Image)(resources.GetObject("ToolStripMenuItem1.Image")));
            this.ToolStripMenuItem1.Name = "ToolStripMenuItem1";
            this.ToolStripMenuItem1.Size = new System.Drawing.Size(204, 22);
            this.ToolStripMenuItem1.Text = "حذف شخص جاری از لیست";
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(201, 6);
            // 
            // ToolStripMenuItem2
            // 
            this.ToolStripMenuItem2.Image = ((System.Drawing.Image)(resources.GetObject("ToolStripMenuItem2.Image")));
            this.ToolStripMenuItem2.Name = "ToolStripMenuItem2";
            this.ToolStripMenuItem2.Size = new System.Drawing.Size(204, 22);
            this.ToolStripMenuItem2.Text = "چاپ قبض شخص جاری";
            // 
            // ToolStripSeparator4
            // 
            this.ToolStripSeparator4.Name = "ToolStripSeparator4";
            this.ToolStripSeparator4.Size = new System.Drawing.Size(201, 6);
            // 
            // tabItem5
            // 
            this.tabItem5.AttachedControl = this.tabControlPanel5;
            this.tabItem5.Name = "tabItem5";
            this.tabItem5.Text = "ارزش معاملاتی عرصه";
            // 
            // tabControlPanel6
            // 
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad71);
            this.tabControlPanel6.Controls.Add(this.labelX84);
            this.tabControlPanel6.Controls.Add(this.labelX83);
            this.tabControlPanel6.Controls.Add(this.labelX82);
            this.tabControlPanel6.Controls.Add(this.labelX81);
            this.tabControlPanel6.Controls.Add(this.labelX80);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad70);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad69);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad68);
            this.tabControlPanel6.Controls.Add(this.labelX79);
            this.tabControlPanel6.Controls.Add(this.labelX62);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad54);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad52);
            this.tabControlPanel6.Controls.Add(this.labelX60);
            this.tabControlPanel6.Controls.Add(this.buttonX3);
            this.tabControlPanel6.Controls.Add(this.buttonX2);
            this.tabControlPanel6.Controls.Add(this.labelX78);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad67);
            this.tabControlPanel6.Controls.Add(this.labelX51);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad43);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad44);
            this.tabControlPanel6.Controls.Add(this.labelX52);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad45);
            this.tabControlPanel6.Controls.Add(this.labelX53);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad46);
            this.tabControlPanel6.Controls.Add(this.labelX54);
            this.tabControlPanel6.Controls.Add(this.labelX55);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad47);
            this.tabControlPanel6.Controls.Add(this.labelX56);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad48);
            this.tabControlPanel6.Controls.Add(this.labelX57);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad49);
            this.tabControlPanel6.Controls.Add(this.checkBoxX1);
            this.tabControlPanel6.Controls.Add(this.labelX58);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad50);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad51);
            this.tabControlPanel6.Controls.Add(this.labelX59);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad53);
            this.tabControlPanel6.Controls.Add(this.labelX61);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad55);
            this.tabControlPanel6.Controls.Add(this.labelX63);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad56);
            this.tabControlPanel6.Controls.Add(this.labelX64);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad57);
            this.tabControlPanel6.Controls.Add(this.labelX65);
            this.tabControlPanel6.Controls.Add(this.labelX66);
            this.tabControlPanel6.Controls.Add(this.comboBoxEx8);
            this.tabControlPanel6.Controls.Add(this.labelX67);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad58);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad59);
            this.tabControlPanel6.Controls.Add(this.labelX68);
            this.tabControlPanel6.Controls.Add(this.labelX69);
            this.tabControlPanel6.Controls.Add(this.comboBoxEx9);
            this.tabControlPanel6.Controls.Add(this.labelX70);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad60);
            this.tabControlPanel6.Controls.Add(this.comboBoxEx10);
            this.tabControlPanel6.Controls.Add(this.labelX71);
            this.tabControlPanel6.Controls.Add(this.comboBoxEx11);
            this.tabControlPanel6.Controls.Add(this.labelX72);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad61);
            this.tabControlPanel6.Controls.Add(this.labelX73);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad62);
            this.tabControlPanel6.Controls.Add(this.labelX74);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad63);
            this.tabControlPanel6.Controls.Add(this.labelX75);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad64);
            this.tabControlPanel6.Controls.Add(this.labelX76);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad65);
            this.tabControlPanel6.Controls.Add(this.labelX77);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad66);
            this.tabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel6.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel6.Name = "tabControlPanel6";
            this.tabControlPanel6.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel6.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel6.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel6.Style.GradientAngle = 90;
            this.tabControlPanel6.TabIndex = 6;
            this.tabControlPanel6.TabItem = this.tabItem6;
            // 
            // textboxX_chekad71
            // 
            this.textboxX_chekad71.Border.Class = "TextBoxBorder";
            this.textboxX_chekad71.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad71.Location = new System.Drawing.Point(421, 131);
            this.textboxX_chekad71.MaxLength = 150;
            this.textboxX_chekad71.Name = "textboxX_chekad71";
            this.textboxX_chekad71.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad71.TabIndex = 377;
            this.textboxX_chekad71.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad71.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX84
            // 
            this.labelX84.AutoSize = true;
            this.labelX84.BackColor = System.Drawing.Color.Transparent;
            this.labelX84.Location = new System.Drawing.Point(613, 132);
            this.labelX84.Name = "labelX84";
            this.labelX84.Size = new System.Drawing.Size(66, 15);
            this.labelX84.TabIndex = 376;
            this.labelX84.Text = "تعداد ماه تاخیر";
            // 
            // labelX83
            // 
            this.labelX83.BackColor = System.Drawing.Color.Transparent;
            this.labelX83.Image = ((System.Drawing.Image)(resources.GetObject("labelX83.Image")));
            this.labelX83.Location = new System.Drawing.Point(819, 433);
            this.labelX83.Name = "labelX83";
            this.labelX83.Size = new System.Drawing.Size(19, 21);
            this.labelX83.TabIndex = 375;
            // 
            // labelX82
            // 
            this.labelX82.AutoSize = true;
            this.labelX82.BackColor = System.Drawing.Color.Transparent;
            this.labelX82.ForeColor = System.Drawing.Color.Red;
            this.labelX82.Location = new System.Drawing.Point(610, 436);
            this.labelX82.Name = "labelX82";
            this.labelX82.Size = new System.Drawing.Size(203, 15);
            this.labelX82.TabIndex = 374;
            this.labelX82.Text = "حداکثر تا 50% عوارض زمان صدور تمدید پروانه";
            // 
            // labelX81
            // 
            this.labelX81.AutoSize = true;
            this.labelX81.BackColor = System.Drawing.Color.Transparent;
            this.labelX81.Location = new System.Drawing.Point(834, 359);
            this.labelX81.Name = "labelX81";
            this.labelX81.Size = new System.Drawing.Size(140, 15);
            this.labelX81.TabIndex = 373;
            this.labelX81.Text = "ضریب جریمه تمدید برای هر ماه";
            // 
            // labelX80
            // 
            this.labelX80.AutoSize = true;
            this.labelX80.BackColor = System.Drawing.Color.Transparent;
            this.labelX80.Location = new System.Drawing.Point(566, 359);
            this.labelX80.Name = "labelX80";
            this.labelX80.Size = new System.Drawing.Size(113, 15);
            this.labelX80.TabIndex = 372;
            this.labelX80.Text = "مبلغ تاخیر در تمدید پروانه";
            // 
            // textboxX_chekad70
            // 
            this.textboxX_chekad70.Border.Class = "TextBoxBorder";
            this.textboxX_chekad70.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad70.Location = new System.Drawing.Point(421, 358);
            this.textboxX_chekad70.MaxLength = 150;
            this.textboxX_chekad70.Name = "textboxX_chekad70";
            this.textboxX_chekad70.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad70.TabIndex = 371;
            this.textboxX_chekad70.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad70.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // textboxX_chekad69
            // 
            this.textboxX_chekad69.Border.Class = "TextBoxBorder";
            this.textboxX_chekad69.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad69.Location = new System.Drawing.Point(708, 358);
            this.textboxX_chekad69.MaxLength = 150;
            this.textboxX_chekad69.Name = "textboxX_chekad69";
            this.textboxX_chekad69.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad69.TabIndex = 370;
            this.textboxX_chekad69.Text = "2";
            this.textboxX_chekad69.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad69.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // textboxX_chekad68
            // 
            this.textboxX_chekad68.Border.Class = "TextBoxBorder";
            this.textboxX_chekad68.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad68.Location = new System.Drawing.Point(30, 131);
            this.textboxX_chekad68.MaxLength = 150;
            this.textboxX_chekad68.Name = "textboxX_chekad68";
            this.textboxX_chekad68.Size = new System.Drawing.Size(72, 20);
            this.textboxX_chekad68.TabIndex = 369;
            this.textboxX_chekad68.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad68.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX79
            // 
            this.labelX79.AutoSize = true;
            this.labelX79.BackColor = System.Drawing.Color.Transparent;
            this.labelX79.Location = new System.Drawing.Point(108, 132);
            this.labelX79.Name = "labelX79";
            this.labelX79.Size = new System.Drawing.Size(57, 15);
            this.labelX79.TabIndex = 368;
            this.labelX79.Text = "تاریخ تاخیر تا";
            // 
            // labelX62
            // 
            this.labelX62.AutoSize = true;
            this.labelX62.BackColor = System.Drawing.Color.Transparent;
            this.labelX62.Location = new System.Drawing.Point(330, 132);
            this.labelX62.Name = "labelX62";
            this.labelX62.Size = new System.Drawing.Size(57, 15);
            this.labelX62.TabIndex = 367;
            this.labelX62.Text = "تاریخ تاخیر از";
            // 
            // textboxX_chekad54
            // 
            this.textboxX_chekad54.Border.Class = "TextBoxBorder";
            this.textboxX_chekad54.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad54.Location = new System.Drawing.Point(177, 131);
            this.textboxX_chekad54.MaxLength = 150;
            this.textboxX_chekad54.Name = "textboxX_chekad54";
            this.textboxX_chekad54.Size = new System.Drawing.Size(72, 20);
            this.textboxX_chekad54.TabIndex = 366;
            this.textboxX_chekad54.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad54.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // textboxX_chekad52
            // 
            this.textboxX_chekad52.Border.Class = "TextBoxBorder";
            this.textboxX_chekad52.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad52.Location = new System.Drawing.Point(421, 105);
            this.textboxX_chekad52.MaxLength = 150;
            this.textboxX_chekad52.Name = "textboxX_chekad52";
            this.textboxX_chekad52.Size = new System.Drawing.Size(392, 20);
            this.textboxX_chekad52.TabIndex = 365;
            this.textboxX_chekad52.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad52.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX60
            // 
            this.labelX60.AutoSize = true;
            this.labelX60.BackColor = System.Drawing.Color.Transparent;
            this.labelX60.Location = new System.Drawing.Point(872, 106);
            this.labelX60.Name = "labelX60";
            this.labelX60.Size = new System.Drawing.Size(102, 15);
            this.labelX60.TabIndex = 364;
            this.labelX60.Text = "شماره پلاک ثبتی ملک";
            // 
            // buttonX3
            // 
            this.buttonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.MagentaWithBackground;
            this.buttonX3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX3.Location = new System.Drawing.Point(118, 210);
            this.buttonX3.Name = "buttonX3";
            this.buttonX3.Size = new System.Drawing.Size(82, 23);
            this.buttonX3.TabIndex = 363;
            this.buttonX3.Text = "حذف";
            // 
            // buttonX2
            // 
            this.buttonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.MagentaWithBackground;
            this.buttonX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX2.Location = new System.Drawing.Point(30, 210);
            this.buttonX2.Name = "buttonX2";
            this.buttonX2.Size = new System.Drawing.Size(82, 23);
            this.buttonX2.TabIndex = 362;
            this.buttonX2.Text = "محاسبه";
            // 
            // labelX78
            // 
            this.labelX78.AutoSize = true;
            this.labelX78.BackColor = System.Drawing.Color.Transparent;
            this.labelX78.Location = new System.Drawing.Point(115, 159);
            this.labelX78.Name = "labelX78";
            this.labelX78.Size = new System.Drawing.Size(50, 15);
            this.labelX78.TabIndex = 361;
            this.labelX78.Text = "تاریخ اعتبار";
            // 
            // textboxX_chekad67
            // 
            this.textboxX_chekad67.Border.Class = "TextBoxBorder";
            this.textboxX_chekad67.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad67.Location = new System.Drawing.Point(30, 158);
            this.textboxX_chekad67.MaxLength = 150;
            this.textboxX_chekad67.Name = "textboxX_chekad67";
            this.textboxX_chekad67.Size = new System.Drawing.Size(72, 20);
            this.textboxX_chekad67.TabIndex = 360;
            this.textboxX_chekad67.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad67.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX51
            // 
            this.labelX51.AutoSize = true;
            this.labelX51.BackColor = System.Drawing.Color.Transparent;
            this.labelX51.Location = new System.Drawing.Point(354, 106);
            this.labelX51.Name = "labelX51";
            this.labelX51.Size = new System.Drawing.Size(33, 15);
            this.labelX51.TabIndex = 359;
            this.labelX51.Text = "شخص";
            // 
            // textboxX_chekad43
            // 
            this.textboxX_chekad43.Border.Class = "TextBoxBorder";
            this.textboxX_chekad43.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad43.Location = new System.Drawing.Point(30, 105);
            this.textboxX_chekad43.MaxLength = 150;
            this.textboxX_chekad43.Name = "textboxX_chekad43";
            this.textboxX_chekad43.Size = new System.Drawing.Size(219, 20);
            this.textboxX_chekad43.TabIndex = 358;
            this.textboxX_chekad43.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad43.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // textboxX_chekad44
            // 
            this.textboxX_chekad44.Border.Class = "TextBoxBorder";
            this.textboxX_chekad44.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad44.Location = new System.Drawing.Point(421, 183);
            this.textboxX_chekad44.MaxLength = 150;
            this.textboxX_chekad44.Name = "textboxX_chekad44";
            this.textboxX_chekad44.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad44.TabIndex = 357;
            this.textboxX_chekad44.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad44.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX52
            // 
            this.labelX52.AutoSize = true;
            this.labelX52.BackColor = System.Drawing.Color.Transparent;
            this.labelX52.Location = new System.Drawing.Point(631, 184);
            this.labelX52.Name = "labelX52";
            this.labelX52.Size = new System.Drawing.Size(48, 15);
            this.labelX52.TabIndex = 356;
            this.labelX52.Text = "عرض معبر";
            // 
            // textboxX_chekad45
            // 
            this.textboxX_chekad45.Border.Class = "TextBoxBorder";
            this.textboxX_chekad45.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad45.Location = new System.Drawing.Point(708, 183);
            this.textboxX_chekad45.MaxLength = 150;
            this.textboxX_chekad45.Name = "textboxX_chekad45";
            this.textboxX_chekad45.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad45.TabIndex = 355;
            this.textboxX_chekad45.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad45.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX53
            // 
            this.labelX53.AutoSize = true;
            this.labelX53.BackColor = System.Drawing.Color.Transparent;
            this.labelX53.Location = new System.Drawing.Point(907, 184);
            this.labelX53.Name = "labelX53";
            this.labelX53.Size = new System.Drawing.Size(67, 15);
            this.labelX53.TabIndex = 354;
            this.labelX53.Text = "متراژ کل زیر بنا";
            // 
            // textboxX_chekad46
            // 
            this.textboxX_chekad46.Border.Class = "TextBoxBorder";
            this.textboxX_chekad46.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad46.Location = new System.Drawing.Point(30, 332);
            this.textboxX_chekad46.MaxLength = 150;
            this.textboxX_chekad46.Name = "textboxX_chekad46";
            this.textboxX_chekad46.Size = new System.Drawing.Size(219, 20);
            this.textboxX_chekad46.TabIndex = 353;
            this.textboxX_chekad46.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad46.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX54
            // 
            this.labelX54.AutoSize = true;
            this.labelX54.BackColor = System.Drawing.Color.Transparent;
            this.labelX54.Location = new System.Drawing.Point(257, 333);
            this.labelX54.Name = "labelX54";
            this.labelX54.Size = new System.Drawing.Size(130, 15);
            this.labelX54.TabIndex = 352;
            this.labelX54.Text = "جمع مبلغ عوارض صدور پروانه";
            // 
            // labelX55
            // 
            this.labelX55.AutoSize = true;
            this.labelX55.BackColor = System.Drawing.Color.Transparent;
            this.labelX55.Location = new System.Drawing.Point(601, 333);
            this.labelX55.Name = "labelX55";
            this.labelX55.Size = new System.Drawing.Size(78, 15);
            this.labelX55.TabIndex = 351;
            this.labelX55.Text = "مبلغ پیش آمدگی";
            // 
            // textboxX_chekad47
            // 
            this.textboxX_chekad47.Border.Class = "TextBoxBorder";
            this.textboxX_chekad47.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad47.Location = new System.Drawing.Point(525, 384);
            this.textboxX_chekad47.MaxLength = 150;
            this.textboxX_chekad47.Name = "textboxX_chekad47";
            this.textboxX_chekad47.Size = new System.Drawing.Size(42, 20);
            this.textboxX_chekad47.TabIndex = 350;
            this.textboxX_chekad47.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad47.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX56
            // 
            this.labelX56.AutoSize = true;
            this.labelX56.BackColor = System.Drawing.Color.Transparent;
            this.labelX56.Location = new System.Drawing.Point(303, 384);
            this.labelX56.Name = "labelX56";
            this.labelX56.Size = new System.Drawing.Size(84, 15);
            this.labelX56.TabIndex = 349;
            this.labelX56.Text = "مبلغ پس از تخفیف";
            // 
            // textboxX_chekad48
            // 
            this.textboxX_chekad48.Border.Class = "TextBoxBorder";
            this.textboxX_chekad48.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad48.Location = new System.Drawing.Point(30, 384);
            this.textboxX_chekad48.MaxLength = 150;
            this.textboxX_chekad48.Name = "textboxX_chekad48";
            this.textboxX_chekad48.Size = new System.Drawing.Size(219, 20);
            this.textboxX_chekad48.TabIndex = 348;
            this.textboxX_chekad48.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad48.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX57
            // 
            this.labelX57.AutoSize = true;
            this.labelX57.BackColor = System.Drawing.Color.Transparent;
            this.labelX57.Location = new System.Drawing.Point(647, 385);
            this.labelX57.Name = "labelX57";
            this.labelX57.Size = new System.Drawing.Size(32, 15);
            this.labelX57.TabIndex = 347;
            this.labelX57.Text = "تخفیف";
            // 
            // textboxX_chekad49
            // 
            this.textboxX_chekad49.Border.Class = "TextBoxBorder";
            this.textboxX_chekad49.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad49.Location = new System.Drawing.Point(421, 384);
            this.textboxX_chekad49.MaxLength = 150;
            this.textboxX_chekad49.Name = "textboxX_chekad49";
            this.textboxX_chekad49.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad49.TabIndex = 346;
            this.textboxX_chekad49.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad49.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // checkBoxX1
            // 
            this.checkBoxX1.AutoSize = true;
            this.checkBoxX1.BackColor = System.Drawing.Color.Transparent;
            this.checkBoxX1.Location = new System.Drawing.Point(722, 209);
            this.checkBoxX1.Name = "checkBoxX1";
            this.checkBoxX1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX1.Size = new System.Drawing.Size(91, 15);
            this.checkBoxX1.TabIndex = 345;
            this.checkBoxX1.Text = "محاسبه دستی";
            // 
            // labelX58
            // 
            this.labelX58.AutoSize = true;
            this.labelX58.BackColor = System.Drawing.Color.Transparent;
            this.labelX58.Location = new System.Drawing.Point(896, 385);
            this.labelX58.Name = "labelX58";
            this.labelX58.Size = new System.Drawing.Size(78, 15);
            this.labelX58.TabIndex = 344;
            this.labelX58.Text = "جمع مبلغ عوارض";
            // 
            // textboxX_chekad50
            // 
            this.textboxX_chekad50.Border.Class = "TextBoxBorder";
            this.textboxX_chekad50.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad50.Location = new System.Drawing.Point(708, 384);
            this.textboxX_chekad50.MaxLength = 150;
            this.textboxX_chekad50.Name = "textboxX_chekad50";
            this.textboxX_chekad50.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad50.TabIndex = 343;
            this.textboxX_chekad50.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad50.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // textboxX_chekad51
            // 
            this.textboxX_chekad51.Border.Class = "TextBoxBorder";
            this.textboxX_chekad51.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad51.Location = new System.Drawing.Point(30, 358);
            this.textboxX_chekad51.MaxLength = 150;
            this.textboxX_chekad51.Name = "textboxX_chekad51";
            this.textboxX_chekad51.Size = new System.Drawing.Size(219, 20);
            this.textboxX_chekad51.TabIndex = 342;
            this.textboxX_chekad51.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad51.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX59
            // 
            this.labelX59.AutoSize = true;
            this.labelX59.BackColor = System.Drawing.Color.Transparent;
            this.labelX59.Location = new System.Drawing.Point(281, 359);
            this.labelX59.Name = "labelX59";
            this.labelX59.Size = new System.Drawing.Size(106, 15);
            this.labelX59.TabIndex = 341;
            this.labelX59.Text = "عوارض حق کارشناسی";
            // 
            // textboxX_chekad53
            // 
            this.textboxX_chekad53.Border.Class = "TextBoxBorder";
            this.textboxX_chekad53.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad53.Location = new System.Drawing.Point(708, 280);
            this.textboxX_chekad53.MaxLength = 150;
            this.textboxX_chekad53.Name = "textboxX_chekad53";
            this.textboxX_chekad53.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad53.TabIndex = 338;
            this.textboxX_chekad53.TypeAll = fensaro.TypeAll.Nothing;
            this.textboxX_chekad53.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX61
            // 
            this.labelX61.AutoSize = true;
            this.labelX61.BackColor = System.Drawing.Color.Transparent;
            this.labelX61.Location = new System.Drawing.Point(852, 281);
            this.labelX61.Name = "labelX61";
            this.labelX61.Size = new System.Drawing.Size(122, 15);
            this.labelX61.TabIndex = 337;
            this.labelX61.Text = "متراژ پیش آمدگی طبقه اول";
            // 
            // textboxX_chekad55
            // 
            this.textboxX_chekad55.Border.Class = "TextBoxBorder";
            this.textboxX_chekad55.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad55.Location = new System.Drawing.Point(421, 306);
            this.textboxX_chekad55.MaxLength = 150;
            this.textboxX_chekad55.Name = "textboxX_chekad55";
            this.textboxX_chekad55.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad55.TabIndex = 334;
        }
    }
}
