/*
 * Builds part of the form's layout: the main panel holds a tab control whose panels carry labeled
 * input boxes, combo lists, buttons and a grid, with each panel linked to a tab item through
 * TabItem and AttachedControl.
 */
using DevComponents.DotNetBar.Controls;
using Janus.Windows.GridEX.EditControls;
using System.Windows.Forms;
using System.Drawing.Design;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using System;
using System.Drawing.Printing;
using Microsoft.Office.Interop.Word;
using Word = Microsoft.Office.Interop.Word;
using Point = System.Drawing.Point;
using Size = System.Drawing.Size;
using _Application = Microsoft.Office.Interop.Word._Application;
using _Document = Microsoft.Office.Interop.Word._Document;
using Image = System.Drawing.Image;
using CrystalDecisions.Windows.Forms;

namespace Bravara
{
    public partial class Form_AR_Mohasebe : System.Windows.Forms.Form
    {
        #region Designer
        /// <summary>
        /// Panel numbers run one ahead of their tab items, so tabControlPanel23 belongs to
        /// tabItem22; the layout for gridEX10 is read from this form's resources.
        /// </summary>
        private void InitializeComponentPart2()
        {
            Janus.Windows.GridEX.GridEXLayout gridEX10_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form_AR_Mohasebe));
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.tabControl1);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1004, 611);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 4;
            // 
            // tabControl1
            // 
            this.tabControl1.BackColor = System.Drawing.Color.Transparent;
            this.tabControl1.CanReorderTabs = true;
            this.tabControl1.Controls.Add(this.tabControlPanel24);
            this.tabControl1.Controls.Add(this.tabControlPanel23);
            this.tabControl1.Controls.Add(this.tabControlPanel22);
            this.tabControl1.Controls.Add(this.tabControlPanel1);
            this.tabControl1.Controls.Add(this.tabControlPanel21);
            this.tabControl1.Controls.Add(this.tabControlPanel18);
            this.tabControl1.Controls.Add(this.tabControlPanel16);
            this.tabControl1.Controls.Add(this.tabControlPanel11);
            this.tabControl1.Controls.Add(this.tabControlPanel12);
            this.tabControl1.Controls.Add(this.tabControlPanel15);
            this.tabControl1.Controls.Add(this.tabControlPanel14);
            this.tabControl1.Controls.Add(this.tabControlPanel13);
            this.tabControl1.Controls.Add(this.tabControlPanel20);
            this.tabControl1.Controls.Add(this.tabControlPanel19);
            this.tabControl1.Controls.Add(this.tabControlPanel10);
            this.tabControl1.Controls.Add(this.tabControlPanel7);
            this.tabControl1.Controls.Add(this.tabControlPanel8);
            this.tabControl1.Controls.Add(this.tabControlPanel9);
            this.tabControl1.Controls.Add(this.tabControlPanel5);
            this.tabControl1.Controls.Add(this.tabControlPanel6);
            this.tabControl1.Controls.Add(this.tabControlPanel3);
            this.tabControl1.Controls.Add(this.tabControlPanel4);
            this.tabControl1.Controls.Add(this.tabControlPanel2);
            this.tabControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControl1.Location = new System.Drawing.Point(0, 25);
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl1.SelectedTabIndex = 0;
            this.tabControl1.Size = new System.Drawing.Size(1004, 586);
            this.tabControl1.TabIndex = 199;
            this.tabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl1.Tabs.Add(this.tabItem1);
            this.tabControl1.Tabs.Add(this.tabItem2);
            this.tabControl1.Tabs.Add(this.tabItem3);
            this.tabControl1.Tabs.Add(this.tabItem4);
            this.tabControl1.Tabs.Add(this.tabItem5);
            this.tabControl1.Tabs.Add(this.tabItem6);
            this.tabControl1.Tabs.Add(this.tabItem7);
            this.tabControl1.Tabs.Add(this.tabItem8);
            this.tabControl1.Tabs.Add(this.tabItem9);
            this.tabControl1.Tabs.Add(this.tabItem10);
            this.tabControl1.Tabs.Add(this.tabItem11);
            this.tabControl1.Tabs.Add(this.tabItem12);
            this.tabControl1.Tabs.Add(this.tabItem13);
            this.tabControl1.Tabs.Add(this.tabItem14);
            this.tabControl1.Tabs.Add(this.tabItem15);
            this.tabControl1.Tabs.Add(this.tabItem16);
            this.tabControl1.Tabs.Add(this.tabItem17);
            this.tabControl1.Tabs.Add(this.tabItem18);
            this.tabControl1.Tabs.Add(this.tabItem19);
            this.tabControl1.Tabs.Add(this.tabItem20);
            this.tabControl1.Tabs.Add(this.tabItem21);
            this.tabControl1.Tabs.Add(this.tabItem22);
            this.tabControl1.Tabs.Add(this.tabItem23);
            this.tabControl1.Click += new System.EventHandler(this.tabControl1_Click);
            // 
            // tabControlPanel23
            // 
            this.tabControlPanel23.Controls.Add(this.labelX283);
            this.tabControlPanel23.Controls.Add(this.textboxX_fensaro271);
            this.tabControlPanel23.Controls.Add(this.labelX282);
            this.tabControlPanel23.Controls.Add(this.textboxX_fensaro270);
            this.tabControlPanel23.Controls.Add(this.labelX250);
            this.tabControlPanel23.Controls.Add(this.comboBoxEx26);
            this.tabControlPanel23.Controls.Add(this.labelX268);
            this.tabControlPanel23.Controls.Add(this.labelX276);
            this.tabControlPanel23.Controls.Add(this.textboxX_fensaro233);
            this.tabControlPanel23.Controls.Add(this.textboxX_fensaro237);
            this.tabControlPanel23.Controls.Add(this.labelX277);
            this.tabControlPanel23.Controls.Add(this.textboxX_fensaro264);
            this.tabControlPanel23.Controls.Add(this.labelX278);
            this.tabControlPanel23.Controls.Add(this.textboxX_fensaro265);
            this.tabControlPanel23.Controls.Add(this.labelX279);
            this.tabControlPanel23.Controls.Add(this.labelX280);
            this.tabControlPanel23.Controls.Add(this.textboxX_fensaro266);
            this.tabControlPanel23.Controls.Add(this.labelX281);
            this.tabControlPanel23.Controls.Add(this.buttonX35);
            this.tabControlPanel23.Controls.Add(this.buttonX36);
            this.tabControlPanel23.Controls.Add(this.textboxX_fensaro267);
            this.tabControlPanel23.Controls.Add(this.textboxX_fensaro268);
            this.tabControlPanel23.Controls.Add(this.checkBoxX17);
            this.tabControlPanel23.Controls.Add(this.textboxX_fensaro269);
            this.tabControlPanel23.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel23.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel23.Name = "tabControlPanel23";
            this.tabControlPanel23.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel23.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel23.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel23.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel23.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel23.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel23.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel23.Style.GradientAngle = 90;
            this.tabControlPanel23.TabIndex = 22;
            this.tabControlPanel23.TabItem = this.tabItem22;
            // 
            // labelX283
            // 
            this.labelX283.AutoSize = true;
            this.labelX283.BackColor = System.Drawing.Color.Transparent;
            this.labelX283.Location = new System.Drawing.Point(193, 451);
            this.labelX283.Name = "labelX283";
            this.labelX283.Size = new System.Drawing.Size(68, 15);
            this.labelX283.TabIndex = 619;
            this.labelX283.Text = "مساحت عرصه";
            // 
            // textboxX_fensaro271
            // 
            this.textboxX_fensaro271.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro271.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro271.Location = new System.Drawing.Point(98, 449);
            this.textboxX_fensaro271.MaxLength = 150;
            this.textboxX_fensaro271.Name = "textboxX_fensaro271";
            this.textboxX_fensaro271.Size = new System.Drawing.Size(89, 20);
            this.textboxX_fensaro271.TabIndex = 618;
            this.textboxX_fensaro271.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro271.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX282
            // 
            this.labelX282.AutoSize = true;
            this.labelX282.BackColor = System.Drawing.Color.Transparent;
            this.labelX282.Location = new System.Drawing.Point(419, 426);
            this.labelX282.Name = "labelX282";
            this.labelX282.Size = new System.Drawing.Size(33, 15);
            this.labelX282.TabIndex = 617;
            this.labelX282.Text = "شخص";
            // 
            // textboxX_fensaro270
            // 
            this.textboxX_fensaro270.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro270.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro270.Location = new System.Drawing.Point(98, 423);
            this.textboxX_fensaro270.MaxLength = 150;
            this.textboxX_fensaro270.Name = "textboxX_fensaro270";
            this.textboxX_fensaro270.Size = new System.Drawing.Size(315, 20);
            this.textboxX_fensaro270.TabIndex = 616;
            this.textboxX_fensaro270.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro270.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX250
            // 
            this.labelX250.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX250.AutoSize = true;
            this.labelX250.BackColor = System.Drawing.Color.Transparent;
            this.labelX250.Location = new System.Drawing.Point(421, 450);
            this.labelX250.Name = "labelX250";
            this.labelX250.Size = new System.Drawing.Size(31, 15);
            this.labelX250.TabIndex = 615;
            this.labelX250.Text = "کاربری";
            // 
            // comboBoxEx26
            // 
            this.comboBoxEx26.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx26.DisplayMember = "Text";
            this.comboBoxEx26.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx26.FormattingEnabled = true;
            this.comboBoxEx26.ItemHeight = 14;
            this.comboBoxEx26.Items.AddRange(new object[] {
            this.comboItem116,
            this.comboItem117});
            this.comboBoxEx26.Location = new System.Drawing.Point(267, 450);
            this.comboBoxEx26.Name = "comboBoxEx26";
            this.comboBoxEx26.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx26.Size = new System.Drawing.Size(146, 20);
            this.comboBoxEx26.TabIndex = 614;
            // 
            // comboItem116
            // 
            this.comboItem116.Text = "کاربری مسکونی";
            this.comboItem116.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem116.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem117
            // 
            this.comboItem117.Text = "کاربری تجاری صنعتی";
            this.comboItem117.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem117.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX268
            // 
            this.labelX268.AutoSize = true;
            this.labelX268.BackColor = System.Drawing.Color.Transparent;
            this.labelX268.Location = new System.Drawing.Point(887, 451);
            this.labelX268.Name = "labelX268";
            this.labelX268.Size = new System.Drawing.Size(62, 15);
            this.labelX268.TabIndex = 597;
            this.labelX268.Text = "تاریخ محاسبه";
            // 
            // labelX276
            // 
            this.labelX276.AutoSize = true;
            this.labelX276.BackColor = System.Drawing.Color.Transparent;
            this.labelX276.Location = new System.Drawing.Point(902, 425);
            this.labelX276.Name = "labelX276";
            this.labelX276.Size = new System.Drawing.Size(47, 15);
            this.labelX276.TabIndex = 600;
            this.labelX276.Text = "پلاک ثبتی";
            // 
            // textboxX_fensaro233
            // 
            this.textboxX_fensaro233.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro233.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro233.Location = new System.Drawing.Point(594, 502);
            this.textboxX_fensaro233.MaxLength = 150;
            this.textboxX_fensaro233.Name = "textboxX_fensaro233";
            this.textboxX_fensaro233.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro233.TabIndex = 613;
            this.textboxX_fensaro233.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro233.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro237
            // 
            this.textboxX_fensaro237.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro237.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro237.Location = new System.Drawing.Point(698, 502);
            this.textboxX_fensaro237.MaxLength = 150;
            this.textboxX_fensaro237.Name = "textboxX_fensaro237";
            this.textboxX_fensaro237.Size = new System.Drawing.Size(42, 20);
            this.textboxX_fensaro237.TabIndex = 612;
            this.textboxX_fensaro237.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro237.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX277
            // 
            this.labelX277.AutoSize = true;
            this.labelX277.BackColor = System.Drawing.Color.Transparent;
            this.labelX277.Location = new System.Drawing.Point(368, 502);
            this.labelX277.Name = "labelX277";
            this.labelX277.Size = new System.Drawing.Size(84, 15);
            this.labelX277.TabIndex = 611;
            this.labelX277.Text = "مبلغ پس از تخفیف";
            // 
            // textboxX_fensaro264
            // 
            this.textboxX_fensaro264.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro264.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro264.Location = new System.Drawing.Point(98, 502);
            this.textboxX_fensaro264.MaxLength = 150;
            this.textboxX_fensaro264.Name = "textboxX_fensaro264";
            this.textboxX_fensaro264.Size = new System.Drawing.Size(264, 20);
            this.textboxX_fensaro264.TabIndex = 610;
            this.textboxX_fensaro264.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro264.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX278
            // 
            this.labelX278.AutoSize = true;
            this.labelX278.BackColor = System.Drawing.Color.Transparent;
            this.labelX278.Location = new System.Drawing.Point(739, 504);
            this.labelX278.Name = "labelX278";
            this.labelX278.Size = new System.Drawing.Size(32, 15);
            this.labelX278.TabIndex = 609;
            this.labelX278.Text = "تخفیف";
            // 
            // textboxX_fensaro265
            // 
            this.textboxX_fensaro265.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro265.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro265.Location = new System.Drawing.Point(776, 502);
            this.textboxX_fensaro265.MaxLength = 150;
            this.textboxX_fensaro265.Name = "textboxX_fensaro265";
            this.textboxX_fensaro265.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro265.TabIndex = 608;
            this.textboxX_fensaro265.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro265.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX279
            // 
            this.labelX279.AutoSize = true;
            this.labelX279.BackColor = System.Drawing.Color.Transparent;
            this.labelX279.Location = new System.Drawing.Point(894, 504);
            this.labelX279.Name = "labelX279";
            this.labelX279.Size = new System.Drawing.Size(55, 15);
            this.labelX279.TabIndex = 607;
            this.labelX279.Text = "مبلغ عوارض";
            // 
            // labelX280
            // 
            this.labelX280.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX280.AutoSize = true;
            this.labelX280.BackColor = System.Drawing.Color.Transparent;
            this.labelX280.Location = new System.Drawing.Point(925, 528);
            this.labelX280.Name = "labelX280";
            this.labelX280.Size = new System.Drawing.Size(24, 15);
            this.labelX280.TabIndex = 606;
            this.labelX280.Text = "شرح";
            // 
            // textboxX_fensaro266
            // 
            this.textboxX_fensaro266.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro266.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro266.Location = new System.Drawing.Point(98, 528);
            this.textboxX_fensaro266.MaxLength = 150;
            this.textboxX_fensaro266.Name = "textboxX_fensaro266";
            this.textboxX_fensaro266.Size = new System.Drawing.Size(783, 20);
            this.textboxX_fensaro266.TabIndex = 605;
            this.textboxX_fensaro266.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro266.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX281
            // 
            this.labelX281.AutoSize = true;
            this.labelX281.BackColor = System.Drawing.Color.Transparent;
            this.labelX281.Location = new System.Drawing.Point(721, 451);
            this.labelX281.Name = "labelX281";
            this.labelX281.Size = new System.Drawing.Size(50, 15);
            this.labelX281.TabIndex = 604;
            this.labelX281.Text = "تاریخ اعتبار";
            // 
            // buttonX35
            // 
            this.buttonX35.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX35.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX35.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX35.Location = new System.Drawing.Point(197, 475);
            this.buttonX35.Name = "buttonX35";
            this.buttonX35.Size = new System.Drawing.Size(92, 20);
            this.buttonX35.TabIndex = 603;
            this.buttonX35.Text = "حذف";
            // 
            // buttonX36
            // 
            this.buttonX36.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX36.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX36.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX36.Location = new System.Drawing.Point(98, 476);
            this.buttonX36.Name = "buttonX36";
            this.buttonX36.Size = new System.Drawing.Size(92, 20);
            this.buttonX36.TabIndex = 602;
            this.buttonX36.Text = "محاسبه";
            // 
            // textboxX_fensaro267
            // 
            this.textboxX_fensaro267.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro267.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro267.Location = new System.Drawing.Point(594, 450);
            this.textboxX_fensaro267.MaxLength = 150;
            this.textboxX_fensaro267.Name = "textboxX_fensaro267";
            this.textboxX_fensaro267.Size = new System.Drawing.Size(92, 20);
            this.textboxX_fensaro267.TabIndex = 601;
            this.textboxX_fensaro267.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro267.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro268
            // 
            this.textboxX_fensaro268.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro268.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro268.Location = new System.Drawing.Point(594, 424);
            this.textboxX_fensaro268.MaxLength = 150;
            this.textboxX_fensaro268.Name = "textboxX_fensaro268";
            this.textboxX_fensaro268.Size = new System.Drawing.Size(287, 20);
            this.textboxX_fensaro268.TabIndex = 599;
            this.textboxX_fensaro268.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro268.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // checkBoxX17
            // 
            this.checkBoxX17.AutoSize = true;
            this.checkBoxX17.BackColor = System.Drawing.Color.Transparent;
            this.checkBoxX17.Location = new System.Drawing.Point(789, 476);
            this.checkBoxX17.Name = "checkBoxX17";
            this.checkBoxX17.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX17.Size = new System.Drawing.Size(91, 15);
            this.checkBoxX17.TabIndex = 598;
            this.checkBoxX17.Text = "محاسبه دستی";
            // 
            // textboxX_fensaro269
            // 
            this.textboxX_fensaro269.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro269.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro269.Location = new System.Drawing.Point(789, 450);
            this.textboxX_fensaro269.MaxLength = 150;
            this.textboxX_fensaro269.Name = "textboxX_fensaro269";
            this.textboxX_fensaro269.Size = new System.Drawing.Size(92, 20);
            this.textboxX_fensaro269.TabIndex = 596;
            this.textboxX_fensaro269.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro269.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // tabItem22
            // 
            this.tabItem22.AttachedControl = this.tabControlPanel23;
            this.tabItem22.Name = "tabItem22";
            this.tabItem22.Text = "تفکیک عرصه - رحیمی";
            // 
            // tabControlPanel22
            // 
            this.tabControlPanel22.Controls.Add(this.gridEX10);
            this.tabControlPanel22.Controls.Add(this.labelX269);
            this.tabControlPanel22.Controls.Add(this.labelX270);
            this.tabControlPanel22.Controls.Add(this.textboxX_fensaro256);
            this.tabControlPanel22.Controls.Add(this.textboxX_fensaro257);
            this.tabControlPanel22.Controls.Add(this.labelX271);
            this.tabControlPanel22.Controls.Add(this.textboxX_fensaro258);
            this.tabControlPanel22.Controls.Add(this.labelX272);
            this.tabControlPanel22.Controls.Add(this.textboxX_fensaro259);
            this.tabControlPanel22.Controls.Add(this.labelX273);
            this.tabControlPanel22.Controls.Add(this.labelX274);
            this.tabControlPanel22.Controls.Add(this.textboxX_fensaro260);
            this.tabControlPanel22.Controls.Add(this.labelX275);
            this.tabControlPanel22.Controls.Add(this.buttonX33);
            this.tabControlPanel22.Controls.Add(this.buttonX34);
            this.tabControlPanel22.Controls.Add(this.textboxX_fensaro261);
            this.tabControlPanel22.Controls.Add(this.textboxX_fensaro262);
            this.tabControlPanel22.Controls.Add(this.checkBoxX19);
            this.tabControlPanel22.Controls.Add(this.textboxX_fensaro263);
            this.tabControlPanel22.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel22.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel22.Name = "tabControlPanel22";
            this.tabControlPanel22.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel22.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel22.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel22.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel22.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel22.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel22.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel22.Style.GradientAngle = 90;
            this.tabControlPanel22.TabIndex = 21;
            this.tabControlPanel22.TabItem = this.tabItem21;
            this.tabControlPanel22.Click += new System.EventHandler(this.tabControlPanel22_Click);
            // 
            // gridEX10
            // 
            this.gridEX10.AlternatingColors = true;
            this.gridEX10.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX10_DesignTimeLayout.LayoutString = resources.GetString("gridEX10_DesignTimeLayout.LayoutString");
            this.gridEX10.DesignTimeLayout = gridEX10_DesignTimeLayout;
            this.gridEX10.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
            this.gridEX10.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX10.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX10.GroupByBoxVisible = false;
            this.gridEX10.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX10.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX10.Location = new System.Drawing.Point(86, 348);
            this.gridEX10.Name = "gridEX10";
            this.gridEX10.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX10.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX10.ScrollBarWidth = 17;
            this.gridEX10.Size = new System.Drawing.Size(845, 119);
            this.gridEX10.TabIndex = 597;
            this.gridEX10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // labelX269
            // 
            this.labelX269.AutoSize = true;
            this.labelX269.BackColor = System.Drawing.Color.Transparent;
            this.labelX269.Location = new System.Drawing.Point(471, 320);
            this.labelX269.Name = "labelX269";
            this.labelX269.Size = new System.Drawing.Size(62, 15);
            this.labelX269.TabIndex = 572;
            this.labelX269.Text = "تاریخ محاسبه";
            // 
            // labelX270
            // 
            this.labelX270.AutoSize = true;
            this.labelX270.BackColor = System.Drawing.Color.Transparent;
            this.labelX270.Location = new System.Drawing.Point(898, 320);
            this.labelX270.Name = "labelX270";
            this.labelX270.Size = new System.Drawing.Size(33, 15);
            this.labelX270.TabIndex = 575;
            this.labelX270.Text = "شخص";
            // 
            // textboxX_fensaro256
            // 
            this.textboxX_fensaro256.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro256.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro256.Location = new System.Drawing.Point(406, 502);
            this.textboxX_fensaro256.MaxLength = 150;
            this.textboxX_fensaro256.Name = "textboxX_fensaro256";
            this.textboxX_fensaro256.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro256.TabIndex = 588;
            this.textboxX_fensaro256.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro256.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro257
            // 
            this.textboxX_fensaro257.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro257.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro257.Location = new System.Drawing.Point(510, 502);
            this.textboxX_fensaro257.MaxLength = 150;
            this.textboxX_fensaro257.Name = "textboxX_fensaro257";
            this.textboxX_fensaro257.Size = new System.Drawing.Size(42, 20);
            this.textboxX_fensaro257.TabIndex = 587;
            this.textboxX_fensaro257.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro257.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX271
            // 
            this.labelX271.AutoSize = true;
            this.labelX271.BackColor = System.Drawing.Color.Transparent;
            this.labelX271.Location = new System.Drawing.Point(197, 504);
            this.labelX271.Name = "labelX271";
            this.labelX271.Size = new System.Drawing.Size(84, 15);
            this.labelX271.TabIndex = 586;
            this.labelX271.Text = "مبلغ پس از تخفیف";
            // 
            // textboxX_fensaro258
            // 
            this.textboxX_fensaro258.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro258.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro258.Location = new System.Drawing.Point(86, 502);
            this.textboxX_fensaro258.MaxLength = 150;
            this.textboxX_fensaro258.Name = "textboxX_fensaro258";
            this.textboxX_fensaro258.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro258.TabIndex = 585;
            this.textboxX_fensaro258.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro258.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX272
            // 
            this.labelX272.AutoSize = true;
            this.labelX272.BackColor = System.Drawing.Color.Transparent;
            this.labelX272.Location = new System.Drawing.Point(589, 503);
            this.labelX272.Name = "labelX272";
            this.labelX272.Size = new System.Drawing.Size(32, 15);
            this.labelX272.TabIndex = 584;
            this.labelX272.Text = "تخفیف";
            // 
            // textboxX_fensaro259
            // 
            this.textboxX_fensaro259.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro259.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro259.Location = new System.Drawing.Point(765, 502);
            this.textboxX_fensaro259.MaxLength = 150;
            this.textboxX_fensaro259.Name = "textboxX_fensaro259";
            this.textboxX_fensaro259.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro259.TabIndex = 583;
            this.textboxX_fensaro259.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro259.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX273
            // 
            this.labelX273.AutoSize = true;
            this.labelX273.BackColor = System.Drawing.Color.Transparent;
            this.labelX273.Location = new System.Drawing.Point(876, 503);
            this.labelX273.Name = "labelX273";
            this.labelX273.Size = new System.Drawing.Size(55, 15);
            this.labelX273.TabIndex = 582;
            this.labelX273.Text = "مبلغ عوارض";
            // 
            // labelX274
            // 
            this.labelX274.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX274.AutoSize = true;
            this.labelX274.BackColor = System.Drawing.Color.Transparent;
            this.labelX274.Location = new System.Drawing.Point(907, 529);
            this.labelX274.Name = "labelX274";
            this.labelX274.Size = new System.Drawing.Size(24, 15);
            this.labelX274.TabIndex = 581;
            this.labelX274.Text = "شرح";
            // 
            // textboxX_fensaro260
            // 
            this.textboxX_fensaro260.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro260.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro260.Location = new System.Drawing.Point(87, 528);
            this.textboxX_fensaro260.MaxLength = 150;
            this.textboxX_fensaro260.Name = "textboxX_fensaro260";
            this.textboxX_fensaro260.Size = new System.Drawing.Size(783, 20);
            this.textboxX_fensaro260.TabIndex = 580;
            this.textboxX_fensaro260.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro260.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX275
            // 
            this.labelX275.AutoSize = true;
            this.labelX275.BackColor = System.Drawing.Color.Transparent;
            this.labelX275.Location = new System.Drawing.Point(197, 320);
            this.labelX275.Name = "labelX275";
            this.labelX275.Size = new System.Drawing.Size(50, 15);
            this.labelX275.TabIndex = 579;
            this.labelX275.Text = "تاریخ اعتبار";
            // 
            // buttonX33
            // 
            this.buttonX33.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX33.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX33.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX33.Location = new System.Drawing.Point(189, 476);
            this.buttonX33.Name = "buttonX33";
            this.buttonX33.Size = new System.Drawing.Size(92, 20);
            this.buttonX33.TabIndex = 578;
            this.buttonX33.Text = "حذف محاسبه";
            // 
            // buttonX34
            // 
            this.buttonX34.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX34.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX34.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX34.Location = new System.Drawing.Point(86, 476);
            this.buttonX34.Name = "buttonX34";
            this.buttonX34.Size = new System.Drawing.Size(92, 20);
            this.buttonX34.TabIndex = 577;
            this.buttonX34.Text = "محاسبه";
            // 
            // textboxX_fensaro261
            // 
            this.textboxX_fensaro261.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro261.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro261.Location = new System.Drawing.Point(86, 319);
            this.textboxX_fensaro261.MaxLength = 150;
            this.textboxX_fensaro261.Name = "textboxX_fensaro261";
            this.textboxX_fensaro261.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro261.TabIndex = 576;
            this.textboxX_fensaro261.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro261.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro262
            // 
            this.textboxX_fensaro262.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro262.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro262.Location = new System.Drawing.Point(557, 319);
            this.textboxX_fensaro262.MaxLength = 150;
            this.textboxX_fensaro262.Name = "textboxX_fensaro262";
            this.textboxX_fensaro262.Size = new System.Drawing.Size(313, 20);
            this.textboxX_fensaro262.TabIndex = 574;
            this.textboxX_fensaro262.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro262.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // checkBoxX19
            // 
            this.checkBoxX19.AutoSize = true;
            this.checkBoxX19.BackColor = System.Drawing.Color.Transparent;
            this.checkBoxX19.Location = new System.Drawing.Point(778, 476);
            this.checkBoxX19.Name = "checkBoxX19";
            this.checkBoxX19.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX19.Size = new System.Drawing.Size(91, 15);
            this.checkBoxX19.TabIndex = 573;
            this.checkBoxX19.Text = "محاسبه دستی";
            // 
            // textboxX_fensaro263
            // 
            this.textboxX_fensaro263.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro263.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro263.Location = new System.Drawing.Point(360, 319);
            this.textboxX_fensaro263.MaxLength = 150;
            this.textboxX_fensaro263.Name = "textboxX_fensaro263";
            this.textboxX_fensaro263.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro263.TabIndex = 571;
            this.textboxX_fensaro263.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro263.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // tabItem21
            // 
            this.tabItem21.AttachedControl = this.tabControlPanel22;
            this.tabItem21.Name = "tabItem21";
            this.tabItem21.Text = "قطع درختان - رحیمی";
            // 
            // tabControlPanel21
            // 
            this.tabControlPanel21.Controls.Add(this.labelX267);
            this.tabControlPanel21.Controls.Add(this.comboBoxEx24);
            this.tabControlPanel21.Controls.Add(this.labelX251);
            this.tabControlPanel21.Controls.Add(this.labelX252);
            this.tabControlPanel21.Controls.Add(this.textboxX_fensaro238);
            this.tabControlPanel21.Controls.Add(this.textboxX_fensaro239);
            this.tabControlPanel21.Controls.Add(this.labelX253);
            this.tabControlPanel21.Controls.Add(this.textboxX_fensaro240);
            this.tabControlPanel21.Controls.Add(this.labelX255);
            this.tabControlPanel21.Controls.Add(this.textboxX_fensaro251);
            this.tabControlPanel21.Controls.Add(this.labelX264);
            this.tabControlPanel21.Controls.Add(this.labelX265);
            this.tabControlPanel21.Controls.Add(this.textboxX_fensaro252);
            this.tabControlPanel21.Controls.Add(this.labelX266);
            this.tabControlPanel21.Controls.Add(this.buttonX31);
            this.tabControlPanel21.Controls.Add(this.buttonX32);
            this.tabControlPanel21.Controls.Add(this.textboxX_fensaro253);
            this.tabControlPanel21.Controls.Add(this.textboxX_fensaro254);
            this.tabControlPanel21.Controls.Add(this.checkBoxX18);
            this.tabControlPanel21.Controls.Add(this.textboxX_fensaro255);
            this.tabControlPanel21.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel21.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel21.Name = "tabControlPanel21";
            this.tabControlPanel21.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel21.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel21.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel21.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel21.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel21.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel21.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel21.Style.GradientAngle = 90;
            this.tabControlPanel21.TabIndex = 20;
            this.tabControlPanel21.TabItem = this.tabItem20;
            // 
            // labelX267
            // 
            this.labelX267.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX267.AutoSize = true;
            this.labelX267.BackColor = System.Drawing.Color.Transparent;
            this.labelX267.Location = new System.Drawing.Point(856, 443);
            this.labelX267.Name = "labelX267";
            this.labelX267.Size = new System.Drawing.Size(74, 15);
            this.labelX267.TabIndex = 595;
            this.labelX267.Text = "نوع وسایط نقلیه";
            // 
            // comboBoxEx24
            // 
            this.comboBoxEx24.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx24.DisplayMember = "Text";
            this.comboBoxEx24.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx24.FormattingEnabled = true;
            this.comboBoxEx24.ItemHeight = 14;
            this.comboBoxEx24.Items.AddRange(new object[] {
            this.comboItem110,
            this.comboItem111,
            this.comboItem112});
            this.comboBoxEx24.Location = new System.Drawing.Point(537, 442);
            this.comboBoxEx24.Name = "comboBoxEx24";
            this.comboBoxEx24.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx24.Size = new System.Drawing.Size(313, 20);
            this.comboBoxEx24.TabIndex = 594;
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
            // labelX251
            // 
            this.labelX251.AutoSize = true;
            this.labelX251.BackColor = System.Drawing.Color.Transparent;
            this.labelX251.Location = new System.Drawing.Point(367, 417);
            this.labelX251.Name = "labelX251";
            this.labelX251.Size = new System.Drawing.Size(62, 15);
            this.labelX251.TabIndex = 572;
            this.labelX251.Text = "تاریخ محاسبه";
            // 
            // labelX252
            // 
            this.labelX252.AutoSize = true;
            this.labelX252.BackColor = System.Drawing.Color.Transparent;
            this.labelX252.Location = new System.Drawing.Point(878, 417);
            this.labelX252.Name = "labelX252";
            this.labelX252.Size = new System.Drawing.Size(33, 15);
            this.labelX252.TabIndex = 575;
            this.labelX252.Text = "شخص";
            // 
            // textboxX_fensaro238
            // 
            this.textboxX_fensaro238.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro238.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro238.Location = new System.Drawing.Point(537, 495);
            this.textboxX_fensaro238.MaxLength = 150;
            this.textboxX_fensaro238.Name = "textboxX_fensaro238";
            this.textboxX_fensaro238.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro238.TabIndex = 588;
            this.textboxX_fensaro238.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro238.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro239
            // 
            this.textboxX_fensaro239.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro239.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro239.Location = new System.Drawing.Point(641, 495);
            this.textboxX_fensaro239.MaxLength = 150;
            this.textboxX_fensaro239.Name = "textboxX_fensaro239";
            this.textboxX_fensaro239.Size = new System.Drawing.Size(42, 20);
            this.textboxX_fensaro239.TabIndex = 587;
            this.textboxX_fensaro239.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro239.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX253
            // 
            this.labelX253.AutoSize = true;
            this.labelX253.BackColor = System.Drawing.Color.Transparent;
            this.labelX253.Location = new System.Drawing.Point(345, 496);
            this.labelX253.Name = "labelX253";
            this.labelX253.Size = new System.Drawing.Size(84, 15);
            this.labelX253.TabIndex = 586;
            this.labelX253.Text = "مبلغ پس از تخفیف";
            // 
            // textboxX_fensaro240
            // 
            this.textboxX_fensaro240.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro240.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro240.Location = new System.Drawing.Point(67, 494);
            this.textboxX_fensaro240.MaxLength = 150;
            this.textboxX_fensaro240.Name = "textboxX_fensaro240";
            this.textboxX_fensaro240.Size = new System.Drawing.Size(272, 20);
            this.textboxX_fensaro240.TabIndex = 585;
            this.textboxX_fensaro240.TypeAll = fensaro.TypeAll.FaDigits;
            this.textboxX_fensaro240.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX255
            // 
            this.labelX255.AutoSize = true;
            this.labelX255.BackColor = System.Drawing.Color.Transparent;
            this.labelX255.Location = new System.Drawing.Point(689, 496);
            this.labelX255.Name = "labelX255";
            this.labelX255.Size = new System.Drawing.Size(32, 15);
            this.labelX255.TabIndex = 584;
            this.labelX255.Text = "تخفیف";
            // 
            // textboxX_fensaro251
            // 
            this.textboxX_fensaro251.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro251.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro251.Location = new System.Drawing.Point(745, 494);
            this.textboxX_fensaro251.MaxLength = 150;
        }
        #endregion
    }
}
