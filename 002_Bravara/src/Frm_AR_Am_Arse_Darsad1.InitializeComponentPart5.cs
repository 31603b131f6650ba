/*
 * Sets layout, styling, input rules and event handlers for tab panels, inputs and grids.
 */
namespace Bravara
{
    partial class Frm_AR_Am_Arse_Darsad1
    {
        private void InitializeComponentPart5()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Am_Arse_Darsad1));
            Janus.Windows.GridEX.GridEXLayout DgDarsadParvane_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            // 
            // tabControlPanel7
            // 
            this.tabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel7.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel7.Name = "tabControlPanel7";
            this.tabControlPanel7.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel7.Size = new System.Drawing.Size(1026, 142);
            this.tabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel7.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel7.Style.GradientAngle = 90;
            this.tabControlPanel7.TabIndex = 1;
            this.tabControlPanel7.TabItem = this.tabItem7;
            // 
            // ZPSH
            // 
            this.ZPSH.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ZPSH.BackColor = System.Drawing.Color.LemonChiffon;
            this.ZPSH.Border.Class = "TextBoxBorder";
            this.ZPSH.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.ZPSH.Location = new System.Drawing.Point(46, 83);
            this.ZPSH.MaxLength = 6;
            this.ZPSH.Name = "ZPSH";
            this.ZPSH.NoeEjbariAll = fensaro.NoeEjbariAll.NumericPorsant;
            this.ZPSH.Size = new System.Drawing.Size(51, 20);
            this.ZPSH.TabIndex = 267;
            this.ZPSH.TypeAll = fensaro.TypeAll.number;
            this.ZPSH.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.ZPSH.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.ZPSH_KeyPress);
            // 
            // labelX63
            // 
            this.labelX63.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX63.AutoSize = true;
            this.labelX63.BackColor = System.Drawing.Color.Transparent;
            this.labelX63.Location = new System.Drawing.Point(103, 86);
            this.labelX63.Name = "labelX63";
            this.labelX63.Size = new System.Drawing.Size(147, 15);
            this.labelX63.TabIndex = 275;
            this.labelX63.Text = "پیش آمدگی به حیاط  سرپوشیده";
            // 
            // ZPBH
            // 
            this.ZPBH.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ZPBH.BackColor = System.Drawing.Color.LemonChiffon;
            this.ZPBH.Border.Class = "TextBoxBorder";
            this.ZPBH.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.ZPBH.Location = new System.Drawing.Point(260, 83);
            this.ZPBH.MaxLength = 6;
            this.ZPBH.Name = "ZPBH";
            this.ZPBH.NoeEjbariAll = fensaro.NoeEjbariAll.NumericPorsant;
            this.ZPBH.Size = new System.Drawing.Size(51, 20);
            this.ZPBH.TabIndex = 266;
            this.ZPBH.TypeAll = fensaro.TypeAll.number;
            this.ZPBH.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.ZPBH.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.ZPBH_KeyPress);
            // 
            // labelX64
            // 
            this.labelX64.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX64.AutoSize = true;
            this.labelX64.BackColor = System.Drawing.Color.Transparent;
            this.labelX64.Location = new System.Drawing.Point(326, 85);
            this.labelX64.Name = "labelX64";
            this.labelX64.Size = new System.Drawing.Size(114, 15);
            this.labelX64.TabIndex = 274;
            this.labelX64.Text = "پیش آمدگی به حیاط روباز";
            // 
            // TIdDP
            // 
            this.TIdDP.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdDP.BackColor = System.Drawing.Color.White;
            this.TIdDP.Border.Class = "TextBoxBorder";
            this.TIdDP.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TIdDP.Location = new System.Drawing.Point(974, 4);
            this.TIdDP.MaxLength = 10;
            this.TIdDP.Name = "TIdDP";
            this.TIdDP.NoeEjbariAll = fensaro.NoeEjbariAll.TextAll;
            this.TIdDP.Size = new System.Drawing.Size(48, 20);
            this.TIdDP.TabIndex = 271;
            this.TIdDP.TypeAll = fensaro.TypeAll.TextFaAdadFreeSpace;
            this.TIdDP.Visible = false;
            this.TIdDP.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdDP.TextChanged += new System.EventHandler(this.TIdDP_TextChanged);
            // 
            // Zavabet
            // 
            this.Zavabet.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Zavabet.DisplayMember = "Text";
            this.Zavabet.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Zavabet.FormattingEnabled = true;
            this.Zavabet.ItemHeight = 14;
            this.Zavabet.Items.AddRange(new object[] {
            this.comboItem13,
            this.comboItem14});
            this.Zavabet.Location = new System.Drawing.Point(46, 34);
            this.Zavabet.Name = "Zavabet";
            this.Zavabet.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Zavabet.Size = new System.Drawing.Size(110, 20);
            this.Zavabet.TabIndex = 258;
            this.Zavabet.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Zavabet_KeyDown);
            // 
            // comboItem13
            // 
            this.comboItem13.Text = "مطابق ضوابط";
            this.comboItem13.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem13.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem14
            // 
            this.comboItem14.Text = "خارج از ضوابط";
            this.comboItem14.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem14.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // ZPS
            // 
            this.ZPS.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ZPS.BackColor = System.Drawing.Color.LemonChiffon;
            this.ZPS.Border.Class = "TextBoxBorder";
            this.ZPS.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.ZPS.Location = new System.Drawing.Point(445, 83);
            this.ZPS.MaxLength = 6;
            this.ZPS.Name = "ZPS";
            this.ZPS.NoeEjbariAll = fensaro.NoeEjbariAll.NumericPorsant;
            this.ZPS.Size = new System.Drawing.Size(51, 20);
            this.ZPS.TabIndex = 265;
            this.ZPS.TypeAll = fensaro.TypeAll.number;
            this.ZPS.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.ZPS.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.ZPS_KeyPress);
            // 
            // labelX13
            // 
            this.labelX13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX13.AutoSize = true;
            this.labelX13.BackColor = System.Drawing.Color.Transparent;
            this.labelX13.Location = new System.Drawing.Point(383, 61);
            this.labelX13.Name = "labelX13";
            this.labelX13.Size = new System.Drawing.Size(57, 15);
            this.labelX13.TabIndex = 250;
            this.labelX13.Text = "طبقه همکف";
            // 
            // labelX22
            // 
            this.labelX22.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX22.AutoSize = true;
            this.labelX22.BackColor = System.Drawing.Color.Transparent;
            this.labelX22.Location = new System.Drawing.Point(503, 84);
            this.labelX22.Name = "labelX22";
            this.labelX22.Size = new System.Drawing.Size(147, 15);
            this.labelX22.TabIndex = 270;
            this.labelX22.Text = "پیش آمدگی به شارع سرپوشیده";
            // 
            // labelX12
            // 
            this.labelX12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX12.AutoSize = true;
            this.labelX12.BackColor = System.Drawing.Color.Transparent;
            this.labelX12.Location = new System.Drawing.Point(956, 109);
            this.labelX12.Name = "labelX12";
            this.labelX12.Size = new System.Drawing.Size(24, 15);
            this.labelX12.TabIndex = 251;
            this.labelX12.Text = "شرح";
            // 
            // ZPB
            // 
            this.ZPB.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ZPB.BackColor = System.Drawing.Color.LemonChiffon;
            this.ZPB.Border.Class = "TextBoxBorder";
            this.ZPB.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.ZPB.Location = new System.Drawing.Point(665, 83);
            this.ZPB.MaxLength = 6;
            this.ZPB.Name = "ZPB";
            this.ZPB.NoeEjbariAll = fensaro.NoeEjbariAll.NumericPorsant;
            this.ZPB.Size = new System.Drawing.Size(51, 20);
            this.ZPB.TabIndex = 264;
            this.ZPB.TypeAll = fensaro.TypeAll.number;
            this.ZPB.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.ZPB.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.ZPB_KeyPress);
            // 
            // Sharh
            // 
            this.Sharh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Sharh.BackColor = System.Drawing.Color.White;
            this.Sharh.Border.Class = "TextBoxBorder";
            this.Sharh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.Sharh.Location = new System.Drawing.Point(46, 108);
            this.Sharh.MaxLength = 500;
            this.Sharh.Name = "Sharh";
            this.Sharh.NoeEjbariAll = fensaro.NoeEjbariAll.TextAll;
            this.Sharh.Size = new System.Drawing.Size(847, 20);
            this.Sharh.TabIndex = 268;
            this.Sharh.TypeAll = fensaro.TypeAll.number;
            this.Sharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.Sharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Sharh_KeyDown);
            // 
            // labelX19
            // 
            this.labelX19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX19.AutoSize = true;
            this.labelX19.BackColor = System.Drawing.Color.Transparent;
            this.labelX19.Location = new System.Drawing.Point(722, 84);
            this.labelX19.Name = "labelX19";
            this.labelX19.Size = new System.Drawing.Size(117, 15);
            this.labelX19.TabIndex = 268;
            this.labelX19.Text = "پیش آمدگی به شارع روباز";
            // 
            // labelX11
            // 
            this.labelX11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX11.AutoSize = true;
            this.labelX11.BackColor = System.Drawing.Color.Transparent;
            this.labelX11.Location = new System.Drawing.Point(927, 12);
            this.labelX11.Name = "labelX11";
            this.labelX11.Size = new System.Drawing.Size(51, 15);
            this.labelX11.TabIndex = 253;
            this.labelX11.Text = "گروه روستا";
            this.labelX11.Visible = false;
            // 
            // ZTD
            // 
            this.ZTD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ZTD.BackColor = System.Drawing.Color.LemonChiffon;
            this.ZTD.Border.Class = "TextBoxBorder";
            this.ZTD.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.ZTD.Location = new System.Drawing.Point(842, 83);
            this.ZTD.MaxLength = 6;
            this.ZTD.Name = "ZTD";
            this.ZTD.NoeEjbariAll = fensaro.NoeEjbariAll.NumericPorsant;
            this.ZTD.Size = new System.Drawing.Size(51, 20);
            this.ZTD.TabIndex = 263;
            this.ZTD.TypeAll = fensaro.TypeAll.number;
            this.ZTD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.ZTD.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.ZTD_KeyPress);
            // 
            // DateAs
            // 
            this.DateAs.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.DateAs.BackColor = System.Drawing.Color.LemonChiffon;
            this.DateAs.Border.Class = "TextBoxBorder";
            this.DateAs.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.DateAs.Location = new System.Drawing.Point(785, 59);
            this.DateAs.MaxLength = 10;
            this.DateAs.Name = "DateAs";
            this.DateAs.NoeEjbariAll = fensaro.NoeEjbariAll.NumericPorsant;
            this.DateAs.Size = new System.Drawing.Size(110, 20);
            this.DateAs.TabIndex = 259;
            this.DateAs.TypeAll = fensaro.TypeAll.PDate;
            this.DateAs.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.DateAs.TextChanged += new System.EventHandler(this.textboxX_chekad11_TextChanged);
            // 
            // labelX20
            // 
            this.labelX20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX20.AutoSize = true;
            this.labelX20.BackColor = System.Drawing.Color.Transparent;
            this.labelX20.Location = new System.Drawing.Point(905, 85);
            this.labelX20.Name = "labelX20";
            this.labelX20.Size = new System.Drawing.Size(75, 15);
            this.labelX20.TabIndex = 266;
            this.labelX20.Text = "طبقه دوم و بالاتر";
            // 
            // GrohRosta
            // 
            this.GrohRosta.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.GrohRosta.DisplayMember = "Text";
            this.GrohRosta.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.GrohRosta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.GrohRosta.FormattingEnabled = true;
            this.GrohRosta.ItemHeight = 14;
            this.GrohRosta.Items.AddRange(new object[] {
            this.comboItem40,
            this.comboItem41,
            this.comboItem18,
            this.comboItem19,
            this.comboItem20});
            this.GrohRosta.Location = new System.Drawing.Point(785, 11);
            this.GrohRosta.Name = "GrohRosta";
            this.GrohRosta.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.GrohRosta.Size = new System.Drawing.Size(110, 20);
            this.GrohRosta.TabIndex = 255;
            this.GrohRosta.Visible = false;
            this.GrohRosta.KeyDown += new System.Windows.Forms.KeyEventHandler(this.GrohRosta_KeyDown);
            // 
            // comboItem40
            // 
            this.comboItem40.Text = "الف";
            this.comboItem40.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem40.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem41
            // 
            this.comboItem41.Text = "ب";
            this.comboItem41.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem41.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem18
            // 
            this.comboItem18.Text = "ج";
            this.comboItem18.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem18.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem19
            // 
            this.comboItem19.Text = "د";
            this.comboItem19.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem19.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem20
            // 
            this.comboItem20.Text = "ه";
            this.comboItem20.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem20.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // ZTA
            // 
            this.ZTA.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ZTA.BackColor = System.Drawing.Color.LemonChiffon;
            this.ZTA.Border.Class = "TextBoxBorder";
            this.ZTA.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.ZTA.Location = new System.Drawing.Point(46, 59);
            this.ZTA.MaxLength = 6;
            this.ZTA.Name = "ZTA";
            this.ZTA.NoeEjbariAll = fensaro.NoeEjbariAll.NumericPorsant;
            this.ZTA.Size = new System.Drawing.Size(51, 20);
            this.ZTA.TabIndex = 262;
            this.ZTA.TypeAll = fensaro.TypeAll.number;
            this.ZTA.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.ZTA.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.ZTA_KeyPress);
            // 
            // labelX14
            // 
            this.labelX14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX14.AutoSize = true;
            this.labelX14.BackColor = System.Drawing.Color.Transparent;
            this.labelX14.Location = new System.Drawing.Point(947, 35);
            this.labelX14.Name = "labelX14";
            this.labelX14.Size = new System.Drawing.Size(31, 15);
            this.labelX14.TabIndex = 256;
            this.labelX14.Text = "کاربری";
            // 
            // labelX10
            // 
            this.labelX10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX10.AutoSize = true;
            this.labelX10.BackColor = System.Drawing.Color.Transparent;
            this.labelX10.Location = new System.Drawing.Point(134, 58);
            this.labelX10.Name = "labelX10";
            this.labelX10.Size = new System.Drawing.Size(116, 15);
            this.labelX10.TabIndex = 264;
            this.labelX10.Text = "زیر زمین، پیلوت، طبقه اول";
            // 
            // Karbari
            // 
            this.Karbari.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Karbari.DisplayMember = "Text";
            this.Karbari.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Karbari.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Karbari.FormattingEnabled = true;
            this.Karbari.ItemHeight = 14;
            this.Karbari.Items.AddRange(new object[] {
            this.comboItem8,
            this.comboItem9,
            this.comboItem10,
            this.comboItem11,
            this.comboItem12,
            this.comboItem15,
            this.comboItem16,
            this.comboItem17});
            this.Karbari.Location = new System.Drawing.Point(445, 34);
            this.Karbari.Name = "Karbari";
            this.Karbari.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Karbari.Size = new System.Drawing.Size(450, 20);
            this.Karbari.TabIndex = 256;
            this.Karbari.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Karbari_KeyDown);
            // 
            // comboItem8
            // 
            this.comboItem8.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
            this.comboItem8.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem8.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem9
            // 
            this.comboItem9.Text = "مجتمع مسکونی (چند واحدی)";
            this.comboItem9.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem9.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem10
            // 
            this.comboItem10.Text = "تجاری، مجتمع تجاری متمرکز";
            this.comboItem10.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem10.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem11
            // 
            this.comboItem11.Text = "اداری";
            this.comboItem11.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem11.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem12
            // 
            this.comboItem12.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
            this.comboItem12.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem12.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem15
            // 
            this.comboItem15.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
            this.comboItem15.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem15.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem16
            // 
            this.comboItem16.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
            this.comboItem16.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem16.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem17
            // 
            this.comboItem17.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
            this.comboItem17.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem17.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // ZTH
            // 
            this.ZTH.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ZTH.BackColor = System.Drawing.Color.LemonChiffon;
            this.ZTH.Border.Class = "TextBoxBorder";
            this.ZTH.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.ZTH.Location = new System.Drawing.Point(260, 59);
            this.ZTH.MaxLength = 6;
            this.ZTH.Name = "ZTH";
            this.ZTH.NoeEjbariAll = fensaro.NoeEjbariAll.NumericPorsant;
            this.ZTH.Size = new System.Drawing.Size(51, 20);
            this.ZTH.TabIndex = 261;
            this.ZTH.TypeAll = fensaro.TypeAll.number;
            this.ZTH.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.ZTH.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.ZTH_KeyPress);
            // 
            // labelX16
            // 
            this.labelX16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX16.AutoSize = true;
            this.labelX16.BackColor = System.Drawing.Color.Transparent;
            this.labelX16.Location = new System.Drawing.Point(222, 33);
            this.labelX16.Name = "labelX16";
            this.labelX16.Size = new System.Drawing.Size(28, 15);
            this.labelX16.TabIndex = 258;
            this.labelX16.Text = "ضوابط";
            // 
            // DateTa
            // 
            this.DateTa.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.DateTa.BackColor = System.Drawing.Color.White;
            this.DateTa.Border.Class = "TextBoxBorder";
            this.DateTa.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.DateTa.Location = new System.Drawing.Point(445, 59);
            this.DateTa.MaxLength = 10;
            this.DateTa.Name = "DateTa";
            this.DateTa.NoeEjbariAll = fensaro.NoeEjbariAll.TextAll;
            this.DateTa.Size = new System.Drawing.Size(110, 20);
            this.DateTa.TabIndex = 260;
            this.DateTa.TypeAll = fensaro.TypeAll.PDate;
            this.DateTa.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX17
            // 
            this.labelX17.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX17.AutoSize = true;
            this.labelX17.BackColor = System.Drawing.Color.Transparent;
            this.labelX17.Location = new System.Drawing.Point(927, 61);
            this.labelX17.Name = "labelX17";
            this.labelX17.Size = new System.Drawing.Size(53, 15);
            this.labelX17.TabIndex = 260;
            this.labelX17.Text = "تاریخ اجرا از";
            // 
            // labelX18
            // 
            this.labelX18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX18.AutoSize = true;
            this.labelX18.BackColor = System.Drawing.Color.Transparent;
            this.labelX18.Location = new System.Drawing.Point(598, 63);
            this.labelX18.Name = "labelX18";
            this.labelX18.Size = new System.Drawing.Size(52, 15);
            this.labelX18.TabIndex = 261;
            this.labelX18.Text = "تاریخ اجرا تا";
            // 
            // tabItem7
            // 
            this.tabItem7.AttachedControl = this.tabControlPanel7;
            this.tabItem7.Name = "tabItem7";
            this.tabItem7.Text = "ضرایب";
            // 
            // DgDarsadParvane
            // 
            this.DgDarsadParvane.AlternatingColors = true;
            this.DgDarsadParvane.BackColor = System.Drawing.Color.WhiteSmoke;
            DgDarsadParvane_DesignTimeLayout.LayoutString = resources.GetString("DgDarsadParvane_DesignTimeLayout.LayoutString");
            this.DgDarsadParvane.DesignTimeLayout = DgDarsadParvane_DesignTimeLayout;
            this.DgDarsadParvane.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgDarsadParvane.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgDarsadParvane.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.DgDarsadParvane.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgDarsadParvane.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgDarsadParvane.GroupByBoxVisible = false;
            this.DgDarsadParvane.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgDarsadParvane.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgDarsadParvane.Location = new System.Drawing.Point(1, 1);
            this.DgDarsadParvane.Name = "DgDarsadParvane";
            this.DgDarsadParvane.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgDarsadParvane.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgDarsadParvane.ScrollBarWidth = 17;
            this.DgDarsadParvane.Size = new System.Drawing.Size(1026, 625);
            this.DgDarsadParvane.TabIndex = 195;
            this.DgDarsadParvane.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgDarsadParvane.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgDarsadParvane_MouseUp);
            this.DgDarsadParvane.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgDarsadParvane_KeyUp);
            // 
            // tabItem4
            // 
            this.tabItem4.AttachedControl = this.tabControlPanel4;
            this.tabItem4.Name = "tabItem4";
            this.tabItem4.Text = "ضریب B صدور پروانه ساختمانی";
            this.tabItem4.Visible = false;
            // 
            // tabControlPanel1
            // 
            this.tabControlPanel1.Controls.Add(this.Dg);
            this.tabControlPanel1.Controls.Add(this.tabControl2);
            this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel1.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel1.Name = "tabControlPanel1";
            this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel1.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel1.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel1.Style.GradientAngle = 90;
            this.tabControlPanel1.TabIndex = 0;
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
            this.Dg.Size = new System.Drawing.Size(1026, 486);
            this.Dg.TabIndex = 201;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg.DoubleClick += new System.EventHandler(this.Dg_DoubleClick);
            this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
            this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
            // 
            // tabControl2
            // 
            this.tabControl2.CanReorderTabs = false;
            this.tabControl2.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl2.Controls.Add(this.tabControlPanel3);
            this.tabControl2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl2.Location = new System.Drawing.Point(1, 487);
            this.tabControl2.Name = "tabControl2";
            this.tabControl2.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl2.SelectedTabIndex = 0;
            this.tabControl2.Size = new System.Drawing.Size(1026, 139);
            this.tabControl2.TabIndex = 200;
            this.tabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl2.Tabs.Add(this.tabItem3);
            this.tabControl2.TabsVisible = false;
            this.tabControl2.Text = "tabControl2";
            this.tabControl2.Click += new System.EventHandler(this.tabControl2_Click);
            // 
            // tabControlPanel3
            // 
            this.tabControlPanel3.Controls.Add(this.Co1);
            this.tabControlPanel3.Controls.Add(this.labelX3);
            this.tabControlPanel3.Controls.Add(this.labelX1);
            this.tabControlPanel3.Controls.Add(this.TId);
            this.tabControlPanel3.Controls.Add(this.TName);
            this.tabControlPanel3.Controls.Add(this.TSharh);
            this.tabControlPanel3.Controls.Add(this.labelX15);
            this.tabControlPanel3.Controls.Add(this.labelX9);
            this.tabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel3.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel3.Name = "tabControlPanel3";
            this.tabControlPanel3.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel3.Size = new System.Drawing.Size(1026, 113);
            this.tabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel3.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel3.Style.GradientAngle = 90;
            this.tabControlPanel3.TabIndex = 1;
            this.tabControlPanel3.TabItem = this.tabItem3;
            // 
            // Co1
            // 
            this.Co1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co1.FormattingEnabled = true;
            this.Co1.Location = new System.Drawing.Point(111, 16);
            this.Co1.Name = "Co1";
            this.Co1.Size = new System.Drawing.Size(751, 21);
            this.Co1.TabIndex = 233;
            // 
            // labelX3
            // 
            this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(889, 20);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(50, 15);
            this.labelX3.TabIndex = 232;
            this.labelX3.Text = "نوع عوارض";
            // 
            // labelX1
            // 
            this.labelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX1.AutoSize = true;
            this.labelX1.BackColor = System.Drawing.Color.Transparent;
            this.labelX1.Location = new System.Drawing.Point(1014, 5);
            this.labelX1.Name = "labelX1";
            this.labelX1.Size = new System.Drawing.Size(13, 15);
            this.labelX1.TabIndex = 230;
            this.labelX1.Text = "کد";
            this.labelX1.Visible = false;
            // 
            // TId
            // 
            this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId.BackColor = System.Drawing.Color.White;
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId.Location = new System.Drawing.Point(842, -4);
            this.TId.MaxLength = 9;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.TextAll;
            this.TId.Size = new System.Drawing.Size(145, 20);
            this.TId.TabIndex = 1;
            this.TId.TypeAll = fensaro.TypeAll.TextFaAdadFreeSpace;
            this.TId.Visible = false;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
            // 
            // TName
            // 
            this.TName.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TName.BackColor = System.Drawing.Color.LemonChiffon;
            this.TName.Border.Class = "TextBoxBorder";
            this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TName.Location = new System.Drawing.Point(110, 41);
            this.TName.MaxLength = 200;
            this.TName.Name = "TName";
            this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.NumericPorsant;
            this.TName.Size = new System.Drawing.Size(752, 20);
            this.TName.TabIndex = 2;
            this.TName.TypeAll = fensaro.TypeAll.number;
            this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TSharh
            // 
            this.TSharh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh.BackColor = System.Drawing.Color.White;
            this.TSharh.Border.Class = "TextBoxBorder";
            this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh.Location = new System.Drawing.Point(110, 65);
            this.TSharh.MaxLength = 200;
            this.TSharh.Name = "TSharh";
            this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.TextAll;
            this.TSharh.Size = new System.Drawing.Size(752, 20);
            this.TSharh.TabIndex = 3;
            this.TSharh.TypeAll = fensaro.TypeAll.number;
            this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // labelX15
            // 
            this.labelX15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.Location = new System.Drawing.Point(889, 45);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new System.Drawing.Size(15, 15);
            this.labelX15.TabIndex = 221;
            this.labelX15.Text = "نام";
            // 
            // labelX9
            // 
            this.labelX9.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(889, 69);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(24, 15);
            this.labelX9.TabIndex = 215;
            this.labelX9.Text = "شرح";
            // 
            // tabItem3
            // 
            this.tabItem3.AttachedControl = this.tabControlPanel3;
            this.tabItem3.Name = "tabItem3";
            this.tabItem3.Text = "لیست ضرایب";
            // 
            // tabItem1
            // 
            this.tabItem1.AttachedControl = this.tabControlPanel1;
            this.tabItem1.Name = "tabItem1";
            this.tabItem1.Text = "لیست ضرایب ";
            // 
            // tabControlPanel13
            // 
            this.tabControlPanel13.Controls.Add(this.tabControl6);
            this.tabControlPanel13.Controls.Add(this.DgTA);
            this.tabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel13.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel13.Name = "tabControlPanel13";
            this.tabControlPanel13.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel13.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel13.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel13.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel13.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel13.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel13.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel13.Style.GradientAngle = 90;
            this.tabControlPanel13.TabIndex = 5;
            this.tabControlPanel13.TabItem = this.tabItem12;
            // 
            // tabControl6
            // 
            this.tabControl6.CanReorderTabs = false;
            this.tabControl6.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl6.Controls.Add(this.tabControlPanel15);
            this.tabControl6.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl6.Location = new System.Drawing.Point(1, 458);
            this.tabControl6.Name = "tabControl6";
            this.tabControl6.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl6.SelectedTabIndex = 0;
            this.tabControl6.Size = new System.Drawing.Size(1026, 168);
            this.tabControl6.TabIndex = 276;
            this.tabControl6.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl6.Tabs.Add(this.tabItem14);
            this.tabControl6.TabsVisible = false;
            this.tabControl6.Text = "tabControl6";
            // 
            // tabControlPanel15
            // 
            this.tabControlPanel15.Controls.Add(this.CoKD);
            this.tabControlPanel15.Controls.Add(this.TDarsadTa);
            this.tabControlPanel15.Controls.Add(this.labelX30);
            this.tabControlPanel15.Controls.Add(this.TDateTaTa);
            this.tabControlPanel15.Controls.Add(this.labelX31);
            this.tabControlPanel15.Controls.Add(this.labelX32);
            this.tabControlPanel15.Controls.Add(this.labelX39);
            this.tabControlPanel15.Controls.Add(this.CoKF);
            this.tabControlPanel15.Controls.Add(this.labelX40);
            this.tabControlPanel15.Controls.Add(this.TDateAsTa);
            this.tabControlPanel15.Controls.Add(this.TSharhTa);
            this.tabControlPanel15.Controls.Add(this.labelX41);
            this.tabControlPanel15.Controls.Add(this.TIdTk);
            this.tabControlPanel15.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel15.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel15.Name = "tabControlPanel15";
            this.tabControlPanel15.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel15.Size = new System.Drawing.Size(1026, 142);
            this.tabControlPanel15.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel15.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel15.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel15.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel15.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel15.Style.GradientAngle = 90;
            this.tabControlPanel15.TabIndex = 1;
            this.tabControlPanel15.TabItem = this.tabItem14;
            // 
            // CoKD
            // 
            this.CoKD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CoKD.DisplayMember = "Text";
            this.CoKD.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoKD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoKD.FormattingEnabled = true;
            this.CoKD.ItemHeight = 14;
            this.CoKD.Items.AddRange(new object[] {
            this.comboItem24,
            this.comboItem25,
            this.comboItem30,
            this.comboItem31,
            this.comboItem32,
            this.comboItem33});
            this.CoKD.Location = new System.Drawing.Point(111, 34);
            this.CoKD.Name = "CoKD";
            this.CoKD.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoKD.Size = new System.Drawing.Size(272, 20);
            this.CoKD.TabIndex = 2;
            this.CoKD.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoKD_KeyDown);
            // 
            // comboItem24
            // 
            this.comboItem24.Text = "مسکونی";
            this.comboItem24.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem24.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem25
            // 
            this.comboItem25.Text = "تجاری";
            this.comboItem25.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem25.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem30
            // 
            this.comboItem30.Text = "کارگاهی و صنعتی";
            this.comboItem30.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem30.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem31
            // 
            this.comboItem31.Text = "پارکینگ";
            this.comboItem31.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem31.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem32
            // 
            this.comboItem32.Text = "سایر";
            this.comboItem32.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem32.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem33
            // 
            this.comboItem33.Text = "باغ ";
            this.comboItem33.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem33.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // TDarsadTa
            // 
            this.TDarsadTa.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDarsadTa.BackColor = System.Drawing.Color.White;
            this.TDarsadTa.Border.Class = "TextBoxBorder";
            this.TDarsadTa.Enabled = false;
            this.TDarsadTa.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDarsadTa.Location = new System.Drawing.Point(741, 61);
            this.TDarsadTa.MaxLength = 5;
            this.TDarsadTa.Name = "TDarsadTa";
            this.TDarsadTa.NoeEjbariAll = fensaro.NoeEjbariAll.TextAll;
            this.TDarsadTa.Size = new System.Drawing.Size(110, 20);
            this.TDarsadTa.TabIndex = 3;
            this.TDarsadTa.TypeAll = fensaro.TypeAll.number;
            this.TDarsadTa.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDarsadTa.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TDarsadTa_KeyPress);
            // 
            // labelX30
            // 
            this.labelX30.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX30.AutoSize = true;
            this.labelX30.BackColor = System.Drawing.Color.Transparent;
            this.labelX30.Location = new System.Drawing.Point(891, 61);
            this.labelX30.Name = "labelX30";
            this.labelX30.Size = new System.Drawing.Size(25, 15);
            this.labelX30.TabIndex = 283;
            this.labelX30.Text = "درصد";
            // 
            // TDateTaTa
            // 
            this.TDateTaTa.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTaTa.BackColor = System.Drawing.Color.White;
            this.TDateTaTa.Border.Class = "TextBoxBorder";
            this.TDateTaTa.Enabled = false;
            this.TDateTaTa.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDateTaTa.Location = new System.Drawing.Point(111, 61);
            this.TDateTaTa.MaxLength = 10;
            this.TDateTaTa.Name = "TDateTaTa";
            this.TDateTaTa.NoeEjbariAll = fensaro.NoeEjbariAll.TextAll;
            this.TDateTaTa.Size = new System.Drawing.Size(83, 20);
            this.TDateTaTa.TabIndex = 5;
            this.TDateTaTa.TypeAll = fensaro.TypeAll.PDate;
            this.TDateTaTa.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX31
            // 
            this.labelX31.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX31.AutoSize = true;
            this.labelX31.BackColor = System.Drawing.Color.Transparent;
            this.labelX31.Location = new System.Drawing.Point(200, 61);
            this.labelX31.Name = "labelX31";
            this.labelX31.Size = new System.Drawing.Size(52, 15);
            this.labelX31.TabIndex = 281;
            this.labelX31.Text = "تاریخ اجرا تا";
            // 
            // labelX32
            // 
            this.labelX32.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX32.AutoSize = true;
            this.labelX32.BackColor = System.Drawing.Color.Transparent;
            this.labelX32.Location = new System.Drawing.Point(439, 61);
            this.labelX32.Name = "labelX32";
            this.labelX32.Size = new System.Drawing.Size(53, 15);
        }
    }
}
