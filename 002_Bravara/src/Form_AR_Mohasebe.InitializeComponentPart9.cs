/*
 * Fills tab panels eight and nine with labeled fields and buttons, links tab items to their
 * panels, then starts filling panel five.
 */
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using fensaro;

namespace Bravara
{
    public partial class Form_AR_Mohasebe : Form
    {
        void InitializeComponentPart9() {
            this.textboxX_chekad95.Size = new System.Drawing.Size(392, 20);
            this.textboxX_chekad95.TabIndex = 304;
            this.textboxX_chekad95.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad95.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // tabItem7
            this.tabItem7.AttachedControl = this.tabControlPanel7;
            this.tabItem7.Name = "tabItem7";
            this.tabItem7.Text = "عوارض تجدید پروانه";
            // tabControlPanel8
            this.tabControlPanel8.Controls.Add(this.labelX127);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad111);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad110);
            this.tabControlPanel8.Controls.Add(this.labelX126);
            this.tabControlPanel8.Controls.Add(this.buttonX7);
            this.tabControlPanel8.Controls.Add(this.buttonX8);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad100);
            this.tabControlPanel8.Controls.Add(this.labelX116);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad101);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad102);
            this.tabControlPanel8.Controls.Add(this.labelX117);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad103);
            this.tabControlPanel8.Controls.Add(this.labelX118);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad104);
            this.tabControlPanel8.Controls.Add(this.labelX119);
            this.tabControlPanel8.Controls.Add(this.checkBoxX4);
            this.tabControlPanel8.Controls.Add(this.labelX120);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad105);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad106);
            this.tabControlPanel8.Controls.Add(this.labelX121);
            this.tabControlPanel8.Controls.Add(this.labelX122);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad107);
            this.tabControlPanel8.Controls.Add(this.labelX123);
            this.tabControlPanel8.Controls.Add(this.labelX124);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad108);
            this.tabControlPanel8.Controls.Add(this.labelX125);
            this.tabControlPanel8.Controls.Add(this.textboxX_chekad109);
            this.tabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel8.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel8.Name = "tabControlPanel8";
            this.tabControlPanel8.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel8.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel8.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel8.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel8.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel8.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel8.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel8.Style.GradientAngle = 90;
            this.tabControlPanel8.TabIndex = 8;
            this.tabControlPanel8.TabItem = this.tabItem8;
            // labelX127
            this.labelX127.AutoSize = true;
            this.labelX127.BackColor = System.Drawing.Color.Transparent;
            this.labelX127.Location = new System.Drawing.Point(655, 296);
            this.labelX127.Name = "labelX127";
            this.labelX127.Size = new System.Drawing.Size(39, 15);
            this.labelX127.TabIndex = 406;
            this.labelX127.Text = "متر مربع";
            // textboxX_chekad111
            this.textboxX_chekad111.Border.Class = "TextBoxBorder";
            this.textboxX_chekad111.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad111.Location = new System.Drawing.Point(411, 377);
            this.textboxX_chekad111.MaxLength = 150;
            this.textboxX_chekad111.Name = "textboxX_chekad111";
            this.textboxX_chekad111.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad111.TabIndex = 405;
            this.textboxX_chekad111.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad111.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // textboxX_chekad110
            this.textboxX_chekad110.Border.Class = "TextBoxBorder";
            this.textboxX_chekad110.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad110.Location = new System.Drawing.Point(20, 351);
            this.textboxX_chekad110.MaxLength = 150;
            this.textboxX_chekad110.Name = "textboxX_chekad110";
            this.textboxX_chekad110.Size = new System.Drawing.Size(219, 20);
            this.textboxX_chekad110.TabIndex = 404;
            this.textboxX_chekad110.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad110.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX126
            this.labelX126.AutoSize = true;
            this.labelX126.BackColor = System.Drawing.Color.Transparent;
            this.labelX126.Location = new System.Drawing.Point(245, 352);
            this.labelX126.Name = "labelX126";
            this.labelX126.Size = new System.Drawing.Size(106, 15);
            this.labelX126.TabIndex = 403;
            this.labelX126.Text = "عوارض حق کارشناسی";
            // buttonX7
            this.buttonX7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX7.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX7.Location = new System.Drawing.Point(167, 322);
            this.buttonX7.Name = "buttonX7";
            this.buttonX7.Size = new System.Drawing.Size(72, 20);
            this.buttonX7.TabIndex = 402;
            this.buttonX7.Text = "حذف";
            // buttonX8
            this.buttonX8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX8.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX8.Location = new System.Drawing.Point(20, 321);
            this.buttonX8.Name = "buttonX8";
            this.buttonX8.Size = new System.Drawing.Size(72, 20);
            this.buttonX8.TabIndex = 401;
            this.buttonX8.Text = "محاسبه";
            // textboxX_chekad100
            this.textboxX_chekad100.Border.Class = "TextBoxBorder";
            this.textboxX_chekad100.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad100.Location = new System.Drawing.Point(20, 295);
            this.textboxX_chekad100.MaxLength = 150;
            this.textboxX_chekad100.Name = "textboxX_chekad100";
            this.textboxX_chekad100.Size = new System.Drawing.Size(72, 20);
            this.textboxX_chekad100.TabIndex = 400;
            this.textboxX_chekad100.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad100.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX116
            this.labelX116.AutoSize = true;
            this.labelX116.BackColor = System.Drawing.Color.Transparent;
            this.labelX116.Location = new System.Drawing.Point(318, 270);
            this.labelX116.Name = "labelX116";
            this.labelX116.Size = new System.Drawing.Size(33, 15);
            this.labelX116.TabIndex = 399;
            this.labelX116.Text = "شخص";
            // textboxX_chekad101
            this.textboxX_chekad101.Border.Class = "TextBoxBorder";
            this.textboxX_chekad101.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad101.Location = new System.Drawing.Point(20, 269);
            this.textboxX_chekad101.MaxLength = 150;
            this.textboxX_chekad101.Name = "textboxX_chekad101";
            this.textboxX_chekad101.Size = new System.Drawing.Size(219, 20);
            this.textboxX_chekad101.TabIndex = 398;
            this.textboxX_chekad101.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad101.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // textboxX_chekad102
            this.textboxX_chekad102.Border.Class = "TextBoxBorder";
            this.textboxX_chekad102.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad102.Location = new System.Drawing.Point(698, 295);
            this.textboxX_chekad102.MaxLength = 150;
            this.textboxX_chekad102.Name = "textboxX_chekad102";
            this.textboxX_chekad102.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad102.TabIndex = 397;
            this.textboxX_chekad102.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad102.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX117
            this.labelX117.AutoSize = true;
            this.labelX117.BackColor = System.Drawing.Color.Transparent;
            this.labelX117.Location = new System.Drawing.Point(884, 296);
            this.labelX117.Name = "labelX117";
            this.labelX117.Size = new System.Drawing.Size(27, 15);
            this.labelX117.TabIndex = 396;
            this.labelX117.Text = "زیر بنا";
            // textboxX_chekad103
            this.textboxX_chekad103.Border.Class = "TextBoxBorder";
            this.textboxX_chekad103.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad103.Location = new System.Drawing.Point(515, 377);
            this.textboxX_chekad103.MaxLength = 150;
            this.textboxX_chekad103.Name = "textboxX_chekad103";
            this.textboxX_chekad103.Size = new System.Drawing.Size(42, 20);
            this.textboxX_chekad103.TabIndex = 395;
            this.textboxX_chekad103.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad103.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX118
            this.labelX118.AutoSize = true;
            this.labelX118.BackColor = System.Drawing.Color.Transparent;
            this.labelX118.Location = new System.Drawing.Point(267, 378);
            this.labelX118.Name = "labelX118";
            this.labelX118.Size = new System.Drawing.Size(84, 15);
            this.labelX118.TabIndex = 394;
            this.labelX118.Text = "مبلغ پس از تخفیف";
            // textboxX_chekad104
            this.textboxX_chekad104.Border.Class = "TextBoxBorder";
            this.textboxX_chekad104.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad104.Location = new System.Drawing.Point(20, 377);
            this.textboxX_chekad104.MaxLength = 150;
            this.textboxX_chekad104.Name = "textboxX_chekad104";
            this.textboxX_chekad104.Size = new System.Drawing.Size(219, 20);
            this.textboxX_chekad104.TabIndex = 393;
            this.textboxX_chekad104.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad104.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX119
            this.labelX119.AutoSize = true;
            this.labelX119.BackColor = System.Drawing.Color.Transparent;
            this.labelX119.Location = new System.Drawing.Point(563, 380);
            this.labelX119.Name = "labelX119";
            this.labelX119.Size = new System.Drawing.Size(32, 15);
            this.labelX119.TabIndex = 392;
            this.labelX119.Text = "تخفیف";
            // checkBoxX4
            this.checkBoxX4.AutoSize = true;
            this.checkBoxX4.BackColor = System.Drawing.Color.Transparent;
            this.checkBoxX4.Location = new System.Drawing.Point(712, 322);
            this.checkBoxX4.Name = "checkBoxX4";
            this.checkBoxX4.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX4.Size = new System.Drawing.Size(91, 15);
            this.checkBoxX4.TabIndex = 391;
            this.checkBoxX4.Text = "محاسبه دستی";
            // labelX120
            this.labelX120.AutoSize = true;
            this.labelX120.BackColor = System.Drawing.Color.Transparent;
            this.labelX120.Location = new System.Drawing.Point(833, 378);
            this.labelX120.Name = "labelX120";
            this.labelX120.Size = new System.Drawing.Size(78, 15);
            this.labelX120.TabIndex = 390;
            this.labelX120.Text = "جمع مبلغ عوارض";
            // textboxX_chekad105
            this.textboxX_chekad105.Border.Class = "TextBoxBorder";
            this.textboxX_chekad105.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad105.Location = new System.Drawing.Point(698, 377);
            this.textboxX_chekad105.MaxLength = 150;
            this.textboxX_chekad105.Name = "textboxX_chekad105";
            this.textboxX_chekad105.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad105.TabIndex = 389;
            this.textboxX_chekad105.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad105.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // textboxX_chekad106
            this.textboxX_chekad106.Border.Class = "TextBoxBorder";
            this.textboxX_chekad106.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad106.Location = new System.Drawing.Point(698, 351);
            this.textboxX_chekad106.MaxLength = 150;
            this.textboxX_chekad106.Name = "textboxX_chekad106";
            this.textboxX_chekad106.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad106.TabIndex = 388;
            this.textboxX_chekad106.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad106.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX121
            this.labelX121.AutoSize = true;
            this.labelX121.BackColor = System.Drawing.Color.Transparent;
            this.labelX121.Location = new System.Drawing.Point(856, 351);
            this.labelX121.Name = "labelX121";
            this.labelX121.Size = new System.Drawing.Size(55, 15);
            this.labelX121.TabIndex = 387;
            this.labelX121.Text = "مبلغ عوارض";
            // labelX122
            this.labelX122.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX122.AutoSize = true;
            this.labelX122.BackColor = System.Drawing.Color.Transparent;
            this.labelX122.Location = new System.Drawing.Point(887, 404);
            this.labelX122.Name = "labelX122";
            this.labelX122.Size = new System.Drawing.Size(24, 15);
            this.labelX122.TabIndex = 386;
            this.labelX122.Text = "شرح";
            // textboxX_chekad107
            this.textboxX_chekad107.Border.Class = "TextBoxBorder";
            this.textboxX_chekad107.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad107.Location = new System.Drawing.Point(20, 403);
            this.textboxX_chekad107.MaxLength = 150;
            this.textboxX_chekad107.Name = "textboxX_chekad107";
            this.textboxX_chekad107.Size = new System.Drawing.Size(783, 20);
            this.textboxX_chekad107.TabIndex = 385;
            this.textboxX_chekad107.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad107.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX123
            this.labelX123.AutoSize = true;
            this.labelX123.BackColor = System.Drawing.Color.Transparent;
            this.labelX123.Location = new System.Drawing.Point(98, 296);
            this.labelX123.Name = "labelX123";
            this.labelX123.Size = new System.Drawing.Size(50, 15);
            this.labelX123.TabIndex = 384;
            this.labelX123.Text = "تاریخ اعتبار";
            // labelX124
            this.labelX124.AutoSize = true;
            this.labelX124.BackColor = System.Drawing.Color.Transparent;
            this.labelX124.Location = new System.Drawing.Point(289, 296);
            this.labelX124.Name = "labelX124";
            this.labelX124.Size = new System.Drawing.Size(62, 15);
            this.labelX124.TabIndex = 383;
            this.labelX124.Text = "تاریخ محاسبه";
            // textboxX_chekad108
            this.textboxX_chekad108.Border.Class = "TextBoxBorder";
            this.textboxX_chekad108.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad108.Location = new System.Drawing.Point(167, 295);
            this.textboxX_chekad108.MaxLength = 150;
            this.textboxX_chekad108.Name = "textboxX_chekad108";
            this.textboxX_chekad108.Size = new System.Drawing.Size(72, 20);
            this.textboxX_chekad108.TabIndex = 382;
            this.textboxX_chekad108.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad108.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX125
            this.labelX125.AutoSize = true;
            this.labelX125.BackColor = System.Drawing.Color.Transparent;
            this.labelX125.Location = new System.Drawing.Point(809, 270);
            this.labelX125.Name = "labelX125";
            this.labelX125.Size = new System.Drawing.Size(102, 15);
            this.labelX125.TabIndex = 381;
            this.labelX125.Text = "شماره پلاک ثبتی ملک";
            // textboxX_chekad109
            this.textboxX_chekad109.Border.Class = "TextBoxBorder";
            this.textboxX_chekad109.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad109.Location = new System.Drawing.Point(411, 269);
            this.textboxX_chekad109.MaxLength = 150;
            this.textboxX_chekad109.Name = "textboxX_chekad109";
            this.textboxX_chekad109.Size = new System.Drawing.Size(392, 20);
            this.textboxX_chekad109.TabIndex = 380;
            this.textboxX_chekad109.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad109.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // tabItem8
            this.tabItem8.AttachedControl = this.tabControlPanel8;
            this.tabItem8.Name = "tabItem8";
            this.tabItem8.Text = "عوارض صدور پروانه ساختمانی المثنی";
            // tabControlPanel9
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad120);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad121);
            this.tabControlPanel9.Controls.Add(this.labelX137);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad122);
            this.tabControlPanel9.Controls.Add(this.labelX138);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad123);
            this.tabControlPanel9.Controls.Add(this.labelX139);
            this.tabControlPanel9.Controls.Add(this.labelX140);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad124);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad125);
            this.tabControlPanel9.Controls.Add(this.labelX141);
            this.tabControlPanel9.Controls.Add(this.labelX142);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad126);
            this.tabControlPanel9.Controls.Add(this.labelX136);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad118);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad119);
            this.tabControlPanel9.Controls.Add(this.labelX135);
            this.tabControlPanel9.Controls.Add(this.buttonX9);
            this.tabControlPanel9.Controls.Add(this.buttonX10);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad112);
            this.tabControlPanel9.Controls.Add(this.labelX128);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad113);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad114);
            this.tabControlPanel9.Controls.Add(this.labelX129);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad115);
            this.tabControlPanel9.Controls.Add(this.labelX130);
            this.tabControlPanel9.Controls.Add(this.checkBoxX5);
            this.tabControlPanel9.Controls.Add(this.labelX131);
            this.tabControlPanel9.Controls.Add(this.comboBoxEx17);
            this.tabControlPanel9.Controls.Add(this.labelX132);
            this.tabControlPanel9.Controls.Add(this.labelX133);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad116);
            this.tabControlPanel9.Controls.Add(this.labelX134);
            this.tabControlPanel9.Controls.Add(this.textboxX_chekad117);
            this.tabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel9.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel9.Name = "tabControlPanel9";
            this.tabControlPanel9.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel9.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel9.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel9.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel9.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel9.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel9.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel9.Style.GradientAngle = 90;
            this.tabControlPanel9.TabIndex = 9;
            this.tabControlPanel9.TabItem = this.tabItem9;
            // textboxX_chekad120
            this.textboxX_chekad120.Border.Class = "TextBoxBorder";
            this.textboxX_chekad120.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad120.Location = new System.Drawing.Point(428, 410);
            this.textboxX_chekad120.MaxLength = 150;
            this.textboxX_chekad120.Name = "textboxX_chekad120";
            this.textboxX_chekad120.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad120.TabIndex = 418;
            this.textboxX_chekad120.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad120.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // textboxX_chekad121
            this.textboxX_chekad121.Border.Class = "TextBoxBorder";
            this.textboxX_chekad121.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad121.Location = new System.Drawing.Point(37, 384);
            this.textboxX_chekad121.MaxLength = 150;
            this.textboxX_chekad121.Name = "textboxX_chekad121";
            this.textboxX_chekad121.Size = new System.Drawing.Size(219, 20);
            this.textboxX_chekad121.TabIndex = 417;
            this.textboxX_chekad121.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad121.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX137
            this.labelX137.AutoSize = true;
            this.labelX137.BackColor = System.Drawing.Color.Transparent;
            this.labelX137.Location = new System.Drawing.Point(273, 385);
            this.labelX137.Name = "labelX137";
            this.labelX137.Size = new System.Drawing.Size(73, 15);
            this.labelX137.TabIndex = 416;
            this.labelX137.Text = "حق کارشناسی";
            // textboxX_chekad122
            this.textboxX_chekad122.Border.Class = "TextBoxBorder";
            this.textboxX_chekad122.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad122.Location = new System.Drawing.Point(532, 410);
            this.textboxX_chekad122.MaxLength = 150;
            this.textboxX_chekad122.Name = "textboxX_chekad122";
            this.textboxX_chekad122.Size = new System.Drawing.Size(42, 20);
            this.textboxX_chekad122.TabIndex = 415;
            this.textboxX_chekad122.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad122.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX138
            this.labelX138.AutoSize = true;
            this.labelX138.BackColor = System.Drawing.Color.Transparent;
            this.labelX138.Location = new System.Drawing.Point(262, 411);
            this.labelX138.Name = "labelX138";
            this.labelX138.Size = new System.Drawing.Size(84, 15);
            this.labelX138.TabIndex = 414;
            this.labelX138.Text = "مبلغ پس از تخفیف";
            // textboxX_chekad123
            this.textboxX_chekad123.Border.Class = "TextBoxBorder";
            this.textboxX_chekad123.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad123.Location = new System.Drawing.Point(37, 410);
            this.textboxX_chekad123.MaxLength = 150;
            this.textboxX_chekad123.Name = "textboxX_chekad123";
            this.textboxX_chekad123.Size = new System.Drawing.Size(219, 20);
            this.textboxX_chekad123.TabIndex = 413;
            this.textboxX_chekad123.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad123.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX139
            this.labelX139.AutoSize = true;
            this.labelX139.BackColor = System.Drawing.Color.Transparent;
            this.labelX139.Location = new System.Drawing.Point(580, 413);
            this.labelX139.Name = "labelX139";
            this.labelX139.Size = new System.Drawing.Size(32, 15);
            this.labelX139.TabIndex = 412;
            this.labelX139.Text = "تخفیف";
            // labelX140
            this.labelX140.AutoSize = true;
            this.labelX140.BackColor = System.Drawing.Color.Transparent;
            this.labelX140.Location = new System.Drawing.Point(850, 411);
            this.labelX140.Name = "labelX140";
            this.labelX140.Size = new System.Drawing.Size(78, 15);
            this.labelX140.TabIndex = 411;
            this.labelX140.Text = "جمع مبلغ عوارض";
            // textboxX_chekad124
            this.textboxX_chekad124.Border.Class = "TextBoxBorder";
            this.textboxX_chekad124.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad124.Location = new System.Drawing.Point(715, 410);
            this.textboxX_chekad124.MaxLength = 150;
            this.textboxX_chekad124.Name = "textboxX_chekad124";
            this.textboxX_chekad124.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad124.TabIndex = 410;
            this.textboxX_chekad124.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad124.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // textboxX_chekad125
            this.textboxX_chekad125.Border.Class = "TextBoxBorder";
            this.textboxX_chekad125.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad125.Location = new System.Drawing.Point(715, 384);
            this.textboxX_chekad125.MaxLength = 150;
            this.textboxX_chekad125.Name = "textboxX_chekad125";
            this.textboxX_chekad125.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad125.TabIndex = 409;
            this.textboxX_chekad125.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad125.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX141
            this.labelX141.AutoSize = true;
            this.labelX141.BackColor = System.Drawing.Color.Transparent;
            this.labelX141.Location = new System.Drawing.Point(873, 384);
            this.labelX141.Name = "labelX141";
            this.labelX141.Size = new System.Drawing.Size(55, 15);
            this.labelX141.TabIndex = 408;
            this.labelX141.Text = "مبلغ عوارض";
            // labelX142
            this.labelX142.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX142.AutoSize = true;
            this.labelX142.BackColor = System.Drawing.Color.Transparent;
            this.labelX142.Location = new System.Drawing.Point(904, 437);
            this.labelX142.Name = "labelX142";
            this.labelX142.Size = new System.Drawing.Size(24, 15);
            this.labelX142.TabIndex = 407;
            this.labelX142.Text = "شرح";
            // textboxX_chekad126
            this.textboxX_chekad126.Border.Class = "TextBoxBorder";
            this.textboxX_chekad126.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad126.Location = new System.Drawing.Point(37, 436);
            this.textboxX_chekad126.MaxLength = 150;
            this.textboxX_chekad126.Name = "textboxX_chekad126";
            this.textboxX_chekad126.Size = new System.Drawing.Size(783, 20);
            this.textboxX_chekad126.TabIndex = 406;
            this.textboxX_chekad126.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad126.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX136
            this.labelX136.AutoSize = true;
            this.labelX136.BackColor = System.Drawing.Color.Transparent;
            this.labelX136.Location = new System.Drawing.Point(120, 333);
            this.labelX136.Name = "labelX136";
            this.labelX136.Size = new System.Drawing.Size(46, 15);
            this.labelX136.TabIndex = 401;
            this.labelX136.Text = "عرض درب";
            // textboxX_chekad118
            this.textboxX_chekad118.Border.Class = "TextBoxBorder";
            this.textboxX_chekad118.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad118.Location = new System.Drawing.Point(37, 332);
            this.textboxX_chekad118.MaxLength = 150;
            this.textboxX_chekad118.Name = "textboxX_chekad118";
            this.textboxX_chekad118.Size = new System.Drawing.Size(72, 20);
            this.textboxX_chekad118.TabIndex = 400;
            this.textboxX_chekad118.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad118.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // textboxX_chekad119
            this.textboxX_chekad119.Border.Class = "TextBoxBorder";
            this.textboxX_chekad119.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad119.Location = new System.Drawing.Point(185, 332);
            this.textboxX_chekad119.MaxLength = 150;
            this.textboxX_chekad119.Name = "textboxX_chekad119";
            this.textboxX_chekad119.Size = new System.Drawing.Size(72, 20);
            this.textboxX_chekad119.TabIndex = 399;
            this.textboxX_chekad119.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad119.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX135
            this.labelX135.AutoSize = true;
            this.labelX135.BackColor = System.Drawing.Color.Transparent;
            this.labelX135.Location = new System.Drawing.Point(115, 308);
            this.labelX135.Name = "labelX135";
            this.labelX135.Size = new System.Drawing.Size(50, 15);
            this.labelX135.TabIndex = 398;
            this.labelX135.Text = "تاریخ اعتبار";
            // buttonX9
            this.buttonX9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX9.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX9.Location = new System.Drawing.Point(185, 358);
            this.buttonX9.Name = "buttonX9";
            this.buttonX9.Size = new System.Drawing.Size(72, 20);
            this.buttonX9.TabIndex = 397;
            this.buttonX9.Text = "حذف";
            // buttonX10
            this.buttonX10.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX10.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX10.Location = new System.Drawing.Point(37, 358);
            this.buttonX10.Name = "buttonX10";
            this.buttonX10.Size = new System.Drawing.Size(72, 20);
            this.buttonX10.TabIndex = 396;
            this.buttonX10.Text = "محاسبه";
            // textboxX_chekad112
            this.textboxX_chekad112.Border.Class = "TextBoxBorder";
            this.textboxX_chekad112.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad112.Location = new System.Drawing.Point(37, 307);
            this.textboxX_chekad112.MaxLength = 150;
            this.textboxX_chekad112.Name = "textboxX_chekad112";
            this.textboxX_chekad112.Size = new System.Drawing.Size(72, 20);
            this.textboxX_chekad112.TabIndex = 395;
            this.textboxX_chekad112.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad112.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX128
            this.labelX128.AutoSize = true;
            this.labelX128.BackColor = System.Drawing.Color.Transparent;
            this.labelX128.Location = new System.Drawing.Point(313, 282);
            this.labelX128.Name = "labelX128";
            this.labelX128.Size = new System.Drawing.Size(33, 15);
            this.labelX128.TabIndex = 394;
            this.labelX128.Text = "شخص";
            // textboxX_chekad113
            this.textboxX_chekad113.Border.Class = "TextBoxBorder";
            this.textboxX_chekad113.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad113.Location = new System.Drawing.Point(37, 281);
            this.textboxX_chekad113.MaxLength = 150;
            this.textboxX_chekad113.Name = "textboxX_chekad113";
            this.textboxX_chekad113.Size = new System.Drawing.Size(219, 20);
            this.textboxX_chekad113.TabIndex = 393;
            this.textboxX_chekad113.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad113.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // textboxX_chekad114
            this.textboxX_chekad114.Border.Class = "TextBoxBorder";
            this.textboxX_chekad114.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad114.Location = new System.Drawing.Point(428, 332);
            this.textboxX_chekad114.MaxLength = 150;
            this.textboxX_chekad114.Name = "textboxX_chekad114";
            this.textboxX_chekad114.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad114.TabIndex = 392;
            this.textboxX_chekad114.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad114.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX129
            this.labelX129.AutoSize = true;
            this.labelX129.BackColor = System.Drawing.Color.Transparent;
            this.labelX129.Location = new System.Drawing.Point(556, 333);
            this.labelX129.Name = "labelX129";
            this.labelX129.Size = new System.Drawing.Size(84, 15);
            this.labelX129.TabIndex = 391;
            this.labelX129.Text = "طول بر مشرف گذر";
            // textboxX_chekad115
            this.textboxX_chekad115.Border.Class = "TextBoxBorder";
            this.textboxX_chekad115.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad115.Location = new System.Drawing.Point(716, 332);
            this.textboxX_chekad115.MaxLength = 150;
            this.textboxX_chekad115.Name = "textboxX_chekad115";
            this.textboxX_chekad115.Size = new System.Drawing.Size(105, 20);
            this.textboxX_chekad115.TabIndex = 390;
            this.textboxX_chekad115.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad115.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX130
            this.labelX130.AutoSize = true;
            this.labelX130.BackColor = System.Drawing.Color.Transparent;
            this.labelX130.Location = new System.Drawing.Point(885, 333);
            this.labelX130.Name = "labelX130";
            this.labelX130.Size = new System.Drawing.Size(44, 15);
            this.labelX130.TabIndex = 389;
            this.labelX130.Text = "عرض گذر";
            // checkBoxX5
            this.checkBoxX5.AutoSize = true;
            this.checkBoxX5.BackColor = System.Drawing.Color.Transparent;
            this.checkBoxX5.Location = new System.Drawing.Point(729, 359);
            this.checkBoxX5.Name = "checkBoxX5";
            this.checkBoxX5.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX5.Size = new System.Drawing.Size(91, 15);
            this.checkBoxX5.TabIndex = 388;
            this.checkBoxX5.Text = "محاسبه دستی";
            // labelX131
            this.labelX131.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX131.AutoSize = true;
            this.labelX131.BackColor = System.Drawing.Color.Transparent;
            this.labelX131.Location = new System.Drawing.Point(307, 333);
            this.labelX131.Name = "labelX131";
            this.labelX131.Size = new System.Drawing.Size(39, 15);
            this.labelX131.TabIndex = 386;
            this.labelX131.Text = "مساحت";
            // comboBoxEx17
            this.comboBoxEx17.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx17.DisplayMember = "Text";
            this.comboBoxEx17.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx17.FormattingEnabled = true;
            this.comboBoxEx17.ItemHeight = 14;
            this.comboBoxEx17.Items.AddRange(new object[] {
            this.comboItem61,
            this.comboItem62,
            this.comboItem63,
            this.comboItem64,
            this.comboItem65,
            this.comboItem66,
            this.comboItem67,
            this.comboItem68});
            this.comboBoxEx17.Location = new System.Drawing.Point(428, 307);
            this.comboBoxEx17.Name = "comboBoxEx17";
            this.comboBoxEx17.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx17.Size = new System.Drawing.Size(392, 20);
            this.comboBoxEx17.TabIndex = 385;
            // comboItem61
            this.comboItem61.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
            this.comboItem61.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem61.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem62
            this.comboItem62.Text = "مجتمع مسکونی (چند واحدی)";
            this.comboItem62.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem62.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem63
            this.comboItem63.Text = "تجاری، مجتمع تجاری متمرکز";
            this.comboItem63.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem63.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem64
            this.comboItem64.Text = "اداری";
            this.comboItem64.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem64.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem65
            this.comboItem65.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
            this.comboItem65.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem65.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem66
            this.comboItem66.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
            this.comboItem66.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem66.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem67
            this.comboItem67.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
            this.comboItem67.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem67.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem68
            this.comboItem68.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
            this.comboItem68.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem68.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // labelX132
            this.labelX132.AutoSize = true;
            this.labelX132.BackColor = System.Drawing.Color.Transparent;
            this.labelX132.Location = new System.Drawing.Point(898, 306);
            this.labelX132.Name = "labelX132";
            this.labelX132.Size = new System.Drawing.Size(31, 15);
            this.labelX132.TabIndex = 384;
            this.labelX132.Text = "کاربری";
            // labelX133
            this.labelX133.AutoSize = true;
            this.labelX133.BackColor = System.Drawing.Color.Transparent;
            this.labelX133.Location = new System.Drawing.Point(284, 308);
            this.labelX133.Name = "labelX133";
            this.labelX133.Size = new System.Drawing.Size(62, 15);
            this.labelX133.TabIndex = 383;
            this.labelX133.Text = "تاریخ محاسبه";
            // textboxX_chekad116
            this.textboxX_chekad116.Border.Class = "TextBoxBorder";
            this.textboxX_chekad116.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad116.Location = new System.Drawing.Point(185, 306);
            this.textboxX_chekad116.MaxLength = 150;
            this.textboxX_chekad116.Name = "textboxX_chekad116";
            this.textboxX_chekad116.Size = new System.Drawing.Size(72, 20);
            this.textboxX_chekad116.TabIndex = 382;
            this.textboxX_chekad116.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad116.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX134
            this.labelX134.AutoSize = true;
            this.labelX134.BackColor = System.Drawing.Color.Transparent;
            this.labelX134.Location = new System.Drawing.Point(827, 282);
            this.labelX134.Name = "labelX134";
            this.labelX134.Size = new System.Drawing.Size(102, 15);
            this.labelX134.TabIndex = 381;
            this.labelX134.Text = "شماره پلاک ثبتی ملک";
            // textboxX_chekad117
            this.textboxX_chekad117.Border.Class = "TextBoxBorder";
            this.textboxX_chekad117.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad117.Location = new System.Drawing.Point(428, 281);
            this.textboxX_chekad117.MaxLength = 150;
            this.textboxX_chekad117.Name = "textboxX_chekad117";
            this.textboxX_chekad117.Size = new System.Drawing.Size(392, 20);
            this.textboxX_chekad117.TabIndex = 380;
            this.textboxX_chekad117.TypeAll = fensaro.TypeAll.AllConvertNumberFC7;
            this.textboxX_chekad117.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // tabItem9
            this.tabItem9.AttachedControl = this.tabControlPanel9;
            this.tabItem9.Name = "tabItem9";
            this.tabItem9.Text = "عوارض ایجاد درب اضافی";
          // tabControlPanel5
          this.tabControlPanel5.Controls.Add(this.textboxX_chekad41);
          this.tabControlPanel5.Controls.Add(this.labelX49);
          this.tabControlPanel5.Controls.Add(this.textboxX_chekad40);
          this.tabControlPanel5.Controls.Add(this.comboBoxEx7);
          this.tabControlPanel5.Controls.Add(this.labelX48);
          this.tabControlPanel5.Controls.Add(this.textboxX_chekad35);
          this.tabControlPanel5.Controls.Add(this.labelX41);
          this.tabControlPanel5.Controls.Add(this.labelX42);
          this.tabControlPanel5.Controls.Add(this.textboxX_chekad36);
          this.tabControlPanel5.Controls.Add(this.labelX43);
          this.tabControlPanel5.Controls.Add(this.textboxX_chekad37);
        }
    }
}
