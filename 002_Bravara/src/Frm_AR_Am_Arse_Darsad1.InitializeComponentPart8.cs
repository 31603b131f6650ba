/*
 * Sets up two tab panels of input fields and a grid, the toolbar and the fixed-size form, then
 * finishes layout.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using Word = Microsoft.Office.Interop.Word;
using System.Data.SqlClient;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The controls must already exist when this runs, because it only sets properties and
        /// handlers on existing fields.
        /// </summary>
        private void InitializeComponentPart8()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Am_Arse_Darsad1));
            Janus.Windows.GridEX.GridEXLayout DgGateOr_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.tabControl17.TabIndex = 199;
            this.tabControl17.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl17.Tabs.Add(this.tabItem35);
            this.tabControl17.TabsVisible = false;
            this.tabControl17.Text = "tabControl17";
            // 
            // tabControlPanel38
            // 
            this.tabControlPanel38.Controls.Add(this.TIdZarib);
            this.tabControlPanel38.Controls.Add(this.labelX101);
            this.tabControlPanel38.Controls.Add(this.Tarikh_Ta);
            this.tabControlPanel38.Controls.Add(this.labelX104);
            this.tabControlPanel38.Controls.Add(this.Tarikh_Az);
            this.tabControlPanel38.Controls.Add(this.labelX108);
            this.tabControlPanel38.Controls.Add(this.SharhZA);
            this.tabControlPanel38.Controls.Add(this.labelX109);
            this.tabControlPanel38.Controls.Add(this.DarsadZ);
            this.tabControlPanel38.Controls.Add(this.labelX110);
            this.tabControlPanel38.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel38.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel38.Name = "tabControlPanel38";
            this.tabControlPanel38.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel38.Size = new System.Drawing.Size(1024, 127);
            this.tabControlPanel38.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel38.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel38.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel38.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel38.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Bottom | DevComponents.DotNetBar.eBorderSide.Left) 
            | DevComponents.DotNetBar.eBorderSide.Right)));
            this.tabControlPanel38.Style.GradientAngle = 90;
            this.tabControlPanel38.TabIndex = 1;
            this.tabControlPanel38.TabItem = this.tabItem35;
            // 
            // TIdZarib
            // 
            this.TIdZarib.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdZarib.BackColor = System.Drawing.Color.White;
            this.TIdZarib.Border.Class = "TextBoxBorder";
            this.TIdZarib.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TIdZarib.Location = new System.Drawing.Point(933, 43);
            this.TIdZarib.MaxLength = 10;
            this.TIdZarib.Name = "TIdZarib";
            this.TIdZarib.NoeEjbariAll = fensaro.NoeEjbariAll.HichKodam;
            this.TIdZarib.Size = new System.Drawing.Size(48, 20);
            this.TIdZarib.TabIndex = 230;
            this.TIdZarib.TypeAll = fensaro.TypeAll.Adadi_bedonemaghadirmanfi;
            this.TIdZarib.Visible = false;
            this.TIdZarib.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible;
            this.TIdZarib.TextChanged += new System.EventHandler(this.TIdZarib_TextChanged);
            // 
            // labelX101
            // 
            this.labelX101.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX101.AutoSize = true;
            this.labelX101.BackColor = System.Drawing.Color.Transparent;
            this.labelX101.Location = new System.Drawing.Point(679, 59);
            this.labelX101.Name = "labelX101";
            this.labelX101.Size = new System.Drawing.Size(13, 15);
            this.labelX101.TabIndex = 221;
            this.labelX101.Text = "%";
            // 
            // Tarikh_Ta
            // 
            this.Tarikh_Ta.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Tarikh_Ta.BackColor = System.Drawing.Color.White;
            this.Tarikh_Ta.Border.Class = "TextBoxBorder";
            this.Tarikh_Ta.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.Tarikh_Ta.Location = new System.Drawing.Point(195, 54);
            this.Tarikh_Ta.MaxLength = 10;
            this.Tarikh_Ta.Name = "Tarikh_Ta";
            this.Tarikh_Ta.NoeEjbariAll = fensaro.NoeEjbariAll.HichKodam;
            this.Tarikh_Ta.Size = new System.Drawing.Size(137, 20);
            this.Tarikh_Ta.TabIndex = 3;
            this.Tarikh_Ta.TypeAll = fensaro.TypeAll.TarikhShamsi__Saate_1395_11_21______15_25;
            this.Tarikh_Ta.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible;
            // 
            // labelX104
            // 
            this.labelX104.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX104.AutoSize = true;
            this.labelX104.BackColor = System.Drawing.Color.Transparent;
            this.labelX104.Location = new System.Drawing.Point(338, 55);
            this.labelX104.Name = "labelX104";
            this.labelX104.Size = new System.Drawing.Size(52, 15);
            this.labelX104.TabIndex = 219;
            this.labelX104.Text = "تاریخ اجرا تا";
            // 
            // Tarikh_Az
            // 
            this.Tarikh_Az.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Tarikh_Az.BackColor = System.Drawing.Color.LemonChiffon;
            this.Tarikh_Az.Border.Class = "TextBoxBorder";
            this.Tarikh_Az.Enabled = false;
            this.Tarikh_Az.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.Tarikh_Az.Location = new System.Drawing.Point(415, 54);
            this.Tarikh_Az.MaxLength = 10;
            this.Tarikh_Az.Name = "Tarikh_Az";
            this.Tarikh_Az.NoeEjbariAll = fensaro.NoeEjbariAll.Elzamikhersousa;
            this.Tarikh_Az.Size = new System.Drawing.Size(137, 20);
            this.Tarikh_Az.TabIndex = 2;
            this.Tarikh_Az.TypeAll = fensaro.TypeAll.TarikhShamsi__Saate_1395_11_21______15_25;
            this.Tarikh_Az.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible;
            // 
            // labelX108
            // 
            this.labelX108.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX108.AutoSize = true;
            this.labelX108.BackColor = System.Drawing.Color.Transparent;
            this.labelX108.Location = new System.Drawing.Point(560, 58);
            this.labelX108.Name = "labelX108";
            this.labelX108.Size = new System.Drawing.Size(59, 15);
            this.labelX108.TabIndex = 217;
            this.labelX108.Text = "تاریخ اجرا از ";
            // 
            // SharhZA
            // 
            this.SharhZA.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.SharhZA.BackColor = System.Drawing.Color.White;
            this.SharhZA.Border.Class = "TextBoxBorder";
            this.SharhZA.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.SharhZA.Location = new System.Drawing.Point(195, 79);
            this.SharhZA.MaxLength = 200;
            this.SharhZA.Name = "SharhZA";
            this.SharhZA.NoeEjbariAll = fensaro.NoeEjbariAll.HichKodam;
            this.SharhZA.Size = new System.Drawing.Size(565, 20);
            this.SharhZA.TabIndex = 4;
            this.SharhZA.TypeAll = fensaro.TypeAll.Motn;
            this.SharhZA.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible;
            this.SharhZA.KeyDown += new System.Windows.Forms.KeyEventHandler(this.SharhZA_KeyDown);
            // 
            // labelX109
            // 
            this.labelX109.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX109.AutoSize = true;
            this.labelX109.BackColor = System.Drawing.Color.Transparent;
            this.labelX109.Location = new System.Drawing.Point(774, 80);
            this.labelX109.Name = "labelX109";
            this.labelX109.Size = new System.Drawing.Size(24, 15);
            this.labelX109.TabIndex = 215;
            this.labelX109.Text = "شرح";
            // 
            // DarsadZ
            // 
            this.DarsadZ.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.DarsadZ.BackColor = System.Drawing.Color.LemonChiffon;
            this.DarsadZ.Border.Class = "TextBoxBorder";
            this.DarsadZ.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.DarsadZ.Location = new System.Drawing.Point(701, 55);
            this.DarsadZ.MaxLength = 5;
            this.DarsadZ.Name = "DarsadZ";
            this.DarsadZ.NoeEjbariAll = fensaro.NoeEjbariAll.Elzamikhersousa;
            this.DarsadZ.ShortcutsEnabled = false;
            this.DarsadZ.Size = new System.Drawing.Size(59, 20);
            this.DarsadZ.TabIndex = 1;
            this.DarsadZ.TypeAll = fensaro.TypeAll.Motn;
            this.DarsadZ.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible;
            this.DarsadZ.Leave += new System.EventHandler(this.DarsadZ_Leave);
            this.DarsadZ.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.DarsadZ_KeyPress);
            // 
            // labelX110
            // 
            this.labelX110.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX110.AutoSize = true;
            this.labelX110.BackColor = System.Drawing.Color.Transparent;
            this.labelX110.Location = new System.Drawing.Point(767, 57);
            this.labelX110.Name = "labelX110";
            this.labelX110.Size = new System.Drawing.Size(35, 15);
            this.labelX110.TabIndex = 209;
            this.labelX110.Text = "درصد B";
            // 
            // tabItem35
            // 
            this.tabItem35.AttachedControl = this.tabControlPanel38;
            this.tabItem35.Name = "tabItem35";
            this.tabItem35.Text = "ضرایب";
            // 
            // tabItem34
            // 
            this.tabItem34.AttachedControl = this.tabControlPanel36;
            this.tabItem34.Name = "tabItem34";
            this.tabItem34.Text = "ضرایب ارومیه";
            // 
            // tabControlPanel39
            // 
            this.tabControlPanel39.Controls.Add(this.DgGateOr);
            this.tabControlPanel39.Controls.Add(this.tabControl18);
            this.tabControlPanel39.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel39.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel39.Name = "tabControlPanel39";
            this.tabControlPanel39.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel39.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel39.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel39.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel39.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel39.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel39.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Bottom | DevComponents.DotNetBar.eBorderSide.Left)
            | DevComponents.DotNetBar.eBorderSide.Right)));
            this.tabControlPanel39.Style.GradientAngle = 90;
            this.tabControlPanel39.TabIndex = 17;
            this.tabControlPanel39.TabItem = this.tabItem36;
            // 
            // DgGateOr
            // 
            this.DgGateOr.AlternatingColors = true;
            this.DgGateOr.BackColor = System.Drawing.Color.WhiteSmoke;
            DgGateOr_DesignTimeLayout.LayoutString = resources.GetString("DgGateOr_DesignTimeLayout.LayoutString");
            this.DgGateOr.DesignTimeLayout = DgGateOr_DesignTimeLayout;
            this.DgGateOr.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgGateOr.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgGateOr.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.DgGateOr.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgGateOr.Font = new System.Drawing.Font("Tahoma", 8F);
            this.DgGateOr.GroupByBoxVisible = false;
            this.DgGateOr.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgGateOr.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgGateOr.Location = new System.Drawing.Point(1, 1);
            this.DgGateOr.Name = "DgGateOr";
            this.DgGateOr.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgGateOr.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgGateOr.ScrollBarWidth = 17;
            this.DgGateOr.Size = new System.Drawing.Size(1026, 472);
            this.DgGateOr.TabIndex = 201;
            this.DgGateOr.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgGateOr.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgGateOr_MouseUp);
            this.DgGateOr.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgGateOr_KeyUp);
            // 
            // tabControl18
            // 
            this.tabControl18.CanReorderTabs = true;
            this.tabControl18.Controls.Add(this.tabControlPanel40);
            this.tabControl18.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl18.Location = new System.Drawing.Point(1, 473);
            this.tabControl18.Name = "tabControl18";
            this.tabControl18.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F);
            this.tabControl18.SelectedTabIndex = 0;
            this.tabControl18.Size = new System.Drawing.Size(1026, 153);
            this.tabControl18.TabIndex = 200;
            this.tabControl18.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl18.Tabs.Add(this.tabItem38);
            this.tabControl18.TabsVisible = false;
            this.tabControl18.Text = "tabControl18";
            // 
            // tabControlPanel40
            // 
            this.tabControlPanel40.Controls.Add(this.labelX117);
            this.tabControlPanel40.Controls.Add(this.OmreD);
            this.tabControlPanel40.Controls.Add(this.labelX116);
            this.tabControlPanel40.Controls.Add(this.NoeD);
            this.tabControlPanel40.Controls.Add(this.TIdGOR);
            this.tabControlPanel40.Controls.Add(this.DateTaD);
            this.tabControlPanel40.Controls.Add(this.labelX112);
            this.tabControlPanel40.Controls.Add(this.DateAzD);
            this.tabControlPanel40.Controls.Add(this.labelX113);
            this.tabControlPanel40.Controls.Add(this.SharhD);
            this.tabControlPanel40.Controls.Add(this.labelX114);
            this.tabControlPanel40.Controls.Add(this.MablaghD);
            this.tabControlPanel40.Controls.Add(this.labelX115);
            this.tabControlPanel40.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel40.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel40.Name = "tabControlPanel40";
            this.tabControlPanel40.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel40.Size = new System.Drawing.Size(1026, 127);
            this.tabControlPanel40.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel40.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel40.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel40.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel40.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Bottom | DevComponents.DotNetBar.eBorderSide.Left)
            | DevComponents.DotNetBar.eBorderSide.Right)));
            this.tabControlPanel40.Style.GradientAngle = 90;
            this.tabControlPanel40.TabIndex = 1;
            this.tabControlPanel40.TabItem = this.tabItem38;
            // 
            // labelX117
            // 
            this.labelX117.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX117.AutoSize = true;
            this.labelX117.BackColor = System.Drawing.Color.Transparent;
            this.labelX117.Location = new System.Drawing.Point(566, 34);
            this.labelX117.Name = "labelX117";
            this.labelX117.Size = new System.Drawing.Size(49, 15);
            this.labelX117.TabIndex = 304;
            this.labelX117.Text = "عمر درخت";
            // 
            // OmreD
            // 
            this.OmreD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.OmreD.DisplayMember = "Text";
            this.OmreD.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.OmreD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.OmreD.FormattingEnabled = true;
            this.OmreD.ItemHeight = 14;
            this.OmreD.Items.AddRange(new object[] {
            this.comboItem91,
            this.comboItem92,
            this.comboItem93});
            this.OmreD.Location = new System.Drawing.Point(196, 29);
            this.OmreD.Name = "OmreD";
            this.OmreD.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.OmreD.Size = new System.Drawing.Size(357, 20);
            this.OmreD.TabIndex = 2;
            // 
            // comboItem91
            // 
            this.comboItem91.Text = "یک تا سه سال";
            this.comboItem91.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem91.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem92
            // 
            this.comboItem92.Text = "چهار تا هفت سال";
            this.comboItem92.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem92.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem93
            // 
            this.comboItem93.Text = "هشت سال و بیشتر";
            this.comboItem93.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem93.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX116
            // 
            this.labelX116.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX116.AutoSize = true;
            this.labelX116.BackColor = System.Drawing.Color.Transparent;
            this.labelX116.Location = new System.Drawing.Point(772, 32);
            this.labelX116.Name = "labelX116";
            this.labelX116.Size = new System.Drawing.Size(46, 15);
            this.labelX116.TabIndex = 302;
            this.labelX116.Text = "نوع درخت";
            // 
            // NoeD
            // 
            this.NoeD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.NoeD.DisplayMember = "Text";
            this.NoeD.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.NoeD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.NoeD.FormattingEnabled = true;
            this.NoeD.ItemHeight = 14;
            this.NoeD.Items.AddRange(new object[] {
            this.comboItem89,
            this.comboItem90});
            this.NoeD.Location = new System.Drawing.Point(631, 31);
            this.NoeD.Name = "NoeD";
            this.NoeD.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.NoeD.Size = new System.Drawing.Size(130, 20);
            this.NoeD.TabIndex = 1;
            // 
            // comboItem89
            // 
            this.comboItem89.Text = "مثمر";
            this.comboItem89.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem89.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem90
            // 
            this.comboItem90.Text = "غیر مثمر";
            this.comboItem90.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem90.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // TIdGOR
            // 
            this.TIdGOR.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdGOR.BackColor = System.Drawing.Color.White;
            this.TIdGOR.Border.Class = "TextBoxBorder";
            this.TIdGOR.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TIdGOR.Location = new System.Drawing.Point(934, 43);
            this.TIdGOR.MaxLength = 10;
            this.TIdGOR.Name = "TIdGOR";
            this.TIdGOR.NoeEjbariAll = fensaro.NoeEjbariAll.HichKodam;
            this.TIdGOR.Size = new System.Drawing.Size(48, 20);
            this.TIdGOR.TabIndex = 230;
            this.TIdGOR.TypeAll = fensaro.TypeAll.Adadi_bedonemaghadirmanfi;
            this.TIdGOR.Visible = false;
            this.TIdGOR.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible;
            this.TIdGOR.TextChanged += new System.EventHandler(this.TIdGOR_TextChanged);
            // 
            // DateTaD
            // 
            this.DateTaD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.DateTaD.BackColor = System.Drawing.Color.White;
            this.DateTaD.Border.Class = "TextBoxBorder";
            this.DateTaD.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.DateTaD.Location = new System.Drawing.Point(196, 54);
            this.DateTaD.MaxLength = 10;
            this.DateTaD.Name = "DateTaD";
            this.DateTaD.NoeEjbariAll = fensaro.NoeEjbariAll.HichKodam;
            this.DateTaD.Size = new System.Drawing.Size(137, 20);
            this.DateTaD.TabIndex = 5;
            this.DateTaD.TypeAll = fensaro.TypeAll.TarikhShamsi__Saate_1395_11_21______15_25;
            this.DateTaD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible;
            // 
            // labelX112
            // 
            this.labelX112.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX112.AutoSize = true;
            this.labelX112.BackColor = System.Drawing.Color.Transparent;
            this.labelX112.Location = new System.Drawing.Point(339, 55);
            this.labelX112.Name = "labelX112";
            this.labelX112.Size = new System.Drawing.Size(52, 15);
            this.labelX112.TabIndex = 219;
            this.labelX112.Text = "تاریخ اجرا تا";
            // 
            // DateAzD
            // 
            this.DateAzD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.DateAzD.BackColor = System.Drawing.Color.LemonChiffon;
            this.DateAzD.Border.Class = "TextBoxBorder";
            this.DateAzD.Enabled = false;
            this.DateAzD.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.DateAzD.Location = new System.Drawing.Point(416, 54);
            this.DateAzD.MaxLength = 10;
            this.DateAzD.Name = "DateAzD";
            this.DateAzD.NoeEjbariAll = fensaro.NoeEjbariAll.Elzamikhersousa;
            this.DateAzD.Size = new System.Drawing.Size(137, 20);
            this.DateAzD.TabIndex = 4;
            this.DateAzD.TypeAll = fensaro.TypeAll.TarikhShamsi__Saate_1395_11_21______15_25;
            this.DateAzD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible;
            // 
            // labelX113
            // 
            this.labelX113.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX113.AutoSize = true;
            this.labelX113.BackColor = System.Drawing.Color.Transparent;
            this.labelX113.Location = new System.Drawing.Point(561, 58);
            this.labelX113.Name = "labelX113";
            this.labelX113.Size = new System.Drawing.Size(59, 15);
            this.labelX113.TabIndex = 217;
            this.labelX113.Text = "تاریخ اجرا از ";
            // 
            // SharhD
            // 
            this.SharhD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.SharhD.BackColor = System.Drawing.Color.White;
            this.SharhD.Border.Class = "TextBoxBorder";
            this.SharhD.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.SharhD.Location = new System.Drawing.Point(196, 79);
            this.SharhD.MaxLength = 200;
            this.SharhD.Name = "SharhD";
            this.SharhD.NoeEjbariAll = fensaro.NoeEjbariAll.HichKodam;
            this.SharhD.Size = new System.Drawing.Size(565, 20);
            this.SharhD.TabIndex = 6;
            this.SharhD.TypeAll = fensaro.TypeAll.Motn;
            this.SharhD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible;
            // 
            // labelX114
            // 
            this.labelX114.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX114.AutoSize = true;
            this.labelX114.BackColor = System.Drawing.Color.Transparent;
            this.labelX114.Location = new System.Drawing.Point(775, 80);
            this.labelX114.Name = "labelX114";
            this.labelX114.Size = new System.Drawing.Size(24, 15);
            this.labelX114.TabIndex = 215;
            this.labelX114.Text = "شرح";
            // 
            // MablaghD
            // 
            this.MablaghD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MablaghD.BackColor = System.Drawing.Color.LemonChiffon;
            this.MablaghD.Border.Class = "TextBoxBorder";
            this.MablaghD.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.MablaghD.Location = new System.Drawing.Point(631, 55);
            this.MablaghD.MaxLength = 15;
            this.MablaghD.Name = "MablaghD";
            this.MablaghD.NoeEjbariAll = fensaro.NoeEjbariAll.Elzamikhersousa;
            this.MablaghD.ShortcutsEnabled = false;
            this.MablaghD.Size = new System.Drawing.Size(130, 20);
            this.MablaghD.TabIndex = 3;
            this.MablaghD.TypeAll = fensaro.TypeAll.Mablagh_OnlyPlus;
            this.MablaghD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.AlwaysVisible;
            // 
            // labelX115
            // 
            this.labelX115.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX115.AutoSize = true;
            this.labelX115.BackColor = System.Drawing.Color.Transparent;
            this.labelX115.Location = new System.Drawing.Point(768, 57);
            this.labelX115.Name = "labelX115";
            this.labelX115.Size = new System.Drawing.Size(22, 15);
            this.labelX115.TabIndex = 209;
            this.labelX115.Text = "مبلغ";
            // 
            // tabItem38
            // 
            this.tabItem38.AttachedControl = this.tabControlPanel40;
            this.tabItem38.Name = "tabItem38";
            this.tabItem38.Text = "ضرایب";
            // 
            // tabItem36
            // 
            this.tabItem36.AttachedControl = this.tabControlPanel39;
            this.tabItem36.Name = "tabItem36";
            this.tabItem36.Text = "قطع درختان ارومیه";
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
            this.ExportExcelButton,
            this.BindingNavigatorSeparator1,
            this.HelpToolStripButton,
            this.toolStripSeparator,
            this.TitleLabel});
            this.BindingNavigator1.Location = new System.Drawing.Point(0, 0);
            this.BindingNavigator1.MoveFirstItem = null;
            this.BindingNavigator1.MoveLastItem = null;
            this.BindingNavigator1.MoveNextItem = null;
            this.BindingNavigator1.MovePreviousItem = null;
            this.BindingNavigator1.Name = "BindingNavigator1";
            this.BindingNavigator1.PositionItem = null;
            this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.BindingNavigator1.Size = new System.Drawing.Size(1028, 25);
            this.BindingNavigator1.TabIndex = 34;
            this.BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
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
            this.toolStripButton1.Image = global::Bravara.Properties.Resources.Copy;
            this.toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton1.Name = "toolStripButton1";
            this.toolStripButton1.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton1.Text = "کپی";
            this.toolStripButton1.Visible = false;
            this.toolStripButton1.Click += new System.EventHandler(this.toolStripButton1_Click);
            // 
            // ExportExcelButton
            // 
            this.ExportExcelButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ExportExcelButton.Image = global::Bravara.Properties.Resources.Export_Excel32;
            this.ExportExcelButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ExportExcelButton.Name = "ExportExcelButton";
            this.ExportExcelButton.Size = new System.Drawing.Size(23, 22);
            this.ExportExcelButton.Text = "ارسال به ایکسل";
            this.ExportExcelButton.Visible = false;
            this.ExportExcelButton.Click += new System.EventHandler(this.ExportExcelButton_Click);
            // 
            // BindingNavigatorSeparator1
            // 
            this.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1";
            this.BindingNavigatorSeparator1.Size = new System.Drawing.Size(6, 25);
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
            // toolStripSeparator
            // 
            this.toolStripSeparator.Name = "toolStripSeparator";
            this.toolStripSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // TitleLabel
            // 
            this.TitleLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right;
            this.TitleLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold);
            this.TitleLabel.Name = "TitleLabel";
            this.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.TitleLabel.Size = new System.Drawing.Size(811, 22);
            this.TitleLabel.Text = resources.GetString("TitleLabel.Text");
            this.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                   " +
    "                             ضریب اراضی";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Blue;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // tabItem37
            // 
            this.tabItem37.Name = "tabItem37";
            this.tabItem37.Text = "ضرایب";
            // 
            // Frm_AR_Am_Arse_Darsad1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1028, 678);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MaximumSize = new System.Drawing.Size(1028, 678);
            this.MinimizeBox = false;
            this.MinimumSize = new System.Drawing.Size(1028, 678);
            this.Name = "Frm_AR_Am_Arse_Darsad1";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ضریب عوارض";
            this.Load += new System.EventHandler(this.Frm_AR_Am_Arse_Darsad1_Load);
            this.Shown += new System.EventHandler(this.Frm_AR_Am_Arse_Darsad_Shown);
            this.VisibleChanged += new System.EventHandler(this.Frm_AR_Am_Arse_Darsad_VisibleChanged);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Frm_AR_Am_Arse_Darsad_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Frm_AR_Am_Arse_Darsad_KeyDown);
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tab1)).EndInit();
            this.tab1.ResumeLayout(false);
            this.tabControlPanel17.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl8)).EndInit();
            this.tabControl8.ResumeLayout(false);
            this.tabControlPanel18.ResumeLayout(false);
            this.tabControlPanel18.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgTablo)).EndInit();
            this.tabControlPanel19.ResumeLayout(false);
            this.tabControlPanel21.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl9)).EndInit();
            this.tabControl9.ResumeLayout(false);
            this.tabControlPanel22.ResumeLayout(false);
            this.tabControlPanel22.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgKM)).EndInit();
            this.tabControlPanel12.ResumeLayout(false);
            this.tabControlPanel12.PerformLayout();
            this.tabControlPanel20.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl10)).EndInit();
            this.tabControl10.ResumeLayout(false);
            this.tabControlPanel23.ResumeLayout(false);
            this.tabControlPanel23.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgJT)).EndInit();
            this.tabControlPanel24.ResumeLayout(false);
            this.tabControlPanel24.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl13)).EndInit();
            this.tabControl13.ResumeLayout(false);
            this.tabControlPanel29.ResumeLayout(false);
            this.tabControlPanel29.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgGateD)).EndInit();
            this.tabControlPanel25.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DgTafkikArse)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl12)).EndInit();
            this.tabControl12.ResumeLayout(false);
            this.tabControlPanel28.ResumeLayout(false);
            this.tabControlPanel28.PerformLayout();
            this.tabControlPanel26.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DgHaf)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl11)).EndInit();
            this.tabControl11.ResumeLayout(false);
            this.tabControlPanel27.ResumeLayout(false);
            this.tabControlPanel27.PerformLayout();
            this.tabControlPanel30.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Dg13)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl14)).EndInit();
            this.tabControl14.ResumeLayout(false);
            this.tabControlPanel32.ResumeLayout(false);
            this.tabControlPanel32.PerformLayout();
            this.tabControlPanel5.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DgDaftarche)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl4)).EndInit();
            this.tabControl4.ResumeLayout(false);
            this.tabControlPanel6.ResumeLayout(false);
            this.tabControlPanel6.PerformLayout();
            this.tabControlPanel4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl1)).EndInit();
            this.tabControl1.ResumeLayout(false);
            this.tabControlPanel7.ResumeLayout(false);
            this.tabControlPanel7.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgDarsadParvane)).EndInit();
            this.tabControlPanel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).EndInit();
            this.tabControl2.ResumeLayout(false);
            this.tabControlPanel3.ResumeLayout(false);
            this.tabControlPanel3.PerformLayout();
            this.tabControlPanel13.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl6)).EndInit();
            this.tabControl6.ResumeLayout(false);
            this.tabControlPanel15.ResumeLayout(false);
            this.tabControlPanel15.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgTA)).EndInit();
            this.tabControlPanel14.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl7)).EndInit();
            this.tabControl7.ResumeLayout(false);
            this.tabControlPanel16.ResumeLayout(false);
            this.tabControlPanel16.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgFH)).EndInit();
            this.tabControlPanel8.ResumeLayout(false);
            this.tabControlPanel9.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DgDarsadAtash)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl3)).EndInit();
            this.tabControl3.ResumeLayout(false);
            this.tabControlPanel10.ResumeLayout(false);
            this.tabControlPanel10.PerformLayout();
            this.tabControlPanel11.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl5)).EndInit();
            this.tabControl5.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DgPA)).EndInit();
            this.tabControlPanel31.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Dg14)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl15)).EndInit();
            this.tabControl15.ResumeLayout(false);
            this.tabControlPanel33.ResumeLayout(false);
            this.tabControlPanel33.PerformLayout();
            this.tabControlPanel34.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl16)).EndInit();
            this.tabControl16.ResumeLayout(false);
            this.tabControlPanel35.ResumeLayout(false);
            this.tabControlPanel35.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgDarsadParvaneQ)).EndInit();
            this.tabControlPanel36.ResumeLayout(false);
            this.tabControlPanel37.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DgZaribOR)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl17)).EndInit();
            this.tabControl17.ResumeLayout(false);
            this.tabControlPanel38.ResumeLayout(false);
            this.tabControlPanel38.PerformLayout();
            this.tabControlPanel39.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DgGateOr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl18)).EndInit();
            this.tabControl18.ResumeLayout(false);
            this.tabControlPanel40.ResumeLayout(false);
            this.tabControlPanel40.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
