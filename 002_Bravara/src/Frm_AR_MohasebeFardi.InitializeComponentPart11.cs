/*
 * Sets position, input type, required flag and event handlers for two groups of charge-entry
 * controls, and places the second group in a bottom-docked tab panel.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Text;
using System.Data;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Drawing;
using fensaro;
using Janus.Windows.GridEX;
using Janus.Windows.GridEX.EditControls;
using System.Drawing.Drawing2D;
using System.Runtime.CompilerServices;
using DevComponents.DotNetBar;

namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// The three measurement boxes share one KeyUp handler, and button images and the grid
        /// layout come from the form's resources.
        /// </summary>
        void InitializeComponentPart11()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
            Janus.Windows.GridEX.GridEXLayout Dg14_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.TZekhamath.TabIndex = 7;
            this.TZekhamath.TypeAll = fensaro.TypeAll.String;
            this.TZekhamath.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TZekhamath.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TZekhamath_KeyPress);
            this.TZekhamath.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TTolh_KeyUp);
            // 
            // labelX231
            // 
            this.labelX231.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX231.AutoSize = true;
            this.labelX231.BackColor = System.Drawing.Color.Transparent;
            this.labelX231.Location = new System.Drawing.Point(671, 34);
            this.labelX231.Name = "labelX231";
            this.labelX231.Size = new System.Drawing.Size(58, 15);
            this.labelX231.TabIndex = 664;
            this.labelX231.Text = "عرض حفاری";
            // 
            // labelX232
            // 
            this.labelX232.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX232.AutoSize = true;
            this.labelX232.BackColor = System.Drawing.Color.Transparent;
            this.labelX232.Location = new System.Drawing.Point(935, 33);
            this.labelX232.Name = "labelX232";
            this.labelX232.Size = new System.Drawing.Size(53, 15);
            this.labelX232.TabIndex = 663;
            this.labelX232.Text = "طول حفاری";
            // 
            // TArzh
            // 
            this.TArzh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TArzh.BackColor = System.Drawing.Color.LemonChiffon;
            this.TArzh.Border.Class = "TextBoxBorder";
            this.TArzh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TArzh.Location = new System.Drawing.Point(533, 32);
            this.TArzh.MaxLength = 9;
            this.TArzh.Name = "TArzh";
            this.TArzh.NoeEjbariAll = fensaro.NoeEjbariAll.Yes;
            this.TArzh.Size = new System.Drawing.Size(105, 20);
            this.TArzh.TabIndex = 4;
            this.TArzh.TypeAll = fensaro.TypeAll.String;
            this.TArzh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TArzh.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TArzh_KeyPress);
            this.TArzh.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TTolh_KeyUp);
            // 
            // labelX233
            // 
            this.labelX233.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX233.AutoSize = true;
            this.labelX233.BackColor = System.Drawing.Color.Transparent;
            this.labelX233.Location = new System.Drawing.Point(644, 59);
            this.labelX233.Name = "labelX233";
            this.labelX233.Size = new System.Drawing.Size(85, 15);
            this.labelX233.TabIndex = 661;
            this.labelX233.Text = "مقدار به متر مکعب";
            // 
            // TTolh
            // 
            this.TTolh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TTolh.BackColor = System.Drawing.Color.LemonChiffon;
            this.TTolh.Border.Class = "TextBoxBorder";
            this.TTolh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TTolh.Location = new System.Drawing.Point(762, 32);
            this.TTolh.MaxLength = 9;
            this.TTolh.Name = "TTolh";
            this.TTolh.NoeEjbariAll = fensaro.NoeEjbariAll.Yes;
            this.TTolh.Size = new System.Drawing.Size(111, 20);
            this.TTolh.TabIndex = 3;
            this.TTolh.TypeAll = fensaro.TypeAll.String;
            this.TTolh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TTolh.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TTolh_KeyPress);
            this.TTolh.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TTolh_KeyUp);
            // 
            // labelX234
            // 
            this.labelX234.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX234.AutoSize = true;
            this.labelX234.BackColor = System.Drawing.Color.Transparent;
            this.labelX234.Location = new System.Drawing.Point(911, 59);
            this.labelX234.Name = "labelX234";
            this.labelX234.Size = new System.Drawing.Size(74, 15);
            this.labelX234.TabIndex = 659;
            this.labelX234.Text = "ضخامت آسفالت";
            // 
            // labelX235
            // 
            this.labelX235.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX235.AutoSize = true;
            this.labelX235.BackColor = System.Drawing.Color.Transparent;
            this.labelX235.Location = new System.Drawing.Point(406, 34);
            this.labelX235.Name = "labelX235";
            this.labelX235.Size = new System.Drawing.Size(62, 15);
            this.labelX235.TabIndex = 644;
            this.labelX235.Text = "تاریخ محاسبه";
            // 
            // labelX236
            // 
            this.labelX236.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX236.AutoSize = true;
            this.labelX236.BackColor = System.Drawing.Color.Transparent;
            this.labelX236.Location = new System.Drawing.Point(435, 9);
            this.labelX236.Name = "labelX236";
            this.labelX236.Size = new System.Drawing.Size(33, 15);
            this.labelX236.TabIndex = 647;
            this.labelX236.Text = "شخص";
            // 
            // TMT14
            // 
            this.TMT14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT14.BackColor = System.Drawing.Color.White;
            this.TMT14.Border.Class = "TextBoxBorder";
            this.TMT14.Enabled = false;
            this.TMT14.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMT14.Location = new System.Drawing.Point(349, 137);
            this.TMT14.MaxLength = 15;
            this.TMT14.Name = "TMT14";
            this.TMT14.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TMT14.Size = new System.Drawing.Size(105, 20);
            this.TMT14.TabIndex = 19;
            this.TMT14.TypeAll = fensaro.TypeAll.Rial;
            this.TMT14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMT14.WatermarkText = "مبلغ";
            // 
            // TDT14
            // 
            this.TDT14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT14.BackColor = System.Drawing.Color.White;
            this.TDT14.Border.Class = "TextBoxBorder";
            this.TDT14.Enabled = false;
            this.TDT14.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDT14.Location = new System.Drawing.Point(453, 137);
            this.TDT14.MaxLength = 5;
            this.TDT14.Name = "TDT14";
            this.TDT14.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TDT14.Size = new System.Drawing.Size(42, 20);
            this.TDT14.TabIndex = 18;
            this.TDT14.TypeAll = fensaro.TypeAll.String;
            this.TDT14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDT14.WatermarkText = "درصد";
            // 
            // labelX237
            // 
            this.labelX237.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX237.AutoSize = true;
            this.labelX237.BackColor = System.Drawing.Color.Transparent;
            this.labelX237.Location = new System.Drawing.Point(254, 139);
            this.labelX237.Name = "labelX237";
            this.labelX237.Size = new System.Drawing.Size(84, 15);
            this.labelX237.TabIndex = 656;
            this.labelX237.Text = "مبلغ پس از تخفیف";
            // 
            // TMabkol14
            // 
            this.TMabkol14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol14.BackColor = System.Drawing.Color.White;
            this.TMabkol14.Border.Class = "TextBoxBorder";
            this.TMabkol14.Enabled = false;
            this.TMabkol14.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabkol14.Location = new System.Drawing.Point(65, 137);
            this.TMabkol14.MaxLength = 15;
            this.TMabkol14.Name = "TMabkol14";
            this.TMabkol14.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TMabkol14.Size = new System.Drawing.Size(184, 20);
            this.TMabkol14.TabIndex = 0;
            this.TMabkol14.TypeAll = fensaro.TypeAll.Rial;
            this.TMabkol14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX238
            // 
            this.labelX238.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX238.AutoSize = true;
            this.labelX238.BackColor = System.Drawing.Color.Transparent;
            this.labelX238.Location = new System.Drawing.Point(511, 140);
            this.labelX238.Name = "labelX238";
            this.labelX238.Size = new System.Drawing.Size(32, 15);
            this.labelX238.TabIndex = 654;
            this.labelX238.Text = "تخفیف";
            // 
            // TMabAvarez14
            // 
            this.TMabAvarez14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez14.BackColor = System.Drawing.Color.White;
            this.TMabAvarez14.Border.Class = "TextBoxBorder";
            this.TMabAvarez14.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabAvarez14.Location = new System.Drawing.Point(743, 137);
            this.TMabAvarez14.MaxLength = 16;
            this.TMabAvarez14.Name = "TMabAvarez14";
            this.TMabAvarez14.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TMabAvarez14.Size = new System.Drawing.Size(130, 20);
            this.TMabAvarez14.TabIndex = 16;
            this.TMabAvarez14.TypeAll = fensaro.TypeAll.Rial;
            this.TMabAvarez14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMabAvarez14.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMabAvarez14_KeyUp);
            // 
            // labelX239
            // 
            this.labelX239.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX239.AutoSize = true;
            this.labelX239.BackColor = System.Drawing.Color.Transparent;
            this.labelX239.Location = new System.Drawing.Point(933, 142);
            this.labelX239.Name = "labelX239";
            this.labelX239.Size = new System.Drawing.Size(55, 15);
            this.labelX239.TabIndex = 652;
            this.labelX239.Text = "مبلغ عوارض";
            // 
            // labelX240
            // 
            this.labelX240.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX240.AutoSize = true;
            this.labelX240.BackColor = System.Drawing.Color.Transparent;
            this.labelX240.Location = new System.Drawing.Point(964, 167);
            this.labelX240.Name = "labelX240";
            this.labelX240.Size = new System.Drawing.Size(24, 15);
            this.labelX240.TabIndex = 651;
            this.labelX240.Text = "شرح";
            // 
            // TSharh14
            // 
            this.TSharh14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh14.BackColor = System.Drawing.Color.White;
            this.TSharh14.Border.Class = "TextBoxBorder";
            this.TSharh14.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh14.Location = new System.Drawing.Point(65, 162);
            this.TSharh14.MaxLength = 150;
            this.TSharh14.Name = "TSharh14";
            this.TSharh14.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TSharh14.Size = new System.Drawing.Size(808, 20);
            this.TSharh14.TabIndex = 20;
            this.TSharh14.TypeAll = fensaro.TypeAll.String;
            this.TSharh14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX241
            // 
            this.labelX241.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX241.AutoSize = true;
            this.labelX241.BackColor = System.Drawing.Color.Transparent;
            this.labelX241.Location = new System.Drawing.Point(224, 35);
            this.labelX241.Name = "labelX241";
            this.labelX241.Size = new System.Drawing.Size(50, 15);
            this.labelX241.TabIndex = 649;
            this.labelX241.Text = "تاریخ اعتبار";
            // 
            // TNameShakhash14
            // 
            this.TNameShakhash14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash14.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNameShakhash14.Border.Class = "TextBoxBorder";
            this.TNameShakhash14.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNameShakhash14.Location = new System.Drawing.Point(65, 6);
            this.TNameShakhash14.MaxLength = 150;
            this.TNameShakhash14.Name = "TNameShakhash14";
            this.TNameShakhash14.NoeEjbariAll = fensaro.NoeEjbariAll.Yes;
            this.TNameShakhash14.ReadOnly = true;
            this.TNameShakhash14.Size = new System.Drawing.Size(313, 20);
            this.TNameShakhash14.TabIndex = 2;
            this.TNameShakhash14.TypeAll = fensaro.TypeAll.String;
            this.TNameShakhash14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNameShakhash14.WatermarkText = "انتخاب با F1";
            // 
            // ChSaken14
            // 
            this.ChSaken14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken14.AutoSize = true;
            this.ChSaken14.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken14.Location = new System.Drawing.Point(785, 111);
            this.ChSaken14.Name = "ChSaken14";
            this.ChSaken14.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken14.Size = new System.Drawing.Size(97, 17);
            this.ChSaken14.TabIndex = 14;
            this.ChSaken14.Text = "محاسبه دستی";
            this.ChSaken14.UseVisualStyleBackColor = false;
            // 
            // TDate14
            // 
            this.TDate14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate14.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDate14.Border.Class = "TextBoxBorder";
            this.TDate14.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDate14.Location = new System.Drawing.Point(280, 32);
            this.TDate14.MaxLength = 10;
            this.TDate14.Name = "TDate14";
            this.TDate14.NoeEjbariAll = fensaro.NoeEjbariAll.Yes;
            this.TDate14.Size = new System.Drawing.Size(98, 20);
            this.TDate14.TabIndex = 5;
            this.TDate14.TypeAll = fensaro.TypeAll.PersianDate;
            this.TDate14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TId14
            // 
            this.TId14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId14.BackColor = System.Drawing.Color.White;
            this.TId14.Border.Class = "TextBoxBorder";
            this.TId14.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId14.Location = new System.Drawing.Point(38, 46);
            this.TId14.MaxLength = 9;
            this.TId14.Name = "TId14";
            this.TId14.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TId14.ShortcutsEnabled = false;
            this.TId14.Size = new System.Drawing.Size(30, 20);
            this.TId14.TabIndex = 0;
            this.TId14.TypeAll = fensaro.TypeAll.Int;
            this.TId14.Visible = false;
            this.TId14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId14.TextChanged += new System.EventHandler(this.TId14_TextChanged);
            // 
            // BtnDel14
            // 
            this.BtnDel14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnDel14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnDel14.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.BtnDel14.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnDel14.Image = ((System.Drawing.Image)(resources.GetObject("BtnDel14.Image")));
            this.BtnDel14.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnDel14.Location = new System.Drawing.Point(158, 108);
            this.BtnDel14.Name = "BtnDel14";
            this.BtnDel14.Size = new System.Drawing.Size(90, 24);
            this.BtnDel14.TabIndex = 679;
            this.BtnDel14.Text = "حذف محاسبه";
            this.BtnDel14.Click += new System.EventHandler(this.BtnDel14_Click);
            // 
            // BtnMohasebe14
            // 
            this.BtnMohasebe14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe14.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.BtnMohasebe14.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe14.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe14.Image")));
            this.BtnMohasebe14.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe14.Location = new System.Drawing.Point(65, 108);
            this.BtnMohasebe14.Name = "BtnMohasebe14";
            this.BtnMohasebe14.Size = new System.Drawing.Size(90, 24);
            this.BtnMohasebe14.TabIndex = 15;
            this.BtnMohasebe14.Text = "محاسبه";
            this.BtnMohasebe14.Click += new System.EventHandler(this.BtnMohasebe14_Click);
            // 
            // tabItem30
            // 
            this.tabItem30.AttachedControl = this.tabControlPanel30;
            this.tabItem30.Name = "tabItem30";
            this.tabItem30.Text = "مشخصات ";
            // 
            // Dg14
            // 
            this.Dg14.AlternatingColors = true;
            this.Dg14.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.Dg14.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg14_DesignTimeLayout.LayoutString = resources.GetString("Dg14_DesignTimeLayout.LayoutString");
            this.Dg14.DesignTimeLayout = Dg14_DesignTimeLayout;
            this.Dg14.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg14.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg14.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg14.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg14.GroupByBoxVisible = false;
            this.Dg14.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg14.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
            this.Dg14.Location = new System.Drawing.Point(1, 0);
            this.Dg14.Name = "Dg14";
            this.Dg14.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg14.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg14.ScrollBarWidth = 17;
            this.Dg14.Size = new System.Drawing.Size(1018, 374);
            this.Dg14.TabIndex = 206;
            this.Dg14.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003;
            // 
            // tabItem29
            // 
            this.tabItem29.AttachedControl = this.tabControlPanel29;
            this.tabItem29.Name = "tabItem29";
            this.tabItem29.Text = "حفاری و انشعاب";
            // 
            // tabControlPanel31
            // 
            this.tabControlPanel31.Controls.Add(this.tabControl17);
            this.tabControlPanel31.Controls.Add(this.Dg15);
            this.tabControlPanel31.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel31.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel31.Name = "tabControlPanel31";
            this.tabControlPanel31.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel31.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel31.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel31.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel31.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel31.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel31.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel31.Style.GradientAngle = 90;
            this.tabControlPanel31.TabIndex = 16;
            this.tabControlPanel31.TabItem = this.tabItem31;
            // 
            // tabControl17
            // 
            this.tabControl17.BackColor = System.Drawing.Color.Transparent;
            this.tabControl17.CanReorderTabs = true;
            this.tabControl17.Controls.Add(this.tabControlPanel33);
            this.tabControl17.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl17.Location = new System.Drawing.Point(1, 394);
            this.tabControl17.Name = "tabControl17";
            this.tabControl17.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl17.SelectedTabIndex = 0;
            this.tabControl17.Size = new System.Drawing.Size(1018, 204);
            this.tabControl17.TabIndex = 209;
            this.tabControl17.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl17.Tabs.Add(this.tabItem33);
            this.tabControl17.TabsVisible = false;
            this.tabControl17.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel33
            // 
            this.tabControlPanel33.Controls.Add(this.comboTakhfif15);
            this.tabControlPanel33.Controls.Add(this.labelX254);
            this.tabControlPanel33.Controls.Add(this.BtnDel15);
            this.tabControlPanel33.Controls.Add(this.BtnMohasebe15);
            this.tabControlPanel33.Controls.Add(this.labelX247);
            this.tabControlPanel33.Controls.Add(this.TMabkol15);
            this.tabControlPanel33.Controls.Add(this.labelX248);
            this.tabControlPanel33.Controls.Add(this.TMabkolN15);
            this.tabControlPanel33.Controls.Add(this.MohatPay15);
            this.tabControlPanel33.Controls.Add(this.TSaatKarkard);
            this.tabControlPanel33.Controls.Add(this.labelX153);
            this.tabControlPanel33.Controls.Add(this.TNameM);
            this.tabControlPanel33.Controls.Add(this.TNoeM);
            this.tabControlPanel33.Controls.Add(this.labelX154);
            this.tabControlPanel33.Controls.Add(this.labelX155);
            this.tabControlPanel33.Controls.Add(this.labelX156);
            this.tabControlPanel33.Controls.Add(this.TMT15);
            this.tabControlPanel33.Controls.Add(this.TDT15);
            this.tabControlPanel33.Controls.Add(this.labelX157);
            this.tabControlPanel33.Controls.Add(this.TMabArzesh15);
            this.tabControlPanel33.Controls.Add(this.labelX158);
            this.tabControlPanel33.Controls.Add(this.TMabAvarez15);
            this.tabControlPanel33.Controls.Add(this.labelX159);
            this.tabControlPanel33.Controls.Add(this.labelX160);
            this.tabControlPanel33.Controls.Add(this.TSharh15);
            this.tabControlPanel33.Controls.Add(this.labelX161);
            this.tabControlPanel33.Controls.Add(this.TNameShakhash15);
            this.tabControlPanel33.Controls.Add(this.ChSaken15);
            this.tabControlPanel33.Controls.Add(this.TDate15);
            this.tabControlPanel33.Controls.Add(this.TId15);
            this.tabControlPanel33.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel33.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel33.Name = "tabControlPanel33";
            this.tabControlPanel33.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel33.Size = new System.Drawing.Size(1018, 178);
            this.tabControlPanel33.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel33.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel33.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel33.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel33.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel33.Style.GradientAngle = 90;
            this.tabControlPanel33.TabIndex = 1;
            this.tabControlPanel33.TabItem = this.tabItem33;
            // 
            // comboTakhfif15
            // 
            this.comboTakhfif15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboTakhfif15.DisplayMember = "Text";
            this.comboTakhfif15.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboTakhfif15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTakhfif15.FormattingEnabled = true;
            this.comboTakhfif15.ItemHeight = 14;
            this.comboTakhfif15.Items.AddRange(new object[] {
            this.comboItem186,
            this.comboItem187,
            this.comboItem188,
            this.comboItem189});
            this.comboTakhfif15.Location = new System.Drawing.Point(547, 91);
            this.comboTakhfif15.Name = "comboTakhfif15";
            this.comboTakhfif15.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboTakhfif15.Size = new System.Drawing.Size(134, 20);
            this.comboTakhfif15.TabIndex = 9;
            this.comboTakhfif15.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif15_SelectedIndexChanged);
            // 
            // comboItem186
            // 
            this.comboItem186.Text = "افراد بهزیستی";
            this.comboItem186.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem186.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem187
            // 
            this.comboItem187.Text = "کمیته امداد";
            this.comboItem187.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem187.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem188
            // 
            this.comboItem188.Text = "مجوز شورا";
            this.comboItem188.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem188.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem189
            // 
            this.comboItem189.Text = "ندارد";
            this.comboItem189.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem189.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX254
            // 
            this.labelX254.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX254.AutoSize = true;
            this.labelX254.BackColor = System.Drawing.Color.Transparent;
            this.labelX254.Location = new System.Drawing.Point(683, 94);
            this.labelX254.Name = "labelX254";
            this.labelX254.Size = new System.Drawing.Size(63, 15);
            this.labelX254.TabIndex = 10000140;
            this.labelX254.Text = "شرایط تخفیف";
            // 
            // BtnDel15
            // 
            this.BtnDel15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnDel15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnDel15.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.BtnDel15.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnDel15.Image = ((System.Drawing.Image)(resources.GetObject("BtnDel15.Image")));
            this.BtnDel15.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnDel15.Location = new System.Drawing.Point(175, 62);
            this.BtnDel15.Name = "BtnDel15";
            this.BtnDel15.Size = new System.Drawing.Size(90, 24);
            this.BtnDel15.TabIndex = 709;
            this.BtnDel15.Text = "حذف محاسبه";
            this.BtnDel15.Click += new System.EventHandler(this.BtnDel15_Click);
            // 
            // BtnMohasebe15
            // 
            this.BtnMohasebe15.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe15.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.BtnMohasebe15.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe15.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe15.Image")));
            this.BtnMohasebe15.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe15.Location = new System.Drawing.Point(82, 62);
            this.BtnMohasebe15.Name = "BtnMohasebe15";
            this.BtnMohasebe15.Size = new System.Drawing.Size(90, 24);
            this.BtnMohasebe15.TabIndex = 7;
            this.BtnMohasebe15.Text = "محاسبه";
            this.BtnMohasebe15.Click += new System.EventHandler(this.BtnMohasebe15_Click);
            // 
            // labelX247
            // 
            this.labelX247.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX247.AutoSize = true;
            this.labelX247.BackColor = System.Drawing.Color.Transparent;
            this.labelX247.Location = new System.Drawing.Point(684, 120);
            this.labelX247.Name = "labelX247";
            this.labelX247.Size = new System.Drawing.Size(51, 15);
            this.labelX247.TabIndex = 707;
            this.labelX247.Text = "مبلغ نهایی";
            // 
            // TMabkol15
            // 
            this.TMabkol15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol15.BackColor = System.Drawing.Color.White;
            this.TMabkol15.Border.Class = "TextBoxBorder";
            this.TMabkol15.Enabled = false;
            this.TMabkol15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabkol15.Location = new System.Drawing.Point(82, 94);
            this.TMabkol15.MaxLength = 15;
            this.TMabkol15.Name = "TMabkol15";
            this.TMabkol15.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TMabkol15.Size = new System.Drawing.Size(124, 20);
            this.TMabkol15.TabIndex = 0;
            this.TMabkol15.TypeAll = fensaro.TypeAll.Rial;
            this.TMabkol15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX248
            // 
            this.labelX248.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX248.AutoSize = true;
            this.labelX248.BackColor = System.Drawing.Color.Transparent;
            this.labelX248.Location = new System.Drawing.Point(884, 119);
            this.labelX248.Name = "labelX248";
            this.labelX248.Size = new System.Drawing.Size(55, 15);
            this.labelX248.TabIndex = 705;
            this.labelX248.Text = "ارزش افزوده";
            // 
            // TMabkolN15
            // 
            this.TMabkolN15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkolN15.BackColor = System.Drawing.Color.White;
            this.TMabkolN15.Border.Class = "TextBoxBorder";
            this.TMabkolN15.Enabled = false;
            this.TMabkolN15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabkolN15.Location = new System.Drawing.Point(548, 117);
            this.TMabkolN15.MaxLength = 15;
            this.TMabkolN15.Name = "TMabkolN15";
            this.TMabkolN15.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TMabkolN15.Size = new System.Drawing.Size(132, 20);
            this.TMabkolN15.TabIndex = 704;
            this.TMabkolN15.TypeAll = fensaro.TypeAll.Rial;
            this.TMabkolN15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // MohatPay15
            // 
            this.MohatPay15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay15.BackColor = System.Drawing.Color.LemonChiffon;
            this.MohatPay15.Border.Class = "TextBoxBorder";
            this.MohatPay15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.MohatPay15.Location = new System.Drawing.Point(81, 14);
            this.MohatPay15.MaxLength = 10;
            this.MohatPay15.Name = "MohatPay15";
            this.MohatPay15.NoeEjbariAll = fensaro.NoeEjbariAll.Yes;
            this.MohatPay15.Size = new System.Drawing.Size(124, 20);
            this.MohatPay15.TabIndex = 3;
            this.MohatPay15.TypeAll = fensaro.TypeAll.PersianDate;
            this.MohatPay15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TSaatKarkard
            // 
            this.TSaatKarkard.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSaatKarkard.BackColor = System.Drawing.Color.LemonChiffon;
            this.TSaatKarkard.Border.Class = "TextBoxBorder";
            this.TSaatKarkard.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSaatKarkard.Location = new System.Drawing.Point(310, 41);
            this.TSaatKarkard.MaxLength = 10;
            this.TSaatKarkard.Name = "TSaatKarkard";
            this.TSaatKarkard.NoeEjbariAll = fensaro.NoeEjbariAll.Yes;
            this.TSaatKarkard.Size = new System.Drawing.Size(124, 20);
            this.TSaatKarkard.TabIndex = 5;
            this.TSaatKarkard.TypeAll = fensaro.TypeAll.Int;
            this.TSaatKarkard.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX153
            // 
            this.labelX153.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX153.AutoSize = true;
            this.labelX153.BackColor = System.Drawing.Color.Transparent;
            this.labelX153.Location = new System.Drawing.Point(866, 43);
            this.labelX153.Name = "labelX153";
            this.labelX153.Size = new System.Drawing.Size(72, 15);
            this.labelX153.TabIndex = 701;
            this.labelX153.Text = "نوع ماشین آلات";
            // 
            // TNameM
            // 
            this.TNameM.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameM.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNameM.Border.Class = "TextBoxBorder";
            this.TNameM.Enabled = false;
            this.TNameM.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNameM.Location = new System.Drawing.Point(547, 40);
            this.TNameM.MaxLength = 150;
            this.TNameM.Name = "TNameM";
            this.TNameM.NoeEjbariAll = fensaro.NoeEjbariAll.Yes;
            this.TNameM.Size = new System.Drawing.Size(243, 20);
            this.TNameM.TabIndex = 700;
            this.TNameM.TypeAll = fensaro.TypeAll.String;
            this.TNameM.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TNoeM
            // 
            this.TNoeM.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNoeM.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNoeM.Border.Class = "TextBoxBorder";
            this.TNoeM.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNoeM.Location = new System.Drawing.Point(789, 40);
            this.TNoeM.MaxLength = 150;
            this.TNoeM.Name = "TNoeM";
            this.TNoeM.NoeEjbariAll = fensaro.NoeEjbariAll.Yes;
            this.TNoeM.ReadOnly = true;
            this.TNoeM.Size = new System.Drawing.Size(71, 20);
            this.TNoeM.TabIndex = 4;
            this.TNoeM.TypeAll = fensaro.TypeAll.String;
            this.TNoeM.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNoeM.WatermarkText = "انتخاب با F1";
            this.TNoeM.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TNoeM_KeyDown);
            // 
            // labelX154
            // 
            this.labelX154.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX154.AutoSize = true;
            this.labelX154.BackColor = System.Drawing.Color.Transparent;
            this.labelX154.Location = new System.Drawing.Point(448, 43);
            this.labelX154.Name = "labelX154";
            this.labelX154.Size = new System.Drawing.Size(62, 15);
            this.labelX154.TabIndex = 698;
            this.labelX154.Text = "ساعت کارکرد";
            // 
            // labelX155
            // 
            this.labelX155.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX155.AutoSize = true;
            this.labelX155.BackColor = System.Drawing.Color.Transparent;
            this.labelX155.Location = new System.Drawing.Point(448, 17);
            this.labelX155.Name = "labelX155";
            this.labelX155.Size = new System.Drawing.Size(62, 15);
            this.labelX155.TabIndex = 682;
            this.labelX155.Text = "تاریخ محاسبه";
            // 
            // labelX156
            // 
            this.labelX156.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX156.AutoSize = true;
            this.labelX156.BackColor = System.Drawing.Color.Transparent;
            this.labelX156.Location = new System.Drawing.Point(905, 17);
            this.labelX156.Name = "labelX156";
            this.labelX156.Size = new System.Drawing.Size(33, 15);
            this.labelX156.TabIndex = 685;
            this.labelX156.Text = "شخص";
            // 
            // TMT15
            // 
            this.TMT15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT15.BackColor = System.Drawing.Color.White;
            this.TMT15.Border.Class = "TextBoxBorder";
            this.TMT15.Enabled = false;
            this.TMT15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMT15.Location = new System.Drawing.Point(311, 96);
            this.TMT15.MaxLength = 15;
            this.TMT15.Name = "TMT15";
            this.TMT15.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TMT15.Size = new System.Drawing.Size(98, 20);
            this.TMT15.TabIndex = 11;
            this.TMT15.TypeAll = fensaro.TypeAll.Rial;
            this.TMT15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMT15.WatermarkText = "مبلغ";
            // 
            // TDT15
            // 
            this.TDT15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT15.BackColor = System.Drawing.Color.White;
            this.TDT15.Border.Class = "TextBoxBorder";
            this.TDT15.Enabled = false;
            this.TDT15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDT15.Location = new System.Drawing.Point(408, 96);
            this.TDT15.MaxLength = 5;
            this.TDT15.Name = "TDT15";
            this.TDT15.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TDT15.Size = new System.Drawing.Size(42, 20);
            this.TDT15.TabIndex = 10;
            this.TDT15.TypeAll = fensaro.TypeAll.String;
            this.TDT15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDT15.WatermarkText = "درصد";
            // 
            // labelX157
            // 
            this.labelX157.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX157.AutoSize = true;
            this.labelX157.BackColor = System.Drawing.Color.Transparent;
            this.labelX157.Location = new System.Drawing.Point(212, 97);
            this.labelX157.Name = "labelX157";
            this.labelX157.Size = new System.Drawing.Size(84, 15);
            this.labelX157.TabIndex = 695;
            this.labelX157.Text = "مبلغ پس از تخفیف";
            // 
            // TMabArzesh15
            // 
            this.TMabArzesh15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabArzesh15.BackColor = System.Drawing.Color.White;
            this.TMabArzesh15.Border.Class = "TextBoxBorder";
            this.TMabArzesh15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabArzesh15.Location = new System.Drawing.Point(754, 117);
            this.TMabArzesh15.MaxLength = 15;
            this.TMabArzesh15.Name = "TMabArzesh15";
            this.TMabArzesh15.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TMabArzesh15.Size = new System.Drawing.Size(105, 20);
            this.TMabArzesh15.TabIndex = 12;
            this.TMabArzesh15.TypeAll = fensaro.TypeAll.Rial;
            this.TMabArzesh15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX158
            // 
            this.labelX158.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX158.AutoSize = true;
            this.labelX158.BackColor = System.Drawing.Color.Transparent;
            this.labelX158.Location = new System.Drawing.Point(478, 96);
            this.labelX158.Name = "labelX158";
            this.labelX158.Size = new System.Drawing.Size(32, 15);
            this.labelX158.TabIndex = 693;
            this.labelX158.Text = "تخفیف";
            // 
            // TMabAvarez15
            // 
            this.TMabAvarez15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez15.BackColor = System.Drawing.Color.White;
            this.TMabAvarez15.Border.Class = "TextBoxBorder";
            this.TMabAvarez15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabAvarez15.Location = new System.Drawing.Point(754, 92);
            this.TMabAvarez15.MaxLength = 15;
            this.TMabAvarez15.Name = "TMabAvarez15";
            this.TMabAvarez15.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TMabAvarez15.Size = new System.Drawing.Size(105, 20);
            this.TMabAvarez15.TabIndex = 8;
            this.TMabAvarez15.TypeAll = fensaro.TypeAll.Rial;
            this.TMabAvarez15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMabAvarez15.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMabAvarez15_KeyUp);
            // 
            // labelX159
            // 
            this.labelX159.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX159.AutoSize = true;
            this.labelX159.BackColor = System.Drawing.Color.Transparent;
            this.labelX159.Location = new System.Drawing.Point(883, 95);
            this.labelX159.Name = "labelX159";
            this.labelX159.Size = new System.Drawing.Size(55, 15);
            this.labelX159.TabIndex = 691;
            this.labelX159.Text = "مبلغ خدمات";
            // 
            // labelX160
            // 
            this.labelX160.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX160.AutoSize = true;
            this.labelX160.BackColor = System.Drawing.Color.Transparent;
            this.labelX160.Location = new System.Drawing.Point(914, 147);
            this.labelX160.Name = "labelX160";
            this.labelX160.Size = new System.Drawing.Size(24, 15);
            this.labelX160.TabIndex = 690;
            this.labelX160.Text = "شرح";
            // 
            // TSharh15
            // 
            this.TSharh15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh15.BackColor = System.Drawing.Color.White;
            this.TSharh15.Border.Class = "TextBoxBorder";
            this.TSharh15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh15.Location = new System.Drawing.Point(82, 144);
            this.TSharh15.MaxLength = 150;
            this.TSharh15.Name = "TSharh15";
            this.TSharh15.NoeEjbariAll = fensaro.NoeEjbariAll.NO;
            this.TSharh15.Size = new System.Drawing.Size(778, 20);
            this.TSharh15.TabIndex = 13;
            this.TSharh15.TypeAll = fensaro.TypeAll.String;
            this.TSharh15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX161
            // 
            this.labelX161.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX161.AutoSize = true;
            this.labelX161.BackColor = System.Drawing.Color.Transparent;
            this.labelX161.Location = new System.Drawing.Point(216, 17);
            this.labelX161.Name = "labelX161";
            this.labelX161.Size = new System.Drawing.Size(50, 15);
            this.labelX161.TabIndex = 688;
            this.labelX161.Text = "تاریخ اعتبار";
            // 
            // TNameShakhash15
            // 
            this.TNameShakhash15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash15.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNameShakhash15.Border.Class = "TextBoxBorder";
            this.TNameShakhash15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNameShakhash15.Location = new System.Drawing.Point(547, 14);
            this.TNameShakhash15.MaxLength = 150;
            this.TNameShakhash15.Name = "TNameShakhash15";
            this.TNameShakhash15.NoeEjbariAll = fensaro.NoeEjbariAll.Yes;
            this.TNameShakhash15.ReadOnly = true;
        }
    }
}
