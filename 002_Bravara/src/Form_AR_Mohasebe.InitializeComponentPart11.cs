/*
 * Sets position, size, numeric input type and Persian captions for text boxes, labels and combo
 * boxes, then adds the controls to one tab panel.
 */
using DevComponents.DotNetBar;

namespace Bravara
{
    partial class Form_AR_Mohasebe
    {
        private void InitializeComponentPart11()
        {
            this.textboxX_fensaro55.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro55.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX63
            // 
            this.labelX63.AutoSize = true;
            this.labelX63.BackColor = System.Drawing.Color.Transparent;
            this.labelX63.Location = new System.Drawing.Point(624, 306);
            this.labelX63.Name = "labelX63";
            this.labelX63.Size = new System.Drawing.Size(55, 15);
            this.labelX63.TabIndex = 333;
            this.labelX63.Text = "مبلغ عوارض";
            // 
            // textboxX_fensaro56
            // 
            this.textboxX_fensaro56.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro56.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro56.Location = new System.Drawing.Point(421, 254);
            this.textboxX_fensaro56.MaxLength = 150;
            this.textboxX_fensaro56.Name = "textboxX_fensaro56";
            this.textboxX_fensaro56.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro56.TabIndex = 332;
            this.textboxX_fensaro56.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro56.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX64
            // 
            this.labelX64.AutoSize = true;
            this.labelX64.BackColor = System.Drawing.Color.Transparent;
            this.labelX64.Location = new System.Drawing.Point(624, 256);
            this.labelX64.Name = "labelX64";
            this.labelX64.Size = new System.Drawing.Size(55, 15);
            this.labelX64.TabIndex = 331;
            this.labelX64.Text = "مبلغ عوارض";
            // 
            // textboxX_fensaro57
            // 
            this.textboxX_fensaro57.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro57.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro57.Location = new System.Drawing.Point(421, 228);
            this.textboxX_fensaro57.MaxLength = 150;
            this.textboxX_fensaro57.Name = "textboxX_fensaro57";
            this.textboxX_fensaro57.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro57.TabIndex = 330;
            this.textboxX_fensaro57.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro57.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX65
            // 
            this.labelX65.AutoSize = true;
            this.labelX65.BackColor = System.Drawing.Color.Transparent;
            this.labelX65.Location = new System.Drawing.Point(624, 229);
            this.labelX65.Name = "labelX65";
            this.labelX65.Size = new System.Drawing.Size(55, 15);
            this.labelX65.TabIndex = 329;
            this.labelX65.Text = "مبلغ عوارض";
            // 
            // labelX66
            // 
            this.labelX66.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX66.AutoSize = true;
            this.labelX66.BackColor = System.Drawing.Color.Transparent;
            this.labelX66.Location = new System.Drawing.Point(255, 308);
            this.labelX66.Name = "labelX66";
            this.labelX66.Size = new System.Drawing.Size(132, 15);
            this.labelX66.TabIndex = 328;
            this.labelX66.Text = "پیش آمدگی طبقه دوم و بالاتر";
            // 
            // comboBoxEx8
            // 
            this.comboBoxEx8.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx8.DisplayMember = "Text";
            this.comboBoxEx8.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx8.FormattingEnabled = true;
            this.comboBoxEx8.ItemHeight = 14;
            this.comboBoxEx8.Items.AddRange(new object[] {
            this.comboItem27,
            this.comboItem28,
            this.comboItem29});
            this.comboBoxEx8.Location = new System.Drawing.Point(30, 306);
            this.comboBoxEx8.Name = "comboBoxEx8";
            this.comboBoxEx8.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx8.Size = new System.Drawing.Size(219, 20);
            this.comboBoxEx8.TabIndex = 327;
            // 
            // comboItem27
            // 
            this.comboItem27.Text = "ندارد";
            this.comboItem27.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem27.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem28
            // 
            this.comboItem28.Text = "پیش آمدگی به شارع رو باز";
            this.comboItem28.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem28.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem29
            // 
            this.comboItem29.Text = "پیش آمدگی به شارع سه طرف سر پوشیده";
            this.comboItem29.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem29.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX67
            // 
            this.labelX67.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX67.AutoSize = true;
            this.labelX67.BackColor = System.Drawing.Color.Transparent;
            this.labelX67.Location = new System.Drawing.Point(950, 411);
            this.labelX67.Name = "labelX67";
            this.labelX67.Size = new System.Drawing.Size(24, 15);
            this.labelX67.TabIndex = 326;
            this.labelX67.Text = "شرح";
            // 
            // textboxX_fensaro58
            // 
            this.textboxX_fensaro58.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro58.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro58.Location = new System.Drawing.Point(421, 332);
            this.textboxX_fensaro58.MaxLength = 150;
            this.textboxX_fensaro58.Name = "textboxX_fensaro58";
            this.textboxX_fensaro58.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro58.TabIndex = 325;
            this.textboxX_fensaro58.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro58.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro59
            // 
            this.textboxX_fensaro59.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro59.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro59.Location = new System.Drawing.Point(421, 280);
            this.textboxX_fensaro59.MaxLength = 150;
            this.textboxX_fensaro59.Name = "textboxX_fensaro59";
            this.textboxX_fensaro59.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro59.TabIndex = 324;
            this.textboxX_fensaro59.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro59.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX68
            // 
            this.labelX68.AutoSize = true;
            this.labelX68.BackColor = System.Drawing.Color.Transparent;
            this.labelX68.Location = new System.Drawing.Point(601, 281);
            this.labelX68.Name = "labelX68";
            this.labelX68.Size = new System.Drawing.Size(78, 15);
            this.labelX68.TabIndex = 323;
            this.labelX68.Text = "مبلغ پیش آمدگی";
            // 
            // labelX69
            // 
            this.labelX69.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX69.AutoSize = true;
            this.labelX69.BackColor = System.Drawing.Color.Transparent;
            this.labelX69.Location = new System.Drawing.Point(288, 256);
            this.labelX69.Name = "labelX69";
            this.labelX69.Size = new System.Drawing.Size(99, 15);
            this.labelX69.TabIndex = 322;
            this.labelX69.Text = "پیش آمدگی طبقه اول";
            // 
            // comboBoxEx9
            // 
            this.comboBoxEx9.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx9.DisplayMember = "Text";
            this.comboBoxEx9.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx9.FormattingEnabled = true;
            this.comboBoxEx9.ItemHeight = 14;
            this.comboBoxEx9.Items.AddRange(new object[] {
            this.comboItem30,
            this.comboItem31,
            this.comboItem32});
            this.comboBoxEx9.Location = new System.Drawing.Point(30, 254);
            this.comboBoxEx9.Name = "comboBoxEx9";
            this.comboBoxEx9.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx9.Size = new System.Drawing.Size(219, 20);
            this.comboBoxEx9.TabIndex = 321;
            // 
            // comboItem30
            // 
            this.comboItem30.Text = "ندارد";
            this.comboItem30.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem30.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem31
            // 
            this.comboItem31.Text = "پیش آمدگی به شارع رو باز";
            this.comboItem31.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem31.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem32
            // 
            this.comboItem32.Text = "پیش آمدگی به شارع سه طرف سر پوشیده";
            this.comboItem32.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem32.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX70
            // 
            this.labelX70.AutoSize = true;
            this.labelX70.BackColor = System.Drawing.Color.Transparent;
            this.labelX70.Location = new System.Drawing.Point(875, 307);
            this.labelX70.Name = "labelX70";
            this.labelX70.Size = new System.Drawing.Size(99, 15);
            this.labelX70.TabIndex = 320;
            this.labelX70.Text = "متراژ طبقه دوم و بالاتر";
            // 
            // textboxX_fensaro60
            // 
            this.textboxX_fensaro60.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro60.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro60.Location = new System.Drawing.Point(708, 306);
            this.textboxX_fensaro60.MaxLength = 150;
            this.textboxX_fensaro60.Name = "textboxX_fensaro60";
            this.textboxX_fensaro60.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro60.TabIndex = 319;
            this.textboxX_fensaro60.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro60.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // comboBoxEx10
            // 
            this.comboBoxEx10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx10.DisplayMember = "Text";
            this.comboBoxEx10.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx10.FormattingEnabled = true;
            this.comboBoxEx10.ItemHeight = 14;
            this.comboBoxEx10.Items.AddRange(new object[] {
            this.comboItem33,
            this.comboItem34});
            this.comboBoxEx10.Location = new System.Drawing.Point(30, 184);
            this.comboBoxEx10.Name = "comboBoxEx10";
            this.comboBoxEx10.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx10.Size = new System.Drawing.Size(219, 20);
            this.comboBoxEx10.TabIndex = 318;
            // 
            // comboItem33
            // 
            this.comboItem33.Text = "مطابق ضوابط";
            this.comboItem33.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem33.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem34
            // 
            this.comboItem34.Text = "خارج از ضوابط";
            this.comboItem34.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem34.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX71
            // 
            this.labelX71.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX71.AutoSize = true;
            this.labelX71.BackColor = System.Drawing.Color.Transparent;
            this.labelX71.Location = new System.Drawing.Point(359, 184);
            this.labelX71.Name = "labelX71";
            this.labelX71.Size = new System.Drawing.Size(28, 15);
            this.labelX71.TabIndex = 317;
            this.labelX71.Text = "ضوابط";
            // 
            // comboBoxEx11
            // 
            this.comboBoxEx11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx11.DisplayMember = "Text";
            this.comboBoxEx11.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx11.FormattingEnabled = true;
            this.comboBoxEx11.ItemHeight = 14;
            this.comboBoxEx11.Items.AddRange(new object[] {
            this.comboItem35,
            this.comboItem36,
            this.comboItem37,
            this.comboItem38,
            this.comboItem39,
            this.comboItem40,
            this.comboItem41,
            this.comboItem42});
            this.comboBoxEx11.Location = new System.Drawing.Point(421, 157);
            this.comboBoxEx11.Name = "comboBoxEx11";
            this.comboBoxEx11.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx11.Size = new System.Drawing.Size(392, 20);
            this.comboBoxEx11.TabIndex = 316;
            // 
            // comboItem35
            // 
            this.comboItem35.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
            this.comboItem35.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem35.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem36
            // 
            this.comboItem36.Text = "مجتمع مسکونی (چند واحدی)";
            this.comboItem36.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem36.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem37
            // 
            this.comboItem37.Text = "تجاری، مجتمع تجاری متمرکز";
            this.comboItem37.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem37.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem38
            // 
            this.comboItem38.Text = "اداری";
            this.comboItem38.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem38.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem39
            // 
            this.comboItem39.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
            this.comboItem39.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem39.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem40
            // 
            this.comboItem40.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
            this.comboItem40.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem40.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem41
            // 
            this.comboItem41.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
            this.comboItem41.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem41.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem42
            // 
            this.comboItem42.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
            this.comboItem42.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem42.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX72
            // 
            this.labelX72.AutoSize = true;
            this.labelX72.BackColor = System.Drawing.Color.Transparent;
            this.labelX72.Location = new System.Drawing.Point(828, 256);
            this.labelX72.Name = "labelX72";
            this.labelX72.Size = new System.Drawing.Size(146, 15);
            this.labelX72.TabIndex = 315;
            this.labelX72.Text = "متراژ زیر زمین ، پیلوت ، طبقه اول";
            // 
            // textboxX_fensaro61
            // 
            this.textboxX_fensaro61.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro61.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro61.Location = new System.Drawing.Point(30, 410);
            this.textboxX_fensaro61.MaxLength = 150;
            this.textboxX_fensaro61.Name = "textboxX_fensaro61";
            this.textboxX_fensaro61.Size = new System.Drawing.Size(783, 20);
            this.textboxX_fensaro61.TabIndex = 314;
            this.textboxX_fensaro61.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro61.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX73
            // 
            this.labelX73.AutoSize = true;
            this.labelX73.BackColor = System.Drawing.Color.Transparent;
            this.labelX73.Location = new System.Drawing.Point(943, 157);
            this.labelX73.Name = "labelX73";
            this.labelX73.Size = new System.Drawing.Size(31, 15);
            this.labelX73.TabIndex = 313;
            this.labelX73.Text = "کاربری";
            // 
            // textboxX_fensaro62
            // 
            this.textboxX_fensaro62.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro62.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro62.Location = new System.Drawing.Point(708, 230);
            this.textboxX_fensaro62.MaxLength = 150;
            this.textboxX_fensaro62.Name = "textboxX_fensaro62";
            this.textboxX_fensaro62.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro62.TabIndex = 312;
            this.textboxX_fensaro62.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro62.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX74
            // 
            this.labelX74.AutoSize = true;
            this.labelX74.BackColor = System.Drawing.Color.Transparent;
            this.labelX74.Location = new System.Drawing.Point(893, 230);
            this.labelX74.Name = "labelX74";
            this.labelX74.Size = new System.Drawing.Size(81, 15);
            this.labelX74.TabIndex = 311;
            this.labelX74.Text = "متراژ طبقه همکف";
            // 
            // textboxX_fensaro63
            // 
            this.textboxX_fensaro63.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro63.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro63.Location = new System.Drawing.Point(708, 332);
            this.textboxX_fensaro63.MaxLength = 150;
            this.textboxX_fensaro63.Name = "textboxX_fensaro63";
            this.textboxX_fensaro63.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro63.TabIndex = 310;
            this.textboxX_fensaro63.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro63.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX75
            // 
            this.labelX75.AutoSize = true;
            this.labelX75.BackColor = System.Drawing.Color.Transparent;
            this.labelX75.Location = new System.Drawing.Point(819, 333);
            this.labelX75.Name = "labelX75";
            this.labelX75.Size = new System.Drawing.Size(155, 15);
            this.labelX75.TabIndex = 309;
            this.labelX75.Text = "متراژ پیش آمدگی طبقه دوم و بالاتر";
            // 
            // textboxX_fensaro64
            // 
            this.textboxX_fensaro64.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro64.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro64.Location = new System.Drawing.Point(708, 254);
            this.textboxX_fensaro64.MaxLength = 150;
            this.textboxX_fensaro64.Name = "textboxX_fensaro64";
            this.textboxX_fensaro64.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro64.TabIndex = 308;
            this.textboxX_fensaro64.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro64.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX76
            // 
            this.labelX76.AutoSize = true;
            this.labelX76.BackColor = System.Drawing.Color.Transparent;
            this.labelX76.Location = new System.Drawing.Point(325, 159);
            this.labelX76.Name = "labelX76";
            this.labelX76.Size = new System.Drawing.Size(62, 15);
            this.labelX76.TabIndex = 307;
            this.labelX76.Text = "تاریخ محاسبه";
            // 
            // textboxX_fensaro65
            // 
            this.textboxX_fensaro65.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro65.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro65.Location = new System.Drawing.Point(177, 157);
            this.textboxX_fensaro65.MaxLength = 150;
            this.textboxX_fensaro65.Name = "textboxX_fensaro65";
            this.textboxX_fensaro65.Size = new System.Drawing.Size(72, 20);
            this.textboxX_fensaro65.TabIndex = 306;
            this.textboxX_fensaro65.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro65.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX77
            // 
            this.labelX77.AutoSize = true;
            this.labelX77.BackColor = System.Drawing.Color.Transparent;
            this.labelX77.Location = new System.Drawing.Point(915, 132);
            this.labelX77.Name = "labelX77";
            this.labelX77.Size = new System.Drawing.Size(59, 15);
            this.labelX77.TabIndex = 305;
            this.labelX77.Text = "عوارض پروانه";
            // 
            // textboxX_fensaro66
            // 
            this.textboxX_fensaro66.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro66.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro66.Location = new System.Drawing.Point(708, 131);
            this.textboxX_fensaro66.MaxLength = 150;
            this.textboxX_fensaro66.Name = "textboxX_fensaro66";
            this.textboxX_fensaro66.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro66.TabIndex = 304;
            this.textboxX_fensaro66.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro66.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // tabItem6
            // 
            this.tabItem6.AttachedControl = this.tabControlPanel6;
            this.tabItem6.Name = "tabItem6";
            this.tabItem6.Text = "عوارض تاخیر در تمدید پروانه";
            // 
            // tabControlPanel3
            // 
            this.tabControlPanel3.Controls.Add(this.labelX50);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro42);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro34);
            this.tabControlPanel3.Controls.Add(this.labelX40);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro33);
            this.tabControlPanel3.Controls.Add(this.labelX39);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro27);
            this.tabControlPanel3.Controls.Add(this.labelX32);
            this.tabControlPanel3.Controls.Add(this.labelX31);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro26);
            this.tabControlPanel3.Controls.Add(this.labelX30);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro25);
            this.tabControlPanel3.Controls.Add(this.labelX29);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro24);
            this.tabControlPanel3.Controls.Add(this.checkBoxX2);
            this.tabControlPanel3.Controls.Add(this.labelX28);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro23);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro22);
            this.tabControlPanel3.Controls.Add(this.labelX27);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro21);
            this.tabControlPanel3.Controls.Add(this.labelX26);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro20);
            this.tabControlPanel3.Controls.Add(this.labelX25);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro19);
            this.tabControlPanel3.Controls.Add(this.labelX24);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro16);
            this.tabControlPanel3.Controls.Add(this.labelX21);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro17);
            this.tabControlPanel3.Controls.Add(this.labelX22);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro18);
            this.tabControlPanel3.Controls.Add(this.labelX23);
            this.tabControlPanel3.Controls.Add(this.labelX20);
            this.tabControlPanel3.Controls.Add(this.comboBoxEx4);
            this.tabControlPanel3.Controls.Add(this.labelX19);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro15);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro14);
            this.tabControlPanel3.Controls.Add(this.labelX17);
            this.tabControlPanel3.Controls.Add(this.labelX15);
            this.tabControlPanel3.Controls.Add(this.comboBoxEx3);
            this.tabControlPanel3.Controls.Add(this.labelX14);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro13);
            this.tabControlPanel3.Controls.Add(this.comboBoxEx2);
            this.tabControlPanel3.Controls.Add(this.labelX16);
            this.tabControlPanel3.Controls.Add(this.comboBoxEx1);
            this.tabControlPanel3.Controls.Add(this.labelX13);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro12);
            this.tabControlPanel3.Controls.Add(this.labelX12);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro11);
            this.tabControlPanel3.Controls.Add(this.labelX11);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro10);
            this.tabControlPanel3.Controls.Add(this.labelX10);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro9);
            this.tabControlPanel3.Controls.Add(this.labelX9);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro8);
            this.tabControlPanel3.Controls.Add(this.labelX8);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro7);
            this.tabControlPanel3.Controls.Add(this.labelX7);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro6);
            this.tabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel3.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel3.Name = "tabControlPanel3";
            this.tabControlPanel3.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel3.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel3.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Bottom) 
            | DevComponents.DotNetBar.eBorderSide.Right)));
            this.tabControlPanel3.Style.GradientAngle = 90;
            this.tabControlPanel3.TabIndex = 3;
            this.tabControlPanel3.TabItem = this.tabItem3;
            this.tabControlPanel3.Click += new System.EventHandler(this.tabControlPanel3_Click);
            // 
            // labelX50
            // 
            this.labelX50.AutoSize = true;
            this.labelX50.BackColor = System.Drawing.Color.Transparent;
            this.labelX50.Location = new System.Drawing.Point(362, 254);
            this.labelX50.Name = "labelX50";
            this.labelX50.Size = new System.Drawing.Size(33, 15);
            this.labelX50.TabIndex = 303;
            this.labelX50.Text = "شخص";
            // 
            // textboxX_fensaro42
            // 
            this.textboxX_fensaro42.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro42.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro42.Location = new System.Drawing.Point(38, 248);
            this.textboxX_fensaro42.MaxLength = 150;
            this.textboxX_fensaro42.Name = "textboxX_fensaro42";
            this.textboxX_fensaro42.Size = new System.Drawing.Size(219, 20);
            this.textboxX_fensaro42.TabIndex = 302;
            this.textboxX_fensaro42.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro42.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro34
            // 
            this.textboxX_fensaro34.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro34.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro34.Location = new System.Drawing.Point(429, 301);
            this.textboxX_fensaro34.MaxLength = 150;
            this.textboxX_fensaro34.Name = "textboxX_fensaro34";
            this.textboxX_fensaro34.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro34.TabIndex = 301;
            this.textboxX_fensaro34.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro34.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX40
            // 
            this.labelX40.AutoSize = true;
            this.labelX40.BackColor = System.Drawing.Color.Transparent;
            this.labelX40.Location = new System.Drawing.Point(639, 302);
            this.labelX40.Name = "labelX40";
            this.labelX40.Size = new System.Drawing.Size(48, 15);
            this.labelX40.TabIndex = 300;
            this.labelX40.Text = "عرض معبر";
            // 
            // textboxX_fensaro33
            // 
            this.textboxX_fensaro33.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro33.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro33.Location = new System.Drawing.Point(716, 301);
            this.textboxX_fensaro33.MaxLength = 150;
            this.textboxX_fensaro33.Name = "textboxX_fensaro33";
            this.textboxX_fensaro33.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro33.TabIndex = 299;
            this.textboxX_fensaro33.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro33.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX39
            // 
            this.labelX39.AutoSize = true;
            this.labelX39.BackColor = System.Drawing.Color.Transparent;
            this.labelX39.Location = new System.Drawing.Point(915, 302);
            this.labelX39.Name = "labelX39";
            this.labelX39.Size = new System.Drawing.Size(67, 15);
            this.labelX39.TabIndex = 298;
            this.labelX39.Text = "متراژ کل زیر بنا";
            // 
            // textboxX_fensaro27
            // 
            this.textboxX_fensaro27.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro27.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro27.Location = new System.Drawing.Point(38, 450);
            this.textboxX_fensaro27.MaxLength = 150;
            this.textboxX_fensaro27.Name = "textboxX_fensaro27";
            this.textboxX_fensaro27.Size = new System.Drawing.Size(219, 20);
            this.textboxX_fensaro27.TabIndex = 297;
            this.textboxX_fensaro27.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro27.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX32
            // 
            this.labelX32.AutoSize = true;
            this.labelX32.BackColor = System.Drawing.Color.Transparent;
            this.labelX32.Location = new System.Drawing.Point(265, 451);
            this.labelX32.Name = "labelX32";
            this.labelX32.Size = new System.Drawing.Size(130, 15);
            this.labelX32.TabIndex = 296;
            this.labelX32.Text = "جمع مبلغ عوارض صدور پروانه";
            // 
            // labelX31
            // 
            this.labelX31.AutoSize = true;
            this.labelX31.BackColor = System.Drawing.Color.Transparent;
            this.labelX31.Location = new System.Drawing.Point(609, 451);
            this.labelX31.Name = "labelX31";
            this.labelX31.Size = new System.Drawing.Size(78, 15);
            this.labelX31.TabIndex = 295;
            this.labelX31.Text = "مبلغ پیش آمدگی";
            // 
            // textboxX_fensaro26
            // 
            this.textboxX_fensaro26.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro26.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro26.Location = new System.Drawing.Point(533, 502);
            this.textboxX_fensaro26.MaxLength = 150;
            this.textboxX_fensaro26.Name = "textboxX_fensaro26";
            this.textboxX_fensaro26.Size = new System.Drawing.Size(42, 20);
            this.textboxX_fensaro26.TabIndex = 294;
            this.textboxX_fensaro26.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro26.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.textboxX_fensaro26.TextChanged += new System.EventHandler(this.textboxX_fensaro26_TextChanged);
            // 
            // labelX30
            // 
            this.labelX30.AutoSize = true;
            this.labelX30.BackColor = System.Drawing.Color.Transparent;
            this.labelX30.Location = new System.Drawing.Point(311, 502);
            this.labelX30.Name = "labelX30";
            this.labelX30.Size = new System.Drawing.Size(84, 15);
            this.labelX30.TabIndex = 293;
            this.labelX30.Text = "مبلغ پس از تخفیف";
            // 
            // textboxX_fensaro25
            // 
            this.textboxX_fensaro25.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro25.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro25.Location = new System.Drawing.Point(38, 502);
            this.textboxX_fensaro25.MaxLength = 150;
            this.textboxX_fensaro25.Name = "textboxX_fensaro25";
            this.textboxX_fensaro25.Size = new System.Drawing.Size(219, 20);
            this.textboxX_fensaro25.TabIndex = 292;
            this.textboxX_fensaro25.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro25.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX29
            // 
            this.labelX29.AutoSize = true;
            this.labelX29.BackColor = System.Drawing.Color.Transparent;
            this.labelX29.Location = new System.Drawing.Point(655, 503);
            this.labelX29.Name = "labelX29";
            this.labelX29.Size = new System.Drawing.Size(32, 15);
            this.labelX29.TabIndex = 291;
            this.labelX29.Text = "تخفیف";
            // 
            // textboxX_fensaro24
            // 
            this.textboxX_fensaro24.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro24.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro24.Location = new System.Drawing.Point(429, 502);
            this.textboxX_fensaro24.MaxLength = 150;
            this.textboxX_fensaro24.Name = "textboxX_fensaro24";
            this.textboxX_fensaro24.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro24.TabIndex = 290;
            this.textboxX_fensaro24.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro24.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // checkBoxX2
            // 
            this.checkBoxX2.AutoSize = true;
            this.checkBoxX2.BackColor = System.Drawing.Color.Transparent;
            this.checkBoxX2.Location = new System.Drawing.Point(730, 327);
            this.checkBoxX2.Name = "checkBoxX2";
            this.checkBoxX2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX2.Size = new System.Drawing.Size(91, 15);
            this.checkBoxX2.TabIndex = 289;
            this.checkBoxX2.Text = "محاسبه دستی";
            // 
            // labelX28
            // 
            this.labelX28.AutoSize = true;
            this.labelX28.BackColor = System.Drawing.Color.Transparent;
            this.labelX28.Location = new System.Drawing.Point(904, 503);
            this.labelX28.Name = "labelX28";
            this.labelX28.Size = new System.Drawing.Size(78, 15);
            this.labelX28.TabIndex = 288;
            this.labelX28.Text = "جمع مبلغ عوارض";
            // 
            // textboxX_fensaro23
            // 
            this.textboxX_fensaro23.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro23.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro23.Location = new System.Drawing.Point(716, 502);
            this.textboxX_fensaro23.MaxLength = 150;
            this.textboxX_fensaro23.Name = "textboxX_fensaro23";
            this.textboxX_fensaro23.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro23.TabIndex = 287;
            this.textboxX_fensaro23.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro23.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro22
            // 
            this.textboxX_fensaro22.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro22.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro22.Location = new System.Drawing.Point(38, 476);
            this.textboxX_fensaro22.MaxLength = 150;
            this.textboxX_fensaro22.Name = "textboxX_fensaro22";
            this.textboxX_fensaro22.Size = new System.Drawing.Size(219, 20);
            this.textboxX_fensaro22.TabIndex = 286;
            this.textboxX_fensaro22.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro22.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX27
            // 
            this.labelX27.AutoSize = true;
            this.labelX27.BackColor = System.Drawing.Color.Transparent;
            this.labelX27.Location = new System.Drawing.Point(289, 477);
            this.labelX27.Name = "labelX27";
            this.labelX27.Size = new System.Drawing.Size(106, 15);
            this.labelX27.TabIndex = 285;
            this.labelX27.Text = "عوارض حق کارشناسی";
            // 
            // textboxX_fensaro21
            // 
            this.textboxX_fensaro21.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro21.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro21.Location = new System.Drawing.Point(429, 476);
            this.textboxX_fensaro21.MaxLength = 150;
            this.textboxX_fensaro21.Name = "textboxX_fensaro21";
            this.textboxX_fensaro21.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro21.TabIndex = 284;
            this.textboxX_fensaro21.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro21.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX26
            // 
            this.labelX26.AutoSize = true;
            this.labelX26.BackColor = System.Drawing.Color.Transparent;
            this.labelX26.Location = new System.Drawing.Point(540, 477);
            this.labelX26.Name = "labelX26";
            this.labelX26.Size = new System.Drawing.Size(147, 15);
            this.labelX26.TabIndex = 283;
            this.labelX26.Text = "عوارض امور ایمنی و آتش نشانی";
            // 
            // textboxX_fensaro20
            // 
            this.textboxX_fensaro20.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro20.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro20.Location = new System.Drawing.Point(716, 398);
            this.textboxX_fensaro20.MaxLength = 150;
            this.textboxX_fensaro20.Name = "textboxX_fensaro20";
            this.textboxX_fensaro20.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro20.TabIndex = 282;
            this.textboxX_fensaro20.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX25
            // 
            this.labelX25.AutoSize = true;
            this.labelX25.BackColor = System.Drawing.Color.Transparent;
            this.labelX25.Location = new System.Drawing.Point(860, 399);
            this.labelX25.Name = "labelX25";
            this.labelX25.Size = new System.Drawing.Size(122, 15);
            this.labelX25.TabIndex = 281;
            this.labelX25.Text = "متراژ پیش آمدگی طبقه اول";
            // 
            // textboxX_fensaro19
            // 
            this.textboxX_fensaro19.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro19.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro19.Location = new System.Drawing.Point(716, 476);
            this.textboxX_fensaro19.MaxLength = 150;
            this.textboxX_fensaro19.Name = "textboxX_fensaro19";
            this.textboxX_fensaro19.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro19.TabIndex = 280;
            this.textboxX_fensaro19.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX24
            // 
            this.labelX24.AutoSize = true;
            this.labelX24.BackColor = System.Drawing.Color.Transparent;
            this.labelX24.Location = new System.Drawing.Point(867, 477);
            this.labelX24.Name = "labelX24";
            this.labelX24.Size = new System.Drawing.Size(115, 15);
            this.labelX24.TabIndex = 279;
            this.labelX24.Text = "عوارض توسعه فضای سبز";
            // 
            // textboxX_fensaro16
            // 
            this.textboxX_fensaro16.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro16.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro16.Location = new System.Drawing.Point(429, 424);
            this.textboxX_fensaro16.MaxLength = 150;
            this.textboxX_fensaro16.Name = "textboxX_fensaro16";
            this.textboxX_fensaro16.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro16.TabIndex = 278;
            this.textboxX_fensaro16.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX21
            // 
            this.labelX21.AutoSize = true;
            this.labelX21.BackColor = System.Drawing.Color.Transparent;
            this.labelX21.Location = new System.Drawing.Point(632, 424);
            this.labelX21.Name = "labelX21";
            this.labelX21.Size = new System.Drawing.Size(55, 15);
            this.labelX21.TabIndex = 277;
            this.labelX21.Text = "مبلغ عوارض";
            // 
            // textboxX_fensaro17
            // 
            this.textboxX_fensaro17.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro17.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro17.Location = new System.Drawing.Point(429, 372);
            this.textboxX_fensaro17.MaxLength = 150;
            this.textboxX_fensaro17.Name = "textboxX_fensaro17";
            this.textboxX_fensaro17.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro17.TabIndex = 276;
            this.textboxX_fensaro17.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro17.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX22
            // 
            this.labelX22.AutoSize = true;
            this.labelX22.BackColor = System.Drawing.Color.Transparent;
            this.labelX22.Location = new System.Drawing.Point(632, 374);
            this.labelX22.Name = "labelX22";
            this.labelX22.Size = new System.Drawing.Size(55, 15);
            this.labelX22.TabIndex = 275;
            this.labelX22.Text = "مبلغ عوارض";
            // 
            // textboxX_fensaro18
            // 
            this.textboxX_fensaro18.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro18.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro18.Location = new System.Drawing.Point(429, 346);
            this.textboxX_fensaro18.MaxLength = 150;
            this.textboxX_fensaro18.Name = "textboxX_fensaro18";
            this.textboxX_fensaro18.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro18.TabIndex = 274;
            this.textboxX_fensaro18.TypeAll = fensaro.TypeAll.Double;
            this.textboxX_fensaro18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX23
            // 
            this.labelX23.AutoSize = true;
            this.labelX23.BackColor = System.Drawing.Color.Transparent;
            this.labelX23.Location = new System.Drawing.Point(632, 347);
            this.labelX23.Name = "labelX23";
            this.labelX23.Size = new System.Drawing.Size(55, 15);
            this.labelX23.TabIndex = 273;
            this.labelX23.Text = "مبلغ عوارض";
            // 
            // labelX20
            // 
            this.labelX20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX20.AutoSize = true;
            this.labelX20.BackColor = System.Drawing.Color.Transparent;
            this.labelX20.Location = new System.Drawing.Point(263, 426);
            this.labelX20.Name = "labelX20";
            this.labelX20.Size = new System.Drawing.Size(132, 15);
            this.labelX20.TabIndex = 272;
            this.labelX20.Text = "پیش آمدگی طبقه دوم و بالاتر";
            // 
            // comboBoxEx4
            // 
            this.comboBoxEx4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx4.DisplayMember = "Text";
            this.comboBoxEx4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx4.FormattingEnabled = true;
            this.comboBoxEx4.ItemHeight = 14;
        }
    }
}
