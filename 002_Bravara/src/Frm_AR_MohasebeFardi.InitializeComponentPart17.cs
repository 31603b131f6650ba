/*
 * Sets layout, input types, captions and event hookups for a form's controls, including a nested
 * tab panel that holds a floor grid, discount and usage combos, and fee fields.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.Data.SqlClient;
using CrystalDecisions.Shared;
using System.Drawing.Drawing2D;
using System.Collections.Generic;
using DevComponents.DotNetBar;
using CrystalDecisions.CrystalReports.Engine;
using DevComponents.DotNetBar.Rendering;

namespace Bravara
{
    /// <summary>
    /// Summary description for Frm_AR_MohasebeFardi.
    /// </summary>
    public partial class Frm_AR_MohasebeFardi : System.Windows.Forms.Form
    {
        #region faza 19-20

        /// <summary>
        /// Controls must already be constructed before this runs, since it sets properties on them
        /// directly.
        /// </summary>
        private void InitializeComponentPart17()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle10 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle11 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle12 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle13 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle14 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle15 = new System.Windows.Forms.DataGridViewCellStyle();
            this.TMabAvarez19.Size = new System.Drawing.Size(105, 20);
            this.TMabAvarez19.TabIndex = 8;
            this.TMabAvarez19.TypeAll = fensaro.TypeAll.Money;
            this.TMabAvarez19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TMabAvarez19.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMabAvarez19_KeyUp);
            // 
            // labelX291
            // 
            this.labelX291.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX291.AutoSize = true;
            this.labelX291.BackColor = System.Drawing.Color.Transparent;
            this.labelX291.Location = new System.Drawing.Point(871, 106);
            this.labelX291.Name = "labelX291";
            this.labelX291.Size = new System.Drawing.Size(55, 15);
            this.labelX291.TabIndex = 699;
            this.labelX291.Text = "مبلغ عوارض";
            // 
            // labelX292
            // 
            this.labelX292.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX292.AutoSize = true;
            this.labelX292.BackColor = System.Drawing.Color.Transparent;
            this.labelX292.Location = new System.Drawing.Point(902, 131);
            this.labelX292.Name = "labelX292";
            this.labelX292.Size = new System.Drawing.Size(24, 15);
            this.labelX292.TabIndex = 698;
            this.labelX292.Text = "شرح";
            // 
            // TSharh19
            // 
            this.TSharh19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh19.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TSharh19.Border.Class = "TextBoxBorder";
            this.TSharh19.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh19.Location = new System.Drawing.Point(84, 130);
            this.TSharh19.MaxLength = 150;
            this.TSharh19.Name = "TSharh19";
            this.TSharh19.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TSharh19.Size = new System.Drawing.Size(783, 20);
            this.TSharh19.TabIndex = 12;
            this.TSharh19.TypeAll = fensaro.TypeAll.Strings;
            this.TSharh19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // 
            // labelX293
            // 
            this.labelX293.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX293.AutoSize = true;
            this.labelX293.BackColor = System.Drawing.Color.Transparent;
            this.labelX293.Location = new System.Drawing.Point(182, 28);
            this.labelX293.Name = "labelX293";
            this.labelX293.Size = new System.Drawing.Size(50, 15);
            this.labelX293.TabIndex = 696;
            this.labelX293.Text = "تاریخ اعتبار";
            // 
            // MohatPay19
            // 
            this.MohatPay19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay19.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.MohatPay19.Border.Class = "TextBoxBorder";
            this.MohatPay19.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.MohatPay19.Location = new System.Drawing.Point(84, 25);
            this.MohatPay19.MaxLength = 10;
            this.MohatPay19.Name = "MohatPay19";
            this.MohatPay19.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.MohatPay19.Size = new System.Drawing.Size(92, 20);
            this.MohatPay19.TabIndex = 3;
            this.MohatPay19.TypeAll = fensaro.TypeAll.Date;
            this.MohatPay19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // 
            // ChSaken19
            // 
            this.ChSaken19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken19.AutoSize = true;
            this.ChSaken19.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken19.Location = new System.Drawing.Point(775, 78);
            this.ChSaken19.Name = "ChSaken19";
            this.ChSaken19.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken19.Size = new System.Drawing.Size(97, 17);
            this.ChSaken19.TabIndex = 6;
            this.ChSaken19.Text = "محاسبه دستی";
            this.ChSaken19.UseVisualStyleBackColor = false;
            // 
            // TDate19
            // 
            this.TDate19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate19.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TDate19.Border.Class = "TextBoxBorder";
            this.TDate19.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDate19.Location = new System.Drawing.Point(278, 25);
            this.TDate19.MaxLength = 10;
            this.TDate19.Name = "TDate19";
            this.TDate19.NoeEjbariAll = fensaro.NoeEjbariAll.SendVirgoolBayGani;
            this.TDate19.Size = new System.Drawing.Size(92, 20);
            this.TDate19.TabIndex = 2;
            this.TDate19.TypeAll = fensaro.TypeAll.Date;
            this.TDate19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // 
            // BtnDel19
            // 
            this.BtnDel19.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnDel19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnDel19.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.BtnDel19.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnDel19.Image = ((System.Drawing.Image)(resources.GetObject("BtnDel19.Image")));
            this.BtnDel19.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnDel19.Location = new System.Drawing.Point(176, 75);
            this.BtnDel19.Name = "BtnDel19";
            this.BtnDel19.Size = new System.Drawing.Size(90, 24);
            this.BtnDel19.TabIndex = 713;
            this.BtnDel19.Text = "حذف محاسبه";
            this.BtnDel19.Click += new System.EventHandler(this.BtnDel19_Click);
            // 
            // BtnMohasebe19
            // 
            this.BtnMohasebe19.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe19.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.BtnMohasebe19.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe19.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe19.Image")));
            this.BtnMohasebe19.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe19.Location = new System.Drawing.Point(84, 75);
            this.BtnMohasebe19.Name = "BtnMohasebe19";
            this.BtnMohasebe19.Size = new System.Drawing.Size(90, 24);
            this.BtnMohasebe19.TabIndex = 7;
            this.BtnMohasebe19.Text = "محاسبه";
            this.BtnMohasebe19.Click += new System.EventHandler(this.BtnMohasebe19_Click);
            // 
            // tabItem37
            // 
            this.tabItem37.AttachedControl = this.tabControlPanel37;
            this.tabItem37.Name = "tabItem37";
            this.tabItem37.Text = "مشخصات ";
            // 
            // tabItem35
            // 
            this.tabItem35.AttachedControl = this.tabControlPanel35;
            this.tabItem35.Name = "tabItem35";
            this.tabItem35.Text = "حفاری";
            // 
            // tabControlPanel39
            // 
            this.tabControlPanel39.Controls.Add(this.tabControl21);
            this.tabControlPanel39.Controls.Add(this.Dg20);
            this.tabControlPanel39.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel39.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel39.Name = "tabControlPanel39";
            this.tabControlPanel39.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel39.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel39.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel39.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel39.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel39.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel39.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel39.Style.GradientAngle = 90;
            this.tabControlPanel39.TabIndex = 21;
            this.tabControlPanel39.TabItem = this.tabItem39;
            // 
            // tabControl21
            // 
            this.tabControl21.BackColor = System.Drawing.Color.Transparent;
            this.tabControl21.CanReorderTabs = true;
            this.tabControl21.Controls.Add(this.tabControlPanel40);
            this.tabControl21.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl21.Location = new System.Drawing.Point(1, 253);
            this.tabControl21.Name = "tabControl21";
            this.tabControl21.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl21.SelectedTabIndex = 0;
            this.tabControl21.Size = new System.Drawing.Size(1018, 345);
            this.tabControl21.TabIndex = 190;
            this.tabControl21.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl21.Tabs.Add(this.tabItem40);
            this.tabControl21.TabsVisible = false;
            this.tabControl21.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel40
            // 
            this.tabControlPanel40.Controls.Add(this.labelX327);
            this.tabControlPanel40.Controls.Add(this.labelX326);
            this.tabControlPanel40.Controls.Add(this.comboTakhfif20);
            this.tabControlPanel40.Controls.Add(this.labelX199);
            this.tabControlPanel40.Controls.Add(this.BtnDel20);
            this.tabControlPanel40.Controls.Add(this.dataGridView5);
            this.tabControlPanel40.Controls.Add(this.labelX23);
            this.tabControlPanel40.Controls.Add(this.TShSabti20);
            this.tabControlPanel40.Controls.Add(this.TArzeMabar20);
            this.tabControlPanel40.Controls.Add(this.labelX25);
            this.tabControlPanel40.Controls.Add(this.TMasahatK20);
            this.tabControlPanel40.Controls.Add(this.labelX28);
            this.tabControlPanel40.Controls.Add(this.TSumAvarez20);
            this.tabControlPanel40.Controls.Add(this.labelX29);
            this.tabControlPanel40.Controls.Add(this.TAvarezKarshenasi20);
            this.tabControlPanel40.Controls.Add(this.labelX30);
            this.tabControlPanel40.Controls.Add(this.TAvarezAtash20);
            this.tabControlPanel40.Controls.Add(this.labelX31);
            this.tabControlPanel40.Controls.Add(this.TAvarezFazayeSabz20);
            this.tabControlPanel40.Controls.Add(this.labelX33);
            this.tabControlPanel40.Controls.Add(this.CZavabet20);
            this.tabControlPanel40.Controls.Add(this.labelX35);
            this.tabControlPanel40.Controls.Add(this.MohatPay20);
            this.tabControlPanel40.Controls.Add(this.labelX36);
            this.tabControlPanel40.Controls.Add(this.TId20);
            this.tabControlPanel40.Controls.Add(this.labelX37);
            this.tabControlPanel40.Controls.Add(this.Co1_20);
            this.tabControlPanel40.Controls.Add(this.ChSaken20);
            this.tabControlPanel40.Controls.Add(this.TMabkol20);
            this.tabControlPanel40.Controls.Add(this.labelX47);
            this.tabControlPanel40.Controls.Add(this.TMT20);
            this.tabControlPanel40.Controls.Add(this.TDT20);
            this.tabControlPanel40.Controls.Add(this.labelX48);
            this.tabControlPanel40.Controls.Add(this.TMabAvarez20);
            this.tabControlPanel40.Controls.Add(this.labelX49);
            this.tabControlPanel40.Controls.Add(this.TDate20);
            this.tabControlPanel40.Controls.Add(this.labelX55);
            this.tabControlPanel40.Controls.Add(this.TSharh20);
            this.tabControlPanel40.Controls.Add(this.labelX61);
            this.tabControlPanel40.Controls.Add(this.labelX63);
            this.tabControlPanel40.Controls.Add(this.TNameShakhash20);
            this.tabControlPanel40.Controls.Add(this.BtnMohasebe20);
            this.tabControlPanel40.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel40.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel40.Name = "tabControlPanel40";
            this.tabControlPanel40.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel40.Size = new System.Drawing.Size(1018, 319);
            this.tabControlPanel40.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel40.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel40.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel40.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel40.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel40.Style.GradientAngle = 90;
            this.tabControlPanel40.TabIndex = 1;
            this.tabControlPanel40.TabItem = this.tabItem40;
            // 
            // labelX327
            // 
            this.labelX327.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX327.AutoSize = true;
            this.labelX327.BackColor = System.Drawing.Color.Transparent;
            this.labelX327.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX327.ForeColor = System.Drawing.Color.Red;
            this.labelX327.Location = new System.Drawing.Point(343, 64);
            this.labelX327.Name = "labelX327";
            this.labelX327.Size = new System.Drawing.Size(10, 19);
            this.labelX327.TabIndex = 10000142;
            this.labelX327.Text = "*";
            // 
            // labelX326
            // 
            this.labelX326.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX326.AutoSize = true;
            this.labelX326.BackColor = System.Drawing.Color.Transparent;
            this.labelX326.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX326.ForeColor = System.Drawing.Color.Red;
            this.labelX326.Location = new System.Drawing.Point(966, 33);
            this.labelX326.Name = "labelX326";
            this.labelX326.Size = new System.Drawing.Size(10, 19);
            this.labelX326.TabIndex = 10000141;
            this.labelX326.Text = "*";
            // 
            // comboTakhfif20
            // 
            this.comboTakhfif20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboTakhfif20.DisplayMember = "Text";
            this.comboTakhfif20.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboTakhfif20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTakhfif20.FormattingEnabled = true;
            this.comboTakhfif20.ItemHeight = 14;
            this.comboTakhfif20.Items.AddRange(new object[] {
            this.comboItem166,
            this.comboItem167,
            this.comboItem168,
            this.comboItem169});
            this.comboTakhfif20.Location = new System.Drawing.Point(588, 267);
            this.comboTakhfif20.Name = "comboTakhfif20";
            this.comboTakhfif20.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboTakhfif20.Size = new System.Drawing.Size(125, 20);
            this.comboTakhfif20.TabIndex = 16;
            this.comboTakhfif20.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif20_SelectedIndexChanged);
            // 
            // comboItem166
            // 
            this.comboItem166.Text = "افراد بهزیستی";
            this.comboItem166.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem166.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem167
            // 
            this.comboItem167.Text = "کمیته امداد";
            this.comboItem167.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem167.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem168
            // 
            this.comboItem168.Text = "مجوز شورا";
            this.comboItem168.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem168.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem169
            // 
            this.comboItem169.Text = "ندارد";
            this.comboItem169.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem169.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX199
            // 
            this.labelX199.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX199.AutoSize = true;
            this.labelX199.BackColor = System.Drawing.Color.Transparent;
            this.labelX199.Location = new System.Drawing.Point(714, 270);
            this.labelX199.Name = "labelX199";
            this.labelX199.Size = new System.Drawing.Size(63, 15);
            this.labelX199.TabIndex = 10000140;
            this.labelX199.Text = "شرایط تخفیف";
            // 
            // BtnDel20
            // 
            this.BtnDel20.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnDel20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnDel20.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.BtnDel20.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnDel20.Image = ((System.Drawing.Image)(resources.GetObject("BtnDel20.Image")));
            this.BtnDel20.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnDel20.Location = new System.Drawing.Point(127, 185);
            this.BtnDel20.Name = "BtnDel20";
            this.BtnDel20.Size = new System.Drawing.Size(121, 24);
            this.BtnDel20.SubItems.AddRange(new DevComponents.DotNetBar.BaseItem[] {
            this.colorPickerDropDown1});
            this.BtnDel20.TabIndex = 10000133;
            this.BtnDel20.Text = "حذف محاسبه";
            this.BtnDel20.Click += new System.EventHandler(this.BtnDel20_Click);
            // 
            // colorPickerDropDown1
            // 
            this.colorPickerDropDown1.GlobalItem = false;
            this.colorPickerDropDown1.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.NotSet;
            this.colorPickerDropDown1.ImagePaddingHorizontal = 8;
            this.colorPickerDropDown1.Name = "colorPickerDropDown1";
            this.colorPickerDropDown1.Text = "colorPickerDropDown1";
            // 
            // dataGridView5
            // 
            this.dataGridView5.AllowUserToAddRows = false;
            this.dataGridView5.AllowUserToDeleteRows = false;
            this.dataGridView5.AllowUserToResizeColumns = false;
            this.dataGridView5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.dataGridView5.BackgroundColor = System.Drawing.Color.WhiteSmoke;
            dataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter;
            dataGridViewCellStyle10.BackColor = System.Drawing.Color.Gainsboro;
            dataGridViewCellStyle10.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            dataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText;
            dataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Control;
            dataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridView5.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle10;
            this.dataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView5.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
            this.dataGridViewTextBoxColumn30,
            this.dataGridViewTextBoxColumn34,
            this.dataGridViewTextBoxColumn35,
            this.dataGridViewTextBoxColumn41});
            dataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle11.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            dataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText;
            dataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.dataGridView5.DefaultCellStyle = dataGridViewCellStyle11;
            this.dataGridView5.EnableHeadersVisualStyles = false;
            this.dataGridView5.GridColor = System.Drawing.SystemColors.AppWorkspace;
            this.dataGridView5.Location = new System.Drawing.Point(7, 84);
            this.dataGridView5.Name = "dataGridView5";
            dataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.ControlLight;
            dataGridViewCellStyle12.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            dataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText;
            dataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridView5.RowHeadersDefaultCellStyle = dataGridViewCellStyle12;
            this.dataGridView5.RowHeadersVisible = false;
            dataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black;
            dataGridViewCellStyle13.Padding = new System.Windows.Forms.Padding(1);
            dataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.LightSkyBlue;
            dataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black;
            dataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridView5.RowsDefaultCellStyle = dataGridViewCellStyle13;
            this.dataGridView5.ShowCellToolTips = false;
            this.dataGridView5.Size = new System.Drawing.Size(1001, 98);
            this.dataGridView5.TabIndex = 10000132;
            this.dataGridView5.CellEndEdit += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView5_CellEndEdit);
            // 
            // dataGridViewTextBoxColumn30
            // 
            this.dataGridViewTextBoxColumn30.Frozen = true;
            this.dataGridViewTextBoxColumn30.HeaderText = "R";
            this.dataGridViewTextBoxColumn30.Name = "dataGridViewTextBoxColumn30";
            this.dataGridViewTextBoxColumn30.Visible = false;
            // 
            // dataGridViewTextBoxColumn34
            // 
            this.dataGridViewTextBoxColumn34.Frozen = true;
            this.dataGridViewTextBoxColumn34.HeaderText = "طبقه";
            this.dataGridViewTextBoxColumn34.Name = "dataGridViewTextBoxColumn34";
            this.dataGridViewTextBoxColumn34.ReadOnly = true;
            this.dataGridViewTextBoxColumn34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn34.Width = 450;
            // 
            // dataGridViewTextBoxColumn35
            // 
            dataGridViewCellStyle14.Format = "N2";
            dataGridViewCellStyle14.NullValue = "0";
            this.dataGridViewTextBoxColumn35.DefaultCellStyle = dataGridViewCellStyle14;
            this.dataGridViewTextBoxColumn35.HeaderText = "مساحت";
            this.dataGridViewTextBoxColumn35.Name = "dataGridViewTextBoxColumn35";
            this.dataGridViewTextBoxColumn35.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn35.Width = 250;
            // 
            // dataGridViewTextBoxColumn41
            // 
            dataGridViewCellStyle15.Format = "N0";
            dataGridViewCellStyle15.NullValue = "0";
            this.dataGridViewTextBoxColumn41.DefaultCellStyle = dataGridViewCellStyle15;
            this.dataGridViewTextBoxColumn41.HeaderText = "مبلغ عوارض";
            this.dataGridViewTextBoxColumn41.Name = "dataGridViewTextBoxColumn41";
            this.dataGridViewTextBoxColumn41.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn41.Width = 290;
            // 
            // labelX23
            // 
            this.labelX23.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX23.AutoSize = true;
            this.labelX23.BackColor = System.Drawing.Color.Transparent;
            this.labelX23.Location = new System.Drawing.Point(907, 10);
            this.labelX23.Name = "labelX23";
            this.labelX23.Size = new System.Drawing.Size(102, 15);
            this.labelX23.TabIndex = 10000131;
            this.labelX23.Text = "شماره پلاک ثبتی ملک";
            // 
            // TShSabti20
            // 
            this.TShSabti20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShSabti20.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TShSabti20.Border.Class = "TextBoxBorder";
            this.TShSabti20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TShSabti20.Location = new System.Drawing.Point(396, 7);
            this.TShSabti20.MaxLength = 150;
            this.TShSabti20.Name = "TShSabti20";
            this.TShSabti20.NoeEjbariAll = fensaro.NoeEjbariAll.SendVirgoolBayGani;
            this.TShSabti20.ReadOnly = true;
            this.TShSabti20.Size = new System.Drawing.Size(453, 20);
            this.TShSabti20.TabIndex = 1;
            this.TShSabti20.TypeAll = fensaro.TypeAll.Strings;
            this.TShSabti20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TShSabti20.WatermarkText = "انتخاب با F1";
            // 
            // TArzeMabar20
            // 
            this.TArzeMabar20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TArzeMabar20.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TArzeMabar20.Border.Class = "TextBoxBorder";
            this.TArzeMabar20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TArzeMabar20.Location = new System.Drawing.Point(396, 59);
            this.TArzeMabar20.MaxLength = 9;
            this.TArzeMabar20.Name = "TArzeMabar20";
            this.TArzeMabar20.NoeEjbariAll = fensaro.NoeEjbariAll.SendVirgoolBayGani;
            this.TArzeMabar20.Size = new System.Drawing.Size(105, 20);
            this.TArzeMabar20.TabIndex = 7;
            this.TArzeMabar20.TypeAll = fensaro.TypeAll.Strings;
            this.TArzeMabar20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TArzeMabar20.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TArzeMabar20_KeyPress);
            // 
            // labelX25
            // 
            this.labelX25.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX25.AutoSize = true;
            this.labelX25.BackColor = System.Drawing.Color.Transparent;
            this.labelX25.Location = new System.Drawing.Point(533, 64);
            this.labelX25.Name = "labelX25";
            this.labelX25.Size = new System.Drawing.Size(48, 15);
            this.labelX25.TabIndex = 10000128;
            this.labelX25.Text = "عرض معبر";
            // 
            // TMasahatK20
            // 
            this.TMasahatK20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMasahatK20.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TMasahatK20.Border.Class = "TextBoxBorder";
            this.TMasahatK20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMasahatK20.Location = new System.Drawing.Point(745, 59);
            this.TMasahatK20.MaxLength = 9;
            this.TMasahatK20.Name = "TMasahatK20";
            this.TMasahatK20.NoeEjbariAll = fensaro.NoeEjbariAll.SendVirgoolBayGani;
            this.TMasahatK20.Size = new System.Drawing.Size(105, 20);
            this.TMasahatK20.TabIndex = 6;
            this.TMasahatK20.TypeAll = fensaro.TypeAll.Strings;
            this.TMasahatK20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TMasahatK20.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMasahatK20_KeyPress);
            // 
            // labelX28
            // 
            this.labelX28.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX28.AutoSize = true;
            this.labelX28.BackColor = System.Drawing.Color.Transparent;
            this.labelX28.Location = new System.Drawing.Point(942, 64);
            this.labelX28.Name = "labelX28";
            this.labelX28.Size = new System.Drawing.Size(67, 15);
            this.labelX28.TabIndex = 10000126;
            this.labelX28.Text = "متراژ کل زیر بنا";
            // 
            // TSumAvarez20
            // 
            this.TSumAvarez20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSumAvarez20.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TSumAvarez20.Border.Class = "TextBoxBorder";
            this.TSumAvarez20.Enabled = false;
            this.TSumAvarez20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSumAvarez20.Location = new System.Drawing.Point(9, 214);
            this.TSumAvarez20.MaxLength = 150;
            this.TSumAvarez20.Name = "TSumAvarez20";
            this.TSumAvarez20.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TSumAvarez20.Size = new System.Drawing.Size(239, 20);
            this.TSumAvarez20.TabIndex = 0;
            this.TSumAvarez20.TypeAll = fensaro.TypeAll.Money;
            this.TSumAvarez20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // 
            // labelX29
            // 
            this.labelX29.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX29.AutoSize = true;
            this.labelX29.BackColor = System.Drawing.Color.Transparent;
            this.labelX29.Location = new System.Drawing.Point(251, 215);
            this.labelX29.Name = "labelX29";
            this.labelX29.Size = new System.Drawing.Size(130, 15);
            this.labelX29.TabIndex = 10000124;
            this.labelX29.Text = "جمع مبلغ عوارض صدور پروانه";
            // 
            // TAvarezKarshenasi20
            // 
            this.TAvarezKarshenasi20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAvarezKarshenasi20.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TAvarezKarshenasi20.Border.Class = "TextBoxBorder";
            this.TAvarezKarshenasi20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TAvarezKarshenasi20.Location = new System.Drawing.Point(9, 240);
            this.TAvarezKarshenasi20.MaxLength = 150;
            this.TAvarezKarshenasi20.Name = "TAvarezKarshenasi20";
            this.TAvarezKarshenasi20.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TAvarezKarshenasi20.Size = new System.Drawing.Size(239, 20);
            this.TAvarezKarshenasi20.TabIndex = 26;
            this.TAvarezKarshenasi20.TypeAll = fensaro.TypeAll.Money;
            this.TAvarezKarshenasi20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TAvarezKarshenasi20.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TAvarezKarshenasi20_KeyUp);
            // 
            // labelX30
            // 
            this.labelX30.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX30.AutoSize = true;
            this.labelX30.BackColor = System.Drawing.Color.Transparent;
            this.labelX30.Location = new System.Drawing.Point(275, 241);
            this.labelX30.Name = "labelX30";
            this.labelX30.Size = new System.Drawing.Size(106, 15);
            this.labelX30.TabIndex = 10000121;
            this.labelX30.Text = "عوارض حق کارشناسی";
            // 
            // TAvarezAtash20
            // 
            this.TAvarezAtash20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAvarezAtash20.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TAvarezAtash20.Border.Class = "TextBoxBorder";
            this.TAvarezAtash20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TAvarezAtash20.Location = new System.Drawing.Point(396, 240);
            this.TAvarezAtash20.MaxLength = 15;
            this.TAvarezAtash20.Name = "TAvarezAtash20";
            this.TAvarezAtash20.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TAvarezAtash20.Size = new System.Drawing.Size(105, 20);
            this.TAvarezAtash20.TabIndex = 25;
            this.TAvarezAtash20.TypeAll = fensaro.TypeAll.Money;
            this.TAvarezAtash20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TAvarezAtash20.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TAvarezAtash20_KeyUp);
            // 
            // labelX31
            // 
            this.labelX31.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX31.AutoSize = true;
            this.labelX31.BackColor = System.Drawing.Color.Transparent;
            this.labelX31.Location = new System.Drawing.Point(511, 241);
            this.labelX31.Name = "labelX31";
            this.labelX31.Size = new System.Drawing.Size(147, 15);
            this.labelX31.TabIndex = 10000119;
            this.labelX31.Text = "عوارض امور ایمنی و آتش نشانی";
            // 
            // TAvarezFazayeSabz20
            // 
            this.TAvarezFazayeSabz20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAvarezFazayeSabz20.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TAvarezFazayeSabz20.Border.Class = "TextBoxBorder";
            this.TAvarezFazayeSabz20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TAvarezFazayeSabz20.Location = new System.Drawing.Point(782, 239);
            this.TAvarezFazayeSabz20.MaxLength = 15;
            this.TAvarezFazayeSabz20.Name = "TAvarezFazayeSabz20";
            this.TAvarezFazayeSabz20.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TAvarezFazayeSabz20.Size = new System.Drawing.Size(105, 20);
            this.TAvarezFazayeSabz20.TabIndex = 24;
            this.TAvarezFazayeSabz20.TypeAll = fensaro.TypeAll.Money;
            this.TAvarezFazayeSabz20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TAvarezFazayeSabz20.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TAvarezFazayeSabz20_KeyUp);
            // 
            // labelX33
            // 
            this.labelX33.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX33.AutoSize = true;
            this.labelX33.BackColor = System.Drawing.Color.Transparent;
            this.labelX33.Location = new System.Drawing.Point(893, 241);
            this.labelX33.Name = "labelX33";
            this.labelX33.Size = new System.Drawing.Size(115, 15);
            this.labelX33.TabIndex = 10000115;
            this.labelX33.Text = "عوارض توسعه فضای سبز";
            // 
            // CZavabet20
            // 
            this.CZavabet20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CZavabet20.DisplayMember = "Text";
            this.CZavabet20.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CZavabet20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CZavabet20.FormattingEnabled = true;
            this.CZavabet20.ItemHeight = 14;
            this.CZavabet20.Items.AddRange(new object[] {
            this.comboItem75,
            this.comboItem76});
            this.CZavabet20.Location = new System.Drawing.Point(10, 59);
            this.CZavabet20.Name = "CZavabet20";
            this.CZavabet20.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CZavabet20.Size = new System.Drawing.Size(241, 20);
            this.CZavabet20.TabIndex = 8;
            this.CZavabet20.SelectedIndexChanged += new System.EventHandler(this.CZavabet20_SelectedIndexChanged);
            this.CZavabet20.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CZavabet20_KeyDown);
            // 
            // comboItem75
            // 
            this.comboItem75.Text = "مطابق ضوابط";
            this.comboItem75.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem75.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem76
            // 
            this.comboItem76.Text = "خارج از ضوابط";
            this.comboItem76.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem76.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX35
            // 
            this.labelX35.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX35.AutoSize = true;
            this.labelX35.BackColor = System.Drawing.Color.Transparent;
            this.labelX35.Location = new System.Drawing.Point(358, 64);
            this.labelX35.Name = "labelX35";
            this.labelX35.Size = new System.Drawing.Size(28, 15);
            this.labelX35.TabIndex = 10000098;
            this.labelX35.Text = "ضوابط";
            // 
            // MohatPay20
            // 
            this.MohatPay20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay20.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.MohatPay20.Border.Class = "TextBoxBorder";
            this.MohatPay20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.MohatPay20.Location = new System.Drawing.Point(10, 33);
            this.MohatPay20.MaxLength = 10;
            this.MohatPay20.Name = "MohatPay20";
            this.MohatPay20.NoeEjbariAll = fensaro.NoeEjbariAll.SendVirgoolBayGani;
            this.MohatPay20.Size = new System.Drawing.Size(90, 20);
            this.MohatPay20.TabIndex = 5;
            this.MohatPay20.TypeAll = fensaro.TypeAll.Date;
            this.MohatPay20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // 
            // labelX36
            // 
            this.labelX36.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX36.AutoSize = true;
            this.labelX36.BackColor = System.Drawing.Color.Transparent;
            this.labelX36.Location = new System.Drawing.Point(103, 36);
            this.labelX36.Name = "labelX36";
            this.labelX36.Size = new System.Drawing.Size(50, 15);
            this.labelX36.TabIndex = 10000091;
            this.labelX36.Text = "تاریخ اعتبار";
            // 
            // TId20
            // 
            this.TId20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId20.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TId20.Border.Class = "TextBoxBorder";
            this.TId20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId20.Location = new System.Drawing.Point(278, 12);
            this.TId20.MaxLength = 9;
            this.TId20.Name = "TId20";
            this.TId20.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TId20.ShortcutsEnabled = false;
            this.TId20.Size = new System.Drawing.Size(30, 20);
            this.TId20.TabIndex = 0;
            this.TId20.TypeAll = fensaro.TypeAll.number;
            this.TId20.Visible = false;
            this.TId20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TId20.TextChanged += new System.EventHandler(this.TId20_TextChanged);
            // 
            // labelX37
            // 
            this.labelX37.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX37.AutoSize = true;
            this.labelX37.BackColor = System.Drawing.Color.Transparent;
            this.labelX37.Location = new System.Drawing.Point(978, 34);
            this.labelX37.Name = "labelX37";
            this.labelX37.Size = new System.Drawing.Size(31, 15);
            this.labelX37.TabIndex = 10000088;
            this.labelX37.Text = "کاربری";
            // 
            // Co1_20
            // 
            this.Co1_20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co1_20.DisplayMember = "Text";
            this.Co1_20.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Co1_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co1_20.FormattingEnabled = true;
            this.Co1_20.ItemHeight = 14;
            this.Co1_20.Items.AddRange(new object[] {
            this.comboItem77,
            this.comboItem78,
            this.comboItem79,
            this.comboItem80,
            this.comboItem81,
            this.comboItem82,
            this.comboItem95,
            this.comboItem96});
            this.Co1_20.Location = new System.Drawing.Point(397, 33);
            this.Co1_20.Name = "Co1_20";
            this.Co1_20.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Co1_20.Size = new System.Drawing.Size(452, 20);
            this.Co1_20.TabIndex = 3;
            this.Co1_20.SelectedIndexChanged += new System.EventHandler(this.Co1_20_SelectedIndexChanged);
            this.Co1_20.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co1_20_KeyDown);
            // 
            // comboItem77
            // 
            this.comboItem77.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
            this.comboItem77.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem77.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem78
            // 
            this.comboItem78.Text = "مجتمع مسکونی (چند واحدی)";
            this.comboItem78.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem78.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem79
            // 
            this.comboItem79.Text = "تجاری، مجتمع تجاری متمرکز";
            this.comboItem79.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem79.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem80
            // 
            this.comboItem80.Text = "اداری";
            this.comboItem80.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem80.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem81
            // 
            this.comboItem81.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
            this.comboItem81.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem81.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem82
            // 
            this.comboItem82.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
            this.comboItem82.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem82.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem95
            // 
            this.comboItem95.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
            this.comboItem95.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem95.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem96
            // 
            this.comboItem96.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
            this.comboItem96.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem96.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // ChSaken20
            // 
            this.ChSaken20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken20.AutoSize = true;
            this.ChSaken20.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken20.Location = new System.Drawing.Point(912, 196);
            this.ChSaken20.Name = "ChSaken20";
            this.ChSaken20.Size = new System.Drawing.Size(97, 17);
            this.ChSaken20.TabIndex = 0;
            this.ChSaken20.Text = "محاسبه دستی";
            this.ChSaken20.UseVisualStyleBackColor = false;
            // 
            // TMabkol20
            // 
            this.TMabkol20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol20.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMabkol20.Border.Class = "TextBoxBorder";
            this.TMabkol20.Enabled = false;
            this.TMabkol20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabkol20.Location = new System.Drawing.Point(9, 266);
            this.TMabkol20.MaxLength = 15;
            this.TMabkol20.Name = "TMabkol20";
            this.TMabkol20.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TMabkol20.Size = new System.Drawing.Size(239, 20);
            this.TMabkol20.TabIndex = 0;
            this.TMabkol20.TypeAll = fensaro.TypeAll.Money;
            this.TMabkol20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // 
            // labelX47
            // 
            this.labelX47.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX47.AutoSize = true;
            this.labelX47.BackColor = System.Drawing.Color.Transparent;
            this.labelX47.Location = new System.Drawing.Point(297, 267);
            this.labelX47.Name = "labelX47";
            this.labelX47.Size = new System.Drawing.Size(84, 15);
            this.labelX47.TabIndex = 10000087;
            this.labelX47.Text = "مبلغ پس از تخفیف";
            // 
            // TMT20
            // 
            this.TMT20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT20.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMT20.Border.Class = "TextBoxBorder";
            this.TMT20.Enabled = false;
            this.TMT20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMT20.Location = new System.Drawing.Point(395, 266);
            this.TMT20.MaxLength = 15;
            this.TMT20.Name = "TMT20";
            this.TMT20.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TMT20.Size = new System.Drawing.Size(99, 20);
            this.TMT20.TabIndex = 18;
            this.TMT20.TypeAll = fensaro.TypeAll.Money;
            this.TMT20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TMT20.WatermarkText = "مبلغ";
            // 
            // TDT20
            // 
            this.TDT20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT20.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TDT20.Border.Class = "TextBoxBorder";
            this.TDT20.Enabled = false;
            this.TDT20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDT20.Location = new System.Drawing.Point(494, 266);
            this.TDT20.MaxLength = 5;
            this.TDT20.Name = "TDT20";
            this.TDT20.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TDT20.Size = new System.Drawing.Size(56, 20);
            this.TDT20.TabIndex = 17;
            this.TDT20.TypeAll = fensaro.TypeAll.Strings;
            this.TDT20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TDT20.WatermarkText = "درصد";
            // 
            // labelX48
            // 
            this.labelX48.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX48.AutoSize = true;
            this.labelX48.BackColor = System.Drawing.Color.Transparent;
            this.labelX48.Location = new System.Drawing.Point(550, 267);
            this.labelX48.Name = "labelX48";
        }
        #endregion
    }
}
