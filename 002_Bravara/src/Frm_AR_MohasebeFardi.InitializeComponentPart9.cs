/*
 * Sets the position, input type and event wiring of existing controls on several tab pages,
 * loading grid layouts and button images from the form's resources.
 */
namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : System.Windows.Forms.Form
    {
        /// <summary>
        /// Only assigns properties, so every control field it touches must already be constructed.
        /// </summary>
        private void InitializeComponentPart9()
        {
            System.ComponentModel.ComponentResourceManager reso = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
            Janus.Windows.GridEX.GridEXLayout Dg16_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout Dg17_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            //
            // TMT18
            //
            this.TMT18.Name = "TMT18";
            this.TMT18.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TMT18.Size = new System.Drawing.Size(105, 20);
            this.TMT18.TabIndex = 13;
            this.TMT18.TypeAll = fensaro.TypeAll.Int;
            this.TMT18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMT18.WatermarkText = "مبلغ";
            //
            // TDT18
            //
            this.TDT18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT18.BackColor = System.Drawing.Color.White;
            this.TDT18.Border.Class = "TextBoxBorder";
            this.TDT18.Enabled = false;
            this.TDT18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDT18.Location = new System.Drawing.Point(469, 114);
            this.TDT18.MaxLength = 5;
            this.TDT18.Name = "TDT18";
            this.TDT18.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TDT18.Size = new System.Drawing.Size(42, 20);
            this.TDT18.TabIndex = 12;
            this.TDT18.TypeAll = fensaro.TypeAll.Text;
            this.TDT18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDT18.WatermarkText = "درصد";
            //
            // labelX277
            //
            this.labelX277.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX277.AutoSize = true;
            this.labelX277.BackColor = System.Drawing.Color.Transparent;
            this.labelX277.Location = new System.Drawing.Point(270, 115);
            this.labelX277.Name = "labelX277";
            this.labelX277.Size = new System.Drawing.Size(84, 15);
            this.labelX277.TabIndex = 659;
            this.labelX277.Text = "مبلغ پس از تخفیف";
            //
            // TMabkol18
            //
            this.TMabkol18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol18.BackColor = System.Drawing.Color.White;
            this.TMabkol18.Border.Class = "TextBoxBorder";
            this.TMabkol18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabkol18.Location = new System.Drawing.Point(84, 114);
            this.TMabkol18.MaxLength = 15;
            this.TMabkol18.Name = "TMabkol18";
            this.TMabkol18.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TMabkol18.Size = new System.Drawing.Size(181, 20);
            this.TMabkol18.TabIndex = 10;
            this.TMabkol18.TypeAll = fensaro.TypeAll.Int;
            this.TMabkol18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            //
            // labelX278
            //
            this.labelX278.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX278.AutoSize = true;
            this.labelX278.BackColor = System.Drawing.Color.Transparent;
            this.labelX278.Location = new System.Drawing.Point(510, 116);
            this.labelX278.Name = "labelX278";
            this.labelX278.Size = new System.Drawing.Size(32, 15);
            this.labelX278.TabIndex = 657;
            this.labelX278.Text = "تخفیف";
            //
            // TMabAvarez18
            //
            this.TMabAvarez18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez18.BackColor = System.Drawing.Color.White;
            this.TMabAvarez18.Border.Class = "TextBoxBorder";
            this.TMabAvarez18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabAvarez18.Location = new System.Drawing.Point(775, 114);
            this.TMabAvarez18.MaxLength = 15;
            this.TMabAvarez18.Name = "TMabAvarez18";
            this.TMabAvarez18.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TMabAvarez18.Size = new System.Drawing.Size(110, 20);
            this.TMabAvarez18.TabIndex = 10;
            this.TMabAvarez18.TypeAll = fensaro.TypeAll.Int;
            this.TMabAvarez18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMabAvarez18.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMabAvarez18_KeyUp);
            //
            // labelX279
            //
            this.labelX279.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX279.AutoSize = true;
            this.labelX279.BackColor = System.Drawing.Color.Transparent;
            this.labelX279.Location = new System.Drawing.Point(916, 117);
            this.labelX279.Name = "labelX279";
            this.labelX279.Size = new System.Drawing.Size(55, 15);
            this.labelX279.TabIndex = 655;
            this.labelX279.Text = "مبلغ عوارض";
            //
            // labelX280
            //
            this.labelX280.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX280.AutoSize = true;
            this.labelX280.BackColor = System.Drawing.Color.Transparent;
            this.labelX280.Location = new System.Drawing.Point(947, 140);
            this.labelX280.Name = "labelX280";
            this.labelX280.Size = new System.Drawing.Size(24, 15);
            this.labelX280.TabIndex = 654;
            this.labelX280.Text = "شرح";
            //
            // TSharh18
            //
            this.TSharh18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh18.BackColor = System.Drawing.Color.White;
            this.TSharh18.Border.Class = "TextBoxBorder";
            this.TSharh18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh18.Location = new System.Drawing.Point(84, 140);
            this.TSharh18.MaxLength = 150;
            this.TSharh18.Name = "TSharh18";
            this.TSharh18.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TSharh18.Size = new System.Drawing.Size(801, 20);
            this.TSharh18.TabIndex = 14;
            this.TSharh18.TypeAll = fensaro.TypeAll.Text;
            this.TSharh18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            //
            // labelX281
            //
            this.labelX281.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX281.AutoSize = true;
            this.labelX281.BackColor = System.Drawing.Color.Transparent;
            this.labelX281.Location = new System.Drawing.Point(707, 63);
            this.labelX281.Name = "labelX281";
            this.labelX281.Size = new System.Drawing.Size(50, 15);
            this.labelX281.TabIndex = 652;
            this.labelX281.Text = "تاریخ اعتبار";
            //
            // MohatPay18
            //
            this.MohatPay18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay18.BackColor = System.Drawing.Color.White;
            this.MohatPay18.Border.Class = "TextBoxBorder";
            this.MohatPay18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.MohatPay18.Location = new System.Drawing.Point(580, 62);
            this.MohatPay18.MaxLength = 10;
            this.MohatPay18.Name = "MohatPay18";
            this.MohatPay18.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.MohatPay18.Size = new System.Drawing.Size(106, 20);
            this.MohatPay18.TabIndex = 4;
            this.MohatPay18.TypeAll = fensaro.TypeAll.Date;
            this.MohatPay18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            //
            // ChSaken18
            //
            this.ChSaken18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken18.AutoSize = true;
            this.ChSaken18.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken18.Location = new System.Drawing.Point(589, 90);
            this.ChSaken18.Name = "ChSaken18";
            this.ChSaken18.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken18.Size = new System.Drawing.Size(97, 17);
            this.ChSaken18.TabIndex = 8;
            this.ChSaken18.Text = "محاسبه دستی";
            this.ChSaken18.UseVisualStyleBackColor = false;
            //
            // TDate18
            //
            this.TDate18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate18.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDate18.Border.Class = "TextBoxBorder";
            this.TDate18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDate18.Location = new System.Drawing.Point(775, 62);
            this.TDate18.MaxLength = 10;
            this.TDate18.Name = "TDate18";
            this.TDate18.NoeEjbariAll = fensaro.NoeEjbariAll.Requird;
            this.TDate18.Size = new System.Drawing.Size(110, 20);
            this.TDate18.TabIndex = 3;
            this.TDate18.TypeAll = fensaro.TypeAll.Date;
            this.TDate18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            //
            // BtnDel18
            //
            this.BtnDel18.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnDel18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnDel18.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat;
            this.BtnDel18.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnDel18.Image = ((System.Drawing.Image)(reso.GetObject("BtnDel18.Image")));
            this.BtnDel18.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnDel18.Location = new System.Drawing.Point(176, 86);
            this.BtnDel18.Name = "BtnDel18";
            this.BtnDel18.Size = new System.Drawing.Size(90, 24);
            this.BtnDel18.TabIndex = 669;
            this.BtnDel18.Text = "حذف محاسبه";
            this.BtnDel18.Click += new System.EventHandler(this.BtnDel18_Click);
            //
            // BtnMohasebe18
            //
            this.BtnMohasebe18.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe18.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat;
            this.BtnMohasebe18.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe18.Image = ((System.Drawing.Image)(reso.GetObject("BtnMohasebe18.Image")));
            this.BtnMohasebe18.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe18.Location = new System.Drawing.Point(83, 86);
            this.BtnMohasebe18.Name = "BtnMohasebe18";
            this.BtnMohasebe18.Size = new System.Drawing.Size(90, 24);
            this.BtnMohasebe18.TabIndex = 9;
            this.BtnMohasebe18.Text = "محاسبه";
            this.BtnMohasebe18.Click += new System.EventHandler(this.BtnMohasebe18_Click);
            //
            // tabItem38
            //
            this.tabItem38.AttachedControl = this.tabControlPanel38;
            this.tabItem38.Name = "tabItem38";
            this.tabItem38.Text = "مشخصات ";
            //
            // tabItem22
            //
            this.tabItem22.AttachedControl = this.tabControlPanel22;
            this.tabItem22.Name = "tabItem22";
            this.tabItem22.Text = "تفکیک عرصه";
            //
            // tabControlPanel32
            //
            this.tabControlPanel32.Controls.Add(this.tabControl18);
            this.tabControlPanel32.Controls.Add(this.Dg16);
            this.tabControlPanel32.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel32.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel32.Name = "tabControlPanel32";
            this.tabControlPanel32.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel32.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel32.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel32.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel32.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel32.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel32.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel32.Style.GradientAngle = 90;
            this.tabControlPanel32.TabIndex = 17;
            this.tabControlPanel32.TabItem = this.tabItem32;
            //
            // tabControl18
            //
            this.tabControl18.BackColor = System.Drawing.Color.Transparent;
            this.tabControl18.CanReorderTabs = true;
            this.tabControl18.Controls.Add(this.tabControlPanel34);
            this.tabControl18.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl18.Location = new System.Drawing.Point(1, 394);
            this.tabControl18.Name = "tabControl18";
            this.tabControl18.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl18.SelectedTabIndex = 0;
            this.tabControl18.Size = new System.Drawing.Size(1018, 204);
            this.tabControl18.TabIndex = 209;
            this.tabControl18.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl18.Tabs.Add(this.tabItem34);
            this.tabControl18.TabsVisible = false;
            this.tabControl18.Text = "مشخصات مکان خصوصی";
            //
            // tabControlPanel34
            //
            this.tabControlPanel34.Controls.Add(this.labelX330);
            this.tabControlPanel34.Controls.Add(this.comboTakhfif16);
            this.tabControlPanel34.Controls.Add(this.labelX249);
            this.tabControlPanel34.Controls.Add(this.labelX22);
            this.tabControlPanel34.Controls.Add(this.TTon);
            this.tabControlPanel34.Controls.Add(this.labelX267);
            this.tabControlPanel34.Controls.Add(this.Co1_16);
            this.tabControlPanel34.Controls.Add(this.labelX251);
            this.tabControlPanel34.Controls.Add(this.labelX252);
            this.tabControlPanel34.Controls.Add(this.TMT16);
            this.tabControlPanel34.Controls.Add(this.TDT16);
            this.tabControlPanel34.Controls.Add(this.labelX253);
            this.tabControlPanel34.Controls.Add(this.TMabkol16);
            this.tabControlPanel34.Controls.Add(this.labelX255);
            this.tabControlPanel34.Controls.Add(this.TMabAvarez16);
            this.tabControlPanel34.Controls.Add(this.labelX264);
            this.tabControlPanel34.Controls.Add(this.labelX265);
            this.tabControlPanel34.Controls.Add(this.TSharh16);
            this.tabControlPanel34.Controls.Add(this.labelX266);
            this.tabControlPanel34.Controls.Add(this.MohatPay16);
            this.tabControlPanel34.Controls.Add(this.TNameShakhash16);
            this.tabControlPanel34.Controls.Add(this.ChSaken16);
            this.tabControlPanel34.Controls.Add(this.TDate16);
            this.tabControlPanel34.Controls.Add(this.TId16);
            this.tabControlPanel34.Controls.Add(this.BtnDel16);
            this.tabControlPanel34.Controls.Add(this.BtnMohasebe16);
            this.tabControlPanel34.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel34.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel34.Name = "tabControlPanel34";
            this.tabControlPanel34.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel34.Size = new System.Drawing.Size(1018, 178);
            this.tabControlPanel34.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel34.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel34.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel34.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel34.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel34.Style.GradientAngle = 90;
            this.tabControlPanel34.TabIndex = 1;
            this.tabControlPanel34.TabItem = this.tabItem34;
            //
            // labelX330
            //
            this.labelX330.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX330.AutoSize = true;
            this.labelX330.BackColor = System.Drawing.Color.Transparent;
            this.labelX330.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX330.ForeColor = System.Drawing.Color.Red;
            this.labelX330.Location = new System.Drawing.Point(863, 54);
            this.labelX330.Name = "labelX330";
            this.labelX330.Size = new System.Drawing.Size(10, 19);
            this.labelX330.TabIndex = 10000141;
            this.labelX330.Text = "*";
            //
            // comboTakhfif16
            //
            this.comboTakhfif16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboTakhfif16.DisplayMember = "Text";
            this.comboTakhfif16.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboTakhfif16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTakhfif16.FormattingEnabled = true;
            this.comboTakhfif16.ItemHeight = 14;
            this.comboTakhfif16.Items.AddRange(new object[] {
            this.comboItem182,
            this.comboItem183,
            this.comboItem184,
            this.comboItem185});
            this.comboTakhfif16.Location = new System.Drawing.Point(549, 106);
            this.comboTakhfif16.Name = "comboTakhfif16";
            this.comboTakhfif16.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboTakhfif16.Size = new System.Drawing.Size(131, 20);
            this.comboTakhfif16.TabIndex = 9;
            this.comboTakhfif16.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif16_SelectedIndexChanged);
            //
            // comboItem182
            //
            this.comboItem182.Text = "افراد بهزیستی";
            this.comboItem182.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem182.TextLineAlignment = System.Drawing.StringAlignment.Far;
            //
            // comboItem183
            //
            this.comboItem183.Text = "کمیته امداد";
            this.comboItem183.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem183.TextLineAlignment = System.Drawing.StringAlignment.Far;
            //
            // comboItem184
            //
            this.comboItem184.Text = "مجوز شورا";
            this.comboItem184.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem184.TextLineAlignment = System.Drawing.StringAlignment.Far;
            //
            // comboItem185
            //
            this.comboItem185.Text = "ندارد";
            this.comboItem185.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem185.TextLineAlignment = System.Drawing.StringAlignment.Far;
            //
            // labelX249
            //
            this.labelX249.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX249.AutoSize = true;
            this.labelX249.BackColor = System.Drawing.Color.Transparent;
            this.labelX249.Location = new System.Drawing.Point(687, 109);
            this.labelX249.Name = "labelX249";
            this.labelX249.Size = new System.Drawing.Size(63, 15);
            this.labelX249.TabIndex = 10000140;
            this.labelX249.Text = "شرایط تخفیف";
            //
            // labelX22
            //
            this.labelX22.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX22.AutoSize = true;
            this.labelX22.BackColor = System.Drawing.Color.Transparent;
            this.labelX22.Location = new System.Drawing.Point(378, 54);
            this.labelX22.Name = "labelX22";
            this.labelX22.Size = new System.Drawing.Size(40, 15);
            this.labelX22.TabIndex = 619;
            this.labelX22.Text = "مقدار تن";
            //
            // TTon
            //
            this.TTon.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TTon.BackColor = System.Drawing.Color.LemonChiffon;
            this.TTon.Border.Class = "TextBoxBorder";
            this.TTon.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TTon.Location = new System.Drawing.Point(280, 53);
            this.TTon.MaxLength = 5;
            this.TTon.Name = "TTon";
            this.TTon.NoeEjbariAll = fensaro.NoeEjbariAll.Requird;
            this.TTon.Size = new System.Drawing.Size(92, 20);
            this.TTon.TabIndex = 5;
            this.TTon.TypeAll = fensaro.TypeAll.number;
            this.TTon.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            //
            // labelX267
            //
            this.labelX267.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX267.AutoSize = true;
            this.labelX267.BackColor = System.Drawing.Color.Transparent;
            this.labelX267.Location = new System.Drawing.Point(871, 54);
            this.labelX267.Name = "labelX267";
            this.labelX267.Size = new System.Drawing.Size(74, 15);
            this.labelX267.TabIndex = 615;
            this.labelX267.Text = "نوع وسایط نقلیه";
            //
            // Co1_16
            //
            this.Co1_16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co1_16.DisplayMember = "Text";
            this.Co1_16.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Co1_16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co1_16.FormattingEnabled = true;
            this.Co1_16.ItemHeight = 14;
            this.Co1_16.Items.AddRange(new object[] {
            this.comboItem110,
            this.comboItem111,
            this.comboItem112,
            this.comboItem28});
            this.Co1_16.Location = new System.Drawing.Point(548, 53);
            this.Co1_16.Name = "Co1_16";
            this.Co1_16.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Co1_16.Size = new System.Drawing.Size(313, 20);
            this.Co1_16.TabIndex = 4;
            this.Co1_16.SelectedIndexChanged += new System.EventHandler(this.Co1_16_SelectedIndexChanged);
            this.Co1_16.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co1_16_KeyDown);
            //
            // comboItem110
            //
            this.comboItem110.Text = "وانت، نیسان، تریلی با تراکتور";
            this.comboItem110.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem110.TextLineAlignment = System.Drawing.StringAlignment.Far;
            //
            // comboItem111
            //
            this.comboItem111.Text = "خاور، کمپرسی تک\r\n";
            this.comboItem111.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem111.TextLineAlignment = System.Drawing.StringAlignment.Far;
            //
            // comboItem112
            //
            this.comboItem112.Text = "کمپرسی ده چرخ و بالاتر\r\n";
            this.comboItem112.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem112.TextLineAlignment = System.Drawing.StringAlignment.Far;
            //
            // comboItem28
            //
            this.comboItem28.Text = "تن";
            this.comboItem28.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem28.TextLineAlignment = System.Drawing.StringAlignment.Far;
            //
            // labelX251
            //
            this.labelX251.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX251.AutoSize = true;
            this.labelX251.BackColor = System.Drawing.Color.Transparent;
            this.labelX251.Location = new System.Drawing.Point(378, 28);
            this.labelX251.Name = "labelX251";
            this.labelX251.Size = new System.Drawing.Size(62, 15);
            this.labelX251.TabIndex = 597;
            this.labelX251.Text = "تاریخ محاسبه";
            //
            // labelX252
            //
            this.labelX252.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX252.AutoSize = true;
            this.labelX252.BackColor = System.Drawing.Color.Transparent;
            this.labelX252.Location = new System.Drawing.Point(912, 28);
            this.labelX252.Name = "labelX252";
            this.labelX252.Size = new System.Drawing.Size(33, 15);
            this.labelX252.TabIndex = 600;
            this.labelX252.Text = "شخص";
            //
            // TMT16
            //
            this.TMT16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT16.BackColor = System.Drawing.Color.White;
            this.TMT16.Border.Class = "TextBoxBorder";
            this.TMT16.Enabled = false;
            this.TMT16.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMT16.Location = new System.Drawing.Point(359, 106);
            this.TMT16.MaxLength = 15;
            this.TMT16.Name = "TMT16";
            this.TMT16.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TMT16.Size = new System.Drawing.Size(98, 20);
            this.TMT16.TabIndex = 11;
            this.TMT16.TypeAll = fensaro.TypeAll.Int;
            this.TMT16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMT16.WatermarkText = "مبلغ";
            //
            // TDT16
            //
            this.TDT16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT16.BackColor = System.Drawing.Color.White;
            this.TDT16.Border.Class = "TextBoxBorder";
            this.TDT16.Enabled = false;
            this.TDT16.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDT16.Location = new System.Drawing.Point(456, 106);
            this.TDT16.MaxLength = 5;
            this.TDT16.Name = "TDT16";
            this.TDT16.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TDT16.Size = new System.Drawing.Size(42, 20);
            this.TDT16.TabIndex = 10;
            this.TDT16.TypeAll = fensaro.TypeAll.Text;
            this.TDT16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDT16.WatermarkText = "درصد";
            //
            // labelX253
            //
            this.labelX253.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX253.AutoSize = true;
            this.labelX253.BackColor = System.Drawing.Color.Transparent;
            this.labelX253.Location = new System.Drawing.Point(269, 109);
            this.labelX253.Name = "labelX253";
            this.labelX253.Size = new System.Drawing.Size(84, 15);
            this.labelX253.TabIndex = 611;
            this.labelX253.Text = "مبلغ پس از تخفیف";
            //
            // TMabkol16
            //
            this.TMabkol16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol16.BackColor = System.Drawing.Color.White;
            this.TMabkol16.Border.Class = "TextBoxBorder";
            this.TMabkol16.Enabled = false;
            this.TMabkol16.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabkol16.Location = new System.Drawing.Point(78, 105);
            this.TMabkol16.MaxLength = 150;
            this.TMabkol16.Name = "TMabkol16";
            this.TMabkol16.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TMabkol16.Size = new System.Drawing.Size(185, 20);
            this.TMabkol16.TabIndex = 610;
            this.TMabkol16.TypeAll = fensaro.TypeAll.Int;
            this.TMabkol16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            //
            // labelX255
            //
            this.labelX255.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX255.AutoSize = true;
            this.labelX255.BackColor = System.Drawing.Color.Transparent;
            this.labelX255.Location = new System.Drawing.Point(503, 108);
            this.labelX255.Name = "labelX255";
            this.labelX255.Size = new System.Drawing.Size(32, 15);
            this.labelX255.TabIndex = 609;
            this.labelX255.Text = "تخفیف";
            //
            // TMabAvarez16
            //
            this.TMabAvarez16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez16.BackColor = System.Drawing.Color.White;
            this.TMabAvarez16.Border.Class = "TextBoxBorder";
            this.TMabAvarez16.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabAvarez16.Location = new System.Drawing.Point(756, 105);
            this.TMabAvarez16.MaxLength = 15;
            this.TMabAvarez16.Name = "TMabAvarez16";
            this.TMabAvarez16.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TMabAvarez16.Size = new System.Drawing.Size(105, 20);
            this.TMabAvarez16.TabIndex = 8;
            this.TMabAvarez16.TypeAll = fensaro.TypeAll.Int;
            this.TMabAvarez16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMabAvarez16.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMabAvarez16_KeyUp);
            //
            // labelX264
            //
            this.labelX264.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX264.AutoSize = true;
            this.labelX264.BackColor = System.Drawing.Color.Transparent;
            this.labelX264.Location = new System.Drawing.Point(890, 107);
            this.labelX264.Name = "labelX264";
            this.labelX264.Size = new System.Drawing.Size(55, 15);
            this.labelX264.TabIndex = 607;
            this.labelX264.Text = "مبلغ عوارض";
            //
            // labelX265
            //
            this.labelX265.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX265.AutoSize = true;
            this.labelX265.BackColor = System.Drawing.Color.Transparent;
            this.labelX265.Location = new System.Drawing.Point(921, 131);
            this.labelX265.Name = "labelX265";
            this.labelX265.Size = new System.Drawing.Size(24, 15);
            this.labelX265.TabIndex = 606;
            this.labelX265.Text = "شرح";
            //
            // TSharh16
            //
            this.TSharh16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh16.BackColor = System.Drawing.Color.White;
            this.TSharh16.Border.Class = "TextBoxBorder";
            this.TSharh16.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh16.Location = new System.Drawing.Point(78, 131);
            this.TSharh16.MaxLength = 150;
            this.TSharh16.Name = "TSharh16";
            this.TSharh16.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TSharh16.Size = new System.Drawing.Size(783, 20);
            this.TSharh16.TabIndex = 12;
            this.TSharh16.TypeAll = fensaro.TypeAll.Text;
            this.TSharh16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            //
            // labelX266
            //
            this.labelX266.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX266.AutoSize = true;
            this.labelX266.BackColor = System.Drawing.Color.Transparent;
            this.labelX266.Location = new System.Drawing.Point(176, 28);
            this.labelX266.Name = "labelX266";
            this.labelX266.Size = new System.Drawing.Size(50, 15);
            this.labelX266.TabIndex = 604;
            this.labelX266.Text = "تاریخ اعتبار";
            //
            // MohatPay16
            //
            this.MohatPay16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay16.BackColor = System.Drawing.Color.White;
            this.MohatPay16.Border.Class = "TextBoxBorder";
            this.MohatPay16.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.MohatPay16.Location = new System.Drawing.Point(78, 27);
            this.MohatPay16.MaxLength = 10;
            this.MohatPay16.Name = "MohatPay16";
            this.MohatPay16.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.MohatPay16.Size = new System.Drawing.Size(92, 20);
            this.MohatPay16.TabIndex = 3;
            this.MohatPay16.TypeAll = fensaro.TypeAll.Text;
            this.MohatPay16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            //
            // TNameShakhash16
            //
            this.TNameShakhash16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash16.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNameShakhash16.Border.Class = "TextBoxBorder";
            this.TNameShakhash16.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNameShakhash16.Location = new System.Drawing.Point(548, 27);
            this.TNameShakhash16.MaxLength = 150;
            this.TNameShakhash16.Name = "TNameShakhash16";
            this.TNameShakhash16.NoeEjbariAll = fensaro.NoeEjbariAll.Requird;
            this.TNameShakhash16.ReadOnly = true;
            this.TNameShakhash16.Size = new System.Drawing.Size(313, 20);
            this.TNameShakhash16.TabIndex = 1;
            this.TNameShakhash16.TypeAll = fensaro.TypeAll.Text;
            this.TNameShakhash16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNameShakhash16.WatermarkText = "انتخاب با F1";
            //
            // ChSaken16
            //
            this.ChSaken16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken16.AutoSize = true;
            this.ChSaken16.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken16.Location = new System.Drawing.Point(769, 79);
            this.ChSaken16.Name = "ChSaken16";
            this.ChSaken16.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken16.Size = new System.Drawing.Size(97, 17);
            this.ChSaken16.TabIndex = 6;
            this.ChSaken16.Text = "محاسبه دستی";
            this.ChSaken16.UseVisualStyleBackColor = false;
            //
            // TDate16
            //
            this.TDate16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate16.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDate16.Border.Class = "TextBoxBorder";
            this.TDate16.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDate16.Location = new System.Drawing.Point(280, 27);
            this.TDate16.MaxLength = 10;
            this.TDate16.Name = "TDate16";
            this.TDate16.NoeEjbariAll = fensaro.NoeEjbariAll.Requird;
            this.TDate16.Size = new System.Drawing.Size(92, 20);
            this.TDate16.TabIndex = 2;
            this.TDate16.TypeAll = fensaro.TypeAll.Date;
            this.TDate16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            //
            // TId16
            //
            this.TId16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId16.BackColor = System.Drawing.Color.White;
            this.TId16.Border.Class = "TextBoxBorder";
            this.TId16.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId16.Location = new System.Drawing.Point(11, 39);
            this.TId16.MaxLength = 9;
            this.TId16.Name = "TId16";
            this.TId16.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TId16.ShortcutsEnabled = false;
            this.TId16.Size = new System.Drawing.Size(30, 20);
            this.TId16.TabIndex = 0;
            this.TId16.TypeAll = fensaro.TypeAll.number;
            this.TId16.Visible = false;
            this.TId16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId16.TextChanged += new System.EventHandler(this.TId16_TextChanged);
            //
            // BtnDel16
            //
            this.BtnDel16.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnDel16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnDel16.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat;
            this.BtnDel16.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnDel16.Image = ((System.Drawing.Image)(reso.GetObject("BtnDel16.Image")));
            this.BtnDel16.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnDel16.Location = new System.Drawing.Point(173, 76);
            this.BtnDel16.Name = "BtnDel16";
            this.BtnDel16.Size = new System.Drawing.Size(90, 24);
            this.BtnDel16.TabIndex = 617;
            this.BtnDel16.Text = "حذف محاسبه";
            this.BtnDel16.Click += new System.EventHandler(this.BtnDel16_Click);
            //
            // BtnMohasebe16
            //
            this.BtnMohasebe16.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe16.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat;
            this.BtnMohasebe16.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe16.Image = ((System.Drawing.Image)(reso.GetObject("BtnMohasebe16.Image")));
            this.BtnMohasebe16.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe16.Location = new System.Drawing.Point(80, 76);
            this.BtnMohasebe16.Name = "BtnMohasebe16";
            this.BtnMohasebe16.Size = new System.Drawing.Size(90, 24);
            this.BtnMohasebe16.TabIndex = 7;
            this.BtnMohasebe16.Text = "محاسبه";
            this.BtnMohasebe16.Click += new System.EventHandler(this.BtnMohasebe16_Click);
            //
            // tabItem34
            //
            this.tabItem34.AttachedControl = this.tabControlPanel34;
            this.tabItem34.Name = "tabItem34";
            this.tabItem34.Text = "مشخصات ";
            //
            // Dg16
            //
            this.Dg16.AlternatingColors = true;
            this.Dg16.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.Dg16.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg16_DesignTimeLayout.LayoutString = reso.GetString("Dg16_DesignTimeLayout.LayoutString");
            this.Dg16.DesignTimeLayout = Dg16_DesignTimeLayout;
            this.Dg16.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg16.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg16.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg16.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg16.GroupByBoxVisible = false;
            this.Dg16.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg16.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg16.Location = new System.Drawing.Point(1, 0);
            this.Dg16.Name = "Dg16";
            this.Dg16.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg16.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg16.ScrollBarWidth = 17;
            this.Dg16.Size = new System.Drawing.Size(1018, 388);
            this.Dg16.TabIndex = 208;
            this.Dg16.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            //
            // tabItem32
            //
            this.tabItem32.AttachedControl = this.tabControlPanel32;
            this.tabItem32.Name = "tabItem32";
            this.tabItem32.Text = "جریمه تخلیه نخاله";
            //
            // tabControlPanel21
            //
            this.tabControlPanel21.Controls.Add(this.Dg17);
            this.tabControlPanel21.Controls.Add(this.tabControl12);
            this.tabControlPanel21.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel21.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel21.Name = "tabControlPanel21";
            this.tabControlPanel21.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel21.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel21.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel21.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel21.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel21.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel21.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel21.Style.GradientAngle = 90;
            this.tabControlPanel21.TabIndex = 18;
            this.tabControlPanel21.TabItem = this.tabItem21;
            //
            // Dg17
            //
            this.Dg17.AlternatingColors = true;
            this.Dg17.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.Dg17.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg17_DesignTimeLayout.LayoutString = reso.GetString("Dg17_DesignTimeLayout.LayoutString");
            this.Dg17.DesignTimeLayout = Dg17_DesignTimeLayout;
            this.Dg17.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg17.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg17.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg17.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg17.GroupByBoxVisible = false;
            this.Dg17.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg17.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg17.Location = new System.Drawing.Point(10, 0);
            this.Dg17.Name = "Dg17";
            this.Dg17.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg17.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg17.ScrollBarWidth = 17;
            this.Dg17.Size = new System.Drawing.Size(1010, 314);
            this.Dg17.TabIndex = 209;
            this.Dg17.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            //
            // tabControl12
            //
            this.tabControl12.BackColor = System.Drawing.Color.Transparent;
            this.tabControl12.CanReorderTabs = true;
            this.tabControl12.Controls.Add(this.tabControlPanel36);
            this.tabControl12.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl12.Location = new System.Drawing.Point(1, 317);
            this.tabControl12.Name = "tabControl12";
            this.tabControl12.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl12.SelectedTabIndex = 0;
            this.tabControl12.Size = new System.Drawing.Size(1018, 281);
            this.tabControl12.TabIndex = 192;
            this.tabControl12.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl12.Tabs.Add(this.tabItem36);
            this.tabControl12.TabsVisible = false;
            this.tabControl12.Text = "مشخصات مکان خصوصی";
            //
            // tabControlPanel36
            //
            this.tabControlPanel36.Controls.Add(this.comboTakhfif17);
            this.tabControlPanel36.Controls.Add(this.labelX202);
            this.tabControlPanel36.Controls.Add(this.dataGridView4);
            this.tabControlPanel36.Controls.Add(this.TId17);
            this.tabControlPanel36.Controls.Add(this.TNameShakhash17);
            this.tabControlPanel36.Controls.Add(this.labelX269);
            this.tabControlPanel36.Controls.Add(this.labelX270);
            this.tabControlPanel36.Controls.Add(this.TMT17);
            this.tabControlPanel36.Controls.Add(this.TDT17);
            this.tabControlPanel36.Controls.Add(this.labelX271);
            this.tabControlPanel36.Controls.Add(this.TMabkol17);
            this.tabControlPanel36.Controls.Add(this.labelX272);
            this.tabControlPanel36.Controls.Add(this.TMabAvarez17);
            this.tabControlPanel36.Controls.Add(this.labelX273);
            this.tabControlPanel36.Controls.Add(this.labelX274);
            this.tabControlPanel36.Controls.Add(this.TSharh17);
            this.tabControlPanel36.Controls.Add(this.labelX275);
            this.tabControlPanel36.Controls.Add(this.MohatPay17);
            this.tabControlPanel36.Controls.Add(this.ChSaken17);
            this.tabControlPanel36.Controls.Add(this.TDate17);
            this.tabControlPanel36.Controls.Add(this.BtnDel17);
            this.tabControlPanel36.Controls.Add(this.BtnMohasebe17);
            this.tabControlPanel36.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel36.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel36.Name = "tabControlPanel36";
            this.tabControlPanel36.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel36.Size = new System.Drawing.Size(1018, 255);
            this.tabControlPanel36.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel36.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel36.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel36.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel36.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel36.Style.GradientAngle = 90;
            this.tabControlPanel36.TabIndex = 1;
            this.tabControlPanel36.TabItem = this.tabItem36;
            //
            // comboTakhfif17
            //
            this.comboTakhfif17.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboTakhfif17.DisplayMember = "Text";
            this.comboTakhfif17.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboTakhfif17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTakhfif17.FormattingEnabled = true;
            this.comboTakhfif17.ItemHeight = 14;
        }
    }
}
