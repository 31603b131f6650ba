/*
 * Sets the layout, styling and event wiring for one part of the form: tree-count inputs, a tab
 * panel that pairs the Dg7 grid with calculation fields and buttons, village selector fields, and
 * the toolbar.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using fensaro;
using Bravara;
using DevComponents.DotNetBar;
using Janus.Windows.GridEX;
using System.Web;
using System.Windows.Forms.VisualStyles;
using System.Security.Cryptography;
using Newtonsoft.Json.Linq;


namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi
    {
        /// <summary>
        /// Only assigns properties on existing fields, so every control must already be constructed
        /// before this runs, or a NullReferenceException follows. Button images and the Dg7 layout
        /// come from the form's resources.
        /// </summary>
        private void InitializeComponentPart20()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
            Janus.Windows.GridEX.GridEXLayout Dg7_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
// labelX313
this.labelX313.Name = "labelX313";
this.labelX313.Size = new System.Drawing.Size(62, 15);
this.labelX313.TabIndex = 711;
this.labelX313.Text = "تاریخ محاسبه";
// labelX296
this.labelX296.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX296.AutoSize = true;
this.labelX296.BackColor = System.Drawing.Color.Transparent;
this.labelX296.Location = new System.Drawing.Point(727, 44);
this.labelX296.Name = "labelX296";
this.labelX296.Size = new System.Drawing.Size(49, 15);
this.labelX296.TabIndex = 304;
this.labelX296.Text = "عمر درخت";
// OmreD23
this.OmreD23.Anchor = (AnchorStyles)(AnchorStyles.None);
this.OmreD23.DisplayMember = "Text";
this.OmreD23.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
this.OmreD23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
this.OmreD23.FormattingEnabled = true;
this.OmreD23.ItemHeight = 14;
this.OmreD23.Items.AddRange(new object[] {this.comboItem230,this.comboItem231,this.comboItem232});
this.OmreD23.Location = new System.Drawing.Point(572, 43);
this.OmreD23.Name = "OmreD23";
this.OmreD23.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
this.OmreD23.Size = new System.Drawing.Size(151, 20);
this.OmreD23.TabIndex = 5;
this.OmreD23.KeyDown += new KeyEventHandler(this.OmreD23_KeyDown);
// comboItem230
this.comboItem230.Text = "یک تا سه سال";
this.comboItem230.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem230.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem231
this.comboItem231.Text = "چهار تا هفت سال";
this.comboItem231.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem231.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem232
this.comboItem232.Text = "هشت سال و بیشتر";
this.comboItem232.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem232.TextLineAlignment = System.Drawing.StringAlignment.Far;
// labelX297
this.labelX297.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX297.AutoSize = true;
this.labelX297.BackColor = System.Drawing.Color.Transparent;
this.labelX297.Location = new System.Drawing.Point(940, 44);
this.labelX297.Name = "labelX297";
this.labelX297.Size = new System.Drawing.Size(46, 15);
this.labelX297.TabIndex = 302;
this.labelX297.Text = "نوع درخت";
// NoeD23
this.NoeD23.Anchor = (AnchorStyles)(AnchorStyles.None);
this.NoeD23.DisplayMember = "Text";
this.NoeD23.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
this.NoeD23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
this.NoeD23.FormattingEnabled = true;
this.NoeD23.ItemHeight = 14;
this.NoeD23.Items.AddRange(new object[] {this.comboItem233,this.comboItem234});
this.NoeD23.Location = new System.Drawing.Point(787, 43);
this.NoeD23.Name = "NoeD23";
this.NoeD23.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
this.NoeD23.Size = new System.Drawing.Size(130, 20);
this.NoeD23.TabIndex = 4;
this.NoeD23.KeyDown += new KeyEventHandler(this.NoeD23_KeyDown);
// comboItem233
this.comboItem233.Text = "مثمر";
this.comboItem233.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem233.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem234
this.comboItem234.Text = "غیر مثمر";
this.comboItem234.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem234.TextLineAlignment = System.Drawing.StringAlignment.Far;
// TId23
this.TId23.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TId23.BackColor = System.Drawing.Color.White;
this.TId23.Border.Class = "TextBoxBorder";
this.TId23.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TId23.Location = new System.Drawing.Point(183, 44);
this.TId23.MaxLength = 10;
this.TId23.Name = "TId23";
this.TId23.NoeEjbariAll = fensaro.NoeEjbariAll.ReadOnly;
this.TId23.Size = new System.Drawing.Size(48, 20);
this.TId23.TabIndex = 230;
this.TId23.TypeAll = fensaro.TypeAll.OnlyInt;
this.TId23.Visible = false;
this.TId23.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
// TedadD23
this.TedadD23.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TedadD23.BackColor = System.Drawing.Color.LemonChiffon;
this.TedadD23.Border.Class = "TextBoxBorder";
this.TedadD23.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TedadD23.Location = new System.Drawing.Point(311, 43);
this.TedadD23.MaxLength = 15;
this.TedadD23.Name = "TedadD23";
this.TedadD23.NoeEjbariAll = fensaro.NoeEjbariAll.Editable;
this.TedadD23.ShortcutsEnabled = false;
this.TedadD23.Size = new System.Drawing.Size(110, 20);
this.TedadD23.TabIndex = 6;
this.TedadD23.TypeAll = fensaro.TypeAll.onlyNumber;
this.TedadD23.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
// labelX310
this.labelX310.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX310.AutoSize = true;
this.labelX310.BackColor = System.Drawing.Color.Transparent;
this.labelX310.Location = new System.Drawing.Point(471, 47);
this.labelX310.Name = "labelX310";
this.labelX310.Size = new System.Drawing.Size(24, 15);
this.labelX310.TabIndex = 209;
this.labelX310.Text = "تعداد";
// tabItem51
this.tabItem51.AttachedControl = this.tabControlPanel47;
this.tabItem51.Name = "tabItem51";
this.tabItem51.Text = "مشخصات";
// tabItem50
this.tabItem50.AttachedControl = this.tabControlPanel46;
this.tabItem50.Name = "tabItem50";
this.tabItem50.Text = "قطع درختان ";
// tabControlPanel12
this.tabControlPanel12.Controls.Add(this.tabControl8);
this.tabControlPanel12.Controls.Add(this.Dg7);
this.tabControlPanel12.Dock = System.Windows.Forms.DockStyle.Fill;
this.tabControlPanel12.Location = new System.Drawing.Point(0, 26);
this.tabControlPanel12.Name = "tabControlPanel12";
this.tabControlPanel12.Padding = new System.Windows.Forms.Padding(1);
this.tabControlPanel12.Size = new System.Drawing.Size(1020, 599);
this.tabControlPanel12.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142,179,231);
this.tabControlPanel12.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223,237,254);
this.tabControlPanel12.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
this.tabControlPanel12.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59,97,156);
this.tabControlPanel12.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
this.tabControlPanel12.Style.GradientAngle = 90;
this.tabControlPanel12.TabIndex = 7;
this.tabControlPanel12.TabItem = this.tabItem12;
// tabControl8
this.tabControl8.BackColor = System.Drawing.Color.Transparent;
this.tabControl8.CanReorderTabs = true;
this.tabControl8.Controls.Add(this.tabControlPanel16);
this.tabControl8.Dock = System.Windows.Forms.DockStyle.Bottom;
this.tabControl8.Location = new System.Drawing.Point(1, 378);
this.tabControl8.Name = "tabControl8";
this.tabControl8.SelectedTabFont = new System.Drawing.Font("Tahoma",8F,System.Drawing.FontStyle.Bold);
this.tabControl8.SelectedTabIndex = 0;
this.tabControl8.Size = new System.Drawing.Size(1018,220);
this.tabControl8.TabIndex = 195;
this.tabControl8.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
this.tabControl8.Tabs.Add(this.tabItem16);
this.tabControl8.TabsVisible = false;
this.tabControl8.Text = "مشخصات مکان خصوصی";
// tabControlPanel16
this.tabControlPanel16.Controls.Add(this.labelX339);
this.tabControlPanel16.Controls.Add(this.comboTakhfif7);
this.tabControlPanel16.Controls.Add(this.labelX263);
this.tabControlPanel16.Controls.Add(this.TMabAvarez7);
this.tabControlPanel16.Controls.Add(this.TMT7);
this.tabControlPanel16.Controls.Add(this.TAvarezKarshenasi7);
this.tabControlPanel16.Controls.Add(this.labelX128);
this.tabControlPanel16.Controls.Add(this.TDT7);
this.tabControlPanel16.Controls.Add(this.labelX129);
this.tabControlPanel16.Controls.Add(this.TMabkol7);
this.tabControlPanel16.Controls.Add(this.labelX130);
this.tabControlPanel16.Controls.Add(this.labelX131);
this.tabControlPanel16.Controls.Add(this.TSumAvarez7);
this.tabControlPanel16.Controls.Add(this.labelX132);
this.tabControlPanel16.Controls.Add(this.labelX133);
this.tabControlPanel16.Controls.Add(this.TSharh7);
this.tabControlPanel16.Controls.Add(this.labelX134);
this.tabControlPanel16.Controls.Add(this.MohatPay7);
this.tabControlPanel16.Controls.Add(this.labelX135);
this.tabControlPanel16.Controls.Add(this.TNameShakhash7);
this.tabControlPanel16.Controls.Add(this.TMsV);
this.tabControlPanel16.Controls.Add(this.labelX136);
this.tabControlPanel16.Controls.Add(this.ChSaken7);
this.tabControlPanel16.Controls.Add(this.Co1_7);
this.tabControlPanel16.Controls.Add(this.labelX137);
this.tabControlPanel16.Controls.Add(this.labelX138);
this.tabControlPanel16.Controls.Add(this.TDate7);
this.tabControlPanel16.Controls.Add(this.labelX139);
this.tabControlPanel16.Controls.Add(this.TShSabti7);
this.tabControlPanel16.Controls.Add(this.TId7);
this.tabControlPanel16.Controls.Add(this.BtnDel7);
this.tabControlPanel16.Controls.Add(this.BtnMohasebe7);
this.tabControlPanel16.Dock = System.Windows.Forms.DockStyle.Fill;
this.tabControlPanel16.Location = new System.Drawing.Point(0, 26);
this.tabControlPanel16.Name = "tabControlPanel16";
this.tabControlPanel16.Padding = new System.Windows.Forms.Padding(1);
this.tabControlPanel16.Size = new System.Drawing.Size(1018,194);
this.tabControlPanel16.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142,179,231);
this.tabControlPanel16.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223,237,254);
this.tabControlPanel16.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
this.tabControlPanel16.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59,97,156);
this.tabControlPanel16.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
this.tabControlPanel16.Style.GradientAngle = 90;
this.tabControlPanel16.TabIndex = 1;
this.tabControlPanel16.TabItem = this.tabItem16;
// labelX339
this.labelX339.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX339.AutoSize = true;
this.labelX339.BackColor = System.Drawing.Color.Transparent;
this.labelX339.Font = new System.Drawing.Font("Tahoma",10F,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,((byte)(178)));
this.labelX339.ForeColor = System.Drawing.Color.Red;
this.labelX339.Location = new System.Drawing.Point(911,36);
this.labelX339.Name = "labelX339";
this.labelX339.Size = new System.Drawing.Size(10,19);
this.labelX339.TabIndex = 10000141;
this.labelX339.Text = "*";
// comboTakhfif7
this.comboTakhfif7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.comboTakhfif7.DisplayMember = "Text";
this.comboTakhfif7.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
this.comboTakhfif7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
this.comboTakhfif7.FormattingEnabled = true;
this.comboTakhfif7.ItemHeight = 14;
this.comboTakhfif7.Items.AddRange(new object[] {this.comboItem218,this.comboItem219,this.comboItem220,this.comboItem221              });
this.comboTakhfif7.Location = new System.Drawing.Point(533,136);
this.comboTakhfif7.Name = "comboTakhfif7";
this.comboTakhfif7.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
this.comboTakhfif7.Size = new System.Drawing.Size(125,20);
this.comboTakhfif7.TabIndex = 12;
this.comboTakhfif7.SelectedIndexChanged += new EventHandler(this.comboTakhfif7_SelectedIndexChanged);
// comboItem218
this.comboItem218.Text = "افراد بهزیستی";
this.comboItem218.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem218.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem219
this.comboItem219.Text = "کمیته امداد";
this.comboItem219.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem219.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem220
this.comboItem220.Text = "مجوز شورا";
this.comboItem220.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem220.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem221
this.comboItem221.Text = "ندارد";
this.comboItem221.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem221.TextLineAlignment = System.Drawing.StringAlignment.Far;
// labelX263
this.labelX263.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX263.AutoSize = true;
this.labelX263.BackColor = System.Drawing.Color.Transparent;
this.labelX263.Location = new System.Drawing.Point(659,139);
this.labelX263.Name = "labelX263";
this.labelX263.Size = new System.Drawing.Size(63,15);
this.labelX263.TabIndex = 10000140;
this.labelX263.Text = "شرایط تخفیف";
// TMabAvarez7
this.TMabAvarez7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TMabAvarez7.BackColor = System.Drawing.Color.White;
this.TMabAvarez7.Border.Class = "TextBoxBorder";
this.TMabAvarez7.Enabled = false;
this.TMabAvarez7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TMabAvarez7.Location = new System.Drawing.Point(740,136);
this.TMabAvarez7.MaxLength = 15;
this.TMabAvarez7.Name = "TMabAvarez7";
this.TMabAvarez7.NoeEjbariAll = fensaro.NoeEjbariAll.ReadOnly;
this.TMabAvarez7.Size = new System.Drawing.Size(105,20);
this.TMabAvarez7.TabIndex = 11;
this.TMabAvarez7.TypeAll = fensaro.TypeAll.onlyNumber;
this.TMabAvarez7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
// TMT7
this.TMT7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TMT7.BackColor = System.Drawing.Color.White;
this.TMT7.Border.Class = "TextBoxBorder";
this.TMT7.Enabled = false;
this.TMT7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TMT7.Location = new System.Drawing.Point(337,136);
this.TMT7.MaxLength = 15;
this.TMT7.Name = "TMT7";
this.TMT7.NoeEjbariAll = fensaro.NoeEjbariAll.ReadOnly;
this.TMT7.Size = new System.Drawing.Size(105,20);
this.TMT7.TabIndex = 14;
this.TMT7.TypeAll = fensaro.TypeAll.onlyNumber;
this.TMT7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
this.TMT7.WatermarkText = "مبلغ";
// TAvarezKarshenasi7
this.TAvarezKarshenasi7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TAvarezKarshenasi7.BackColor = System.Drawing.Color.White;
this.TAvarezKarshenasi7.Border.Class = "TextBoxBorder";
this.TAvarezKarshenasi7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TAvarezKarshenasi7.Location = new System.Drawing.Point(63,111);
this.TAvarezKarshenasi7.MaxLength = 15;
this.TAvarezKarshenasi7.Name = "TAvarezKarshenasi7";
this.TAvarezKarshenasi7.NoeEjbariAll = fensaro.NoeEjbariAll.ReadOnly;
this.TAvarezKarshenasi7.Size = new System.Drawing.Size(184,20);
this.TAvarezKarshenasi7.TabIndex = 10;
this.TAvarezKarshenasi7.TypeAll = fensaro.TypeAll.onlyNumber;
this.TAvarezKarshenasi7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
this.TAvarezKarshenasi7.KeyUp += new KeyEventHandler(this.TSumAvarez7_KeyUp);
// labelX128
this.labelX128.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX128.AutoSize = true;
this.labelX128.BackColor = System.Drawing.Color.Transparent;
this.labelX128.Location = new System.Drawing.Point(255,112);
this.labelX128.Name = "labelX128";
this.labelX128.Size = new System.Drawing.Size(76,15);
this.labelX128.TabIndex = 478;
this.labelX128.Text = " حق کارشناسی";
// TDT7
this.TDT7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TDT7.BackColor = System.Drawing.Color.White;
this.TDT7.Border.Class = "TextBoxBorder";
this.TDT7.Enabled = false;
this.TDT7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TDT7.Location = new System.Drawing.Point(441,136);
this.TDT7.MaxLength = 5;
this.TDT7.Name = "TDT7";
this.TDT7.NoeEjbariAll = fensaro.NoeEjbariAll.ReadOnly;
this.TDT7.Size = new System.Drawing.Size(42,20);
this.TDT7.TabIndex = 13;
this.TDT7.TypeAll = fensaro.TypeAll.StringCharNumber;
this.TDT7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
this.TDT7.WatermarkText = "درصد";
// labelX129
this.labelX129.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX129.AutoSize = true;
this.labelX129.BackColor = System.Drawing.Color.Transparent;
this.labelX129.Location = new System.Drawing.Point(247,138);
this.labelX129.Name = "labelX129";
this.labelX129.Size = new System.Drawing.Size(84,15);
this.labelX129.TabIndex = 476;
this.labelX129.Text = "مبلغ پس از تخفیف";
// TMabkol7
this.TMabkol7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TMabkol7.BackColor = System.Drawing.Color.White;
this.TMabkol7.Border.Class = "TextBoxBorder";
this.TMabkol7.Enabled = false;
this.TMabkol7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TMabkol7.Location = new System.Drawing.Point(63,137);
this.TMabkol7.MaxLength = 15;
this.TMabkol7.Name = "TMabkol7";
this.TMabkol7.NoeEjbariAll = fensaro.NoeEjbariAll.ReadOnly;
this.TMabkol7.Size = new System.Drawing.Size(184,20);
this.TMabkol7.TabIndex = 15;
this.TMabkol7.TypeAll = fensaro.TypeAll.onlyNumber;
this.TMabkol7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
// labelX130
this.labelX130.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX130.AutoSize = true;
this.labelX130.BackColor = System.Drawing.Color.Transparent;
this.labelX130.Location = new System.Drawing.Point(489,139);
this.labelX130.Name = "labelX130";
this.labelX130.Size = new System.Drawing.Size(32,15);
this.labelX130.TabIndex = 474;
this.labelX130.Text = "تخفیف";
// labelX131
this.labelX131.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX131.AutoSize = true;
this.labelX131.BackColor = System.Drawing.Color.Transparent;
this.labelX131.Location = new System.Drawing.Point(876,138);
this.labelX131.Name = "labelX131";
this.labelX131.Size = new System.Drawing.Size(78,15);
this.labelX131.TabIndex = 473;
this.labelX131.Text = "جمع مبلغ عوارض";
// TSumAvarez7
this.TSumAvarez7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TSumAvarez7.BackColor = System.Drawing.Color.White;
this.TSumAvarez7.Border.Class = "TextBoxBorder";
this.TSumAvarez7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TSumAvarez7.Location = new System.Drawing.Point(741,111);
this.TSumAvarez7.MaxLength = 15;
this.TSumAvarez7.Name = "TSumAvarez7";
this.TSumAvarez7.NoeEjbariAll = fensaro.NoeEjbariAll.ReadOnly;
this.TSumAvarez7.Size = new System.Drawing.Size(105,20);
this.TSumAvarez7.TabIndex = 9;
this.TSumAvarez7.TypeAll = fensaro.TypeAll.onlyNumber;
this.TSumAvarez7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
this.TSumAvarez7.KeyUp += new KeyEventHandler(this.TSumAvarez7_KeyUp);
// labelX132
this.labelX132.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX132.AutoSize = true;
this.labelX132.BackColor = System.Drawing.Color.Transparent;
this.labelX132.Location = new System.Drawing.Point(899,111);
this.labelX132.Name = "labelX132";
this.labelX132.Size = new System.Drawing.Size(55,15);
this.labelX132.TabIndex = 470;
this.labelX132.Text = "مبلغ عوارض";
// labelX133
this.labelX133.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX133.AutoSize = true;
this.labelX133.BackColor = System.Drawing.Color.Transparent;
this.labelX133.Location = new System.Drawing.Point(930,172);
this.labelX133.Name = "labelX133";
this.labelX133.Size = new System.Drawing.Size(24,15);
this.labelX133.TabIndex = 469;
this.labelX133.Text = "شرح";
// TSharh7
this.TSharh7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TSharh7.BackColor = System.Drawing.Color.White;
this.TSharh7.Border.Class = "TextBoxBorder";
this.TSharh7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TSharh7.Location = new System.Drawing.Point(63,163);
this.TSharh7.MaxLength = 150;
this.TSharh7.Name = "TSharh7";
this.TSharh7.NoeEjbariAll = fensaro.NoeEjbariAll.ReadOnly;
this.TSharh7.Size = new System.Drawing.Size(783,20);
this.TSharh7.TabIndex = 16;
this.TSharh7.TypeAll = fensaro.TypeAll.StringCharNumber;
this.TSharh7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
// labelX134
this.labelX134.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX134.AutoSize = true;
this.labelX134.BackColor = System.Drawing.Color.Transparent;
this.labelX134.Location = new System.Drawing.Point(141,36);
this.labelX134.Name = "labelX134";
this.labelX134.Size = new System.Drawing.Size(50,15);
this.labelX134.TabIndex = 467;
this.labelX134.Text = "تاریخ اعتبار";
// MohatPay7
this.MohatPay7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.MohatPay7.BackColor = System.Drawing.Color.LemonChiffon;
this.MohatPay7.Border.Class = "TextBoxBorder";
this.MohatPay7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.MohatPay7.Location = new System.Drawing.Point(63,35);
this.MohatPay7.MaxLength = 10;
this.MohatPay7.Name = "MohatPay7";
this.MohatPay7.NoeEjbariAll = fensaro.NoeEjbariAll.Editable;
this.MohatPay7.Size = new System.Drawing.Size(72,20);
this.MohatPay7.TabIndex = 5;
this.MohatPay7.TypeAll = fensaro.TypeAll.Date;
this.MohatPay7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
// labelX135
this.labelX135.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX135.AutoSize = true;
this.labelX135.BackColor = System.Drawing.Color.Transparent;
this.labelX135.Location = new System.Drawing.Point(339,9);
this.labelX135.Name = "labelX135";
this.labelX135.Size = new System.Drawing.Size(33,15);
this.labelX135.TabIndex = 463;
this.labelX135.Text = "شخص";
// TNameShakhash7
this.TNameShakhash7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TNameShakhash7.BackColor = System.Drawing.Color.LemonChiffon;
this.TNameShakhash7.Border.Class = "TextBoxBorder";
this.TNameShakhash7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TNameShakhash7.Location = new System.Drawing.Point(63,8);
this.TNameShakhash7.MaxLength = 150;
this.TNameShakhash7.Name = "TNameShakhash7";
this.TNameShakhash7.NoeEjbariAll = fensaro.NoeEjbariAll.Editable;
this.TNameShakhash7.ReadOnly = true;
this.TNameShakhash7.Size = new System.Drawing.Size(219,20);
this.TNameShakhash7.TabIndex = 2;
this.TNameShakhash7.TypeAll = fensaro.TypeAll.StringCharNumber;
this.TNameShakhash7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
this.TNameShakhash7.WatermarkText = "انتخاب با F1";
// TMsV
this.TMsV.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TMsV.BackColor = System.Drawing.Color.LemonChiffon;
this.TMsV.Border.Class = "TextBoxBorder";
this.TMsV.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TMsV.Location = new System.Drawing.Point(455,61);
this.TMsV.MaxLength = 9;
this.TMsV.Name = "TMsV";
this.TMsV.NoeEjbariAll = fensaro.NoeEjbariAll.Editable;
this.TMsV.Size = new System.Drawing.Size(146,20);
this.TMsV.TabIndex = 6;
this.TMsV.TypeAll = fensaro.TypeAll.StringCharNumber;
this.TMsV.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
this.TMsV.KeyPress += new KeyPressEventHandler(this.TMsV_KeyPress);
// labelX136
this.labelX136.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX136.AutoSize = true;
this.labelX136.BackColor = System.Drawing.Color.Transparent;
this.labelX136.Location = new System.Drawing.Point(660,61);
this.labelX136.Name = "labelX136";
this.labelX136.Size = new System.Drawing.Size(186,15);
this.labelX136.TabIndex = 460;
this.labelX136.Text = "مساحت عرصه وارد شده به داخل محدوده";
// ChSaken7
this.ChSaken7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.ChSaken7.AutoSize = true;
this.ChSaken7.BackColor = System.Drawing.Color.Transparent;
this.ChSaken7.Location = new System.Drawing.Point(755,86);
this.ChSaken7.Name = "ChSaken7";
this.ChSaken7.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
this.ChSaken7.Size = new System.Drawing.Size(97,17);
this.ChSaken7.TabIndex = 7;
this.ChSaken7.Text = "محاسبه دستی";
this.ChSaken7.UseVisualStyleBackColor = false;
// Co1_7
this.Co1_7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.Co1_7.DisplayMember = "Text";
this.Co1_7.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
this.Co1_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
this.Co1_7.FormattingEnabled = true;
this.Co1_7.ItemHeight = 14;
this.Co1_7.Items.AddRange(new object[] {this.comboItem59,this.comboItem60,this.comboItem69,this.comboItem70,this.comboItem71,          this.comboItem72,this.comboItem73,this.comboItem74});
this.Co1_7.Location = new System.Drawing.Point(454,35);
this.Co1_7.Name = "Co1_7";
this.Co1_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
this.Co1_7.Size = new System.Drawing.Size(392,20);
this.Co1_7.TabIndex = 3;
this.Co1_7.KeyDown += new KeyEventHandler(this.Co1_7_KeyDown);
// comboItem59
this.comboItem59.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
this.comboItem59.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem59.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem60
this.comboItem60.Text = "مجتمع مسکونی (چند واحدی)";
this.comboItem60.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem60.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem69
this.comboItem69.Text = "تجاری، مجتمع تجاری متمرکز";
this.comboItem69.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem69.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem70
this.comboItem70.Text = "اداری";
this.comboItem70.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem70.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem71
this.comboItem71.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
this.comboItem71.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem71.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem72
this.comboItem72.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
this.comboItem72.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem72.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem73
this.comboItem73.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
this.comboItem73.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem73.TextLineAlignment = System.Drawing.StringAlignment.Far;
// comboItem74
this.comboItem74.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
this.comboItem74.TextAlignment = System.Drawing.StringAlignment.Far;
this.comboItem74.TextLineAlignment = System.Drawing.StringAlignment.Far;
// labelX137
this.labelX137.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX137.AutoSize = true;
this.labelX137.BackColor = System.Drawing.Color.Transparent;
this.labelX137.Location = new System.Drawing.Point(924,35);
this.labelX137.Name = "labelX137";
this.labelX137.Size = new System.Drawing.Size(31,15);
this.labelX137.TabIndex = 457;
this.labelX137.Text = "کاربری";
// labelX138
this.labelX138.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX138.AutoSize = true;
this.labelX138.BackColor = System.Drawing.Color.Transparent;
this.labelX138.Location = new System.Drawing.Point(310,36);
this.labelX138.Name = "labelX138";
this.labelX138.Size = new System.Drawing.Size(62,15);
this.labelX138.TabIndex = 456;
this.labelX138.Text = "تاریخ محاسبه";
// TDate7
this.TDate7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TDate7.BackColor = System.Drawing.Color.LemonChiffon;
this.TDate7.Border.Class = "TextBoxBorder";
this.TDate7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TDate7.Location = new System.Drawing.Point(211,35);
this.TDate7.MaxLength = 10;
this.TDate7.Name = "TDate7";
this.TDate7.NoeEjbariAll = fensaro.NoeEjbariAll.Editable;
this.TDate7.Size = new System.Drawing.Size(72,20);
this.TDate7.TabIndex = 4;
this.TDate7.TypeAll = fensaro.TypeAll.Date;
this.TDate7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
// labelX139
this.labelX139.Anchor = (AnchorStyles)(AnchorStyles.None);
this.labelX139.AutoSize = true;
this.labelX139.BackColor = System.Drawing.Color.Transparent;
this.labelX139.Location = new System.Drawing.Point(853,9);
this.labelX139.Name = "labelX139";
this.labelX139.Size = new System.Drawing.Size(102,15);
this.labelX139.TabIndex = 454;
this.labelX139.Text = "شماره پلاک ثبتی ملک";
// TShSabti7
this.TShSabti7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TShSabti7.BackColor = System.Drawing.Color.LemonChiffon;
this.TShSabti7.Border.Class = "TextBoxBorder";
this.TShSabti7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TShSabti7.Location = new System.Drawing.Point(454,8);
this.TShSabti7.MaxLength = 150;
this.TShSabti7.Name = "TShSabti7";
this.TShSabti7.NoeEjbariAll = fensaro.NoeEjbariAll.Editable;
this.TShSabti7.ReadOnly = true;
this.TShSabti7.Size = new System.Drawing.Size(392,20);
this.TShSabti7.TabIndex = 1;
this.TShSabti7.TypeAll = fensaro.TypeAll.StringCharNumber;
this.TShSabti7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
this.TShSabti7.WatermarkText = "انتخاب با F1";
// TId7
this.TId7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.TId7.BackColor = System.Drawing.Color.White;
this.TId7.Border.Class = "TextBoxBorder";
this.TId7.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TId7.Location = new System.Drawing.Point(11,47);
this.TId7.MaxLength = 9;
this.TId7.Name = "TId7";
this.TId7.NoeEjbariAll = fensaro.NoeEjbariAll.ReadOnly;
this.TId7.ShortcutsEnabled = false;
this.TId7.Size = new System.Drawing.Size(30,20);
this.TId7.TabIndex = 0;
this.TId7.TypeAll = fensaro.TypeAll.OnlyInt;
this.TId7.Visible = false;
this.TId7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
this.TId7.TextChanged += new EventHandler(this.TId7_TextChanged);
// BtnDel7
this.BtnDel7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
this.BtnDel7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.BtnDel7.ColorTable = DevComponents.DotNetBar.eButtonColor.MagentaWithBackground;
this.BtnDel7.Font = new System.Drawing.Font("Tahoma",8.25F,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,((byte)(178)));
this.BtnDel7.Image = ((System.Drawing.Image)(resources.GetObject("BtnDel7.Image")));
this.BtnDel7.ImageFixedSize = new System.Drawing.Size(16,16);
this.BtnDel7.Location = new System.Drawing.Point(156,81);
this.BtnDel7.Name = "BtnDel7";
this.BtnDel7.Size = new System.Drawing.Size(90,24);
this.BtnDel7.TabIndex = 683;
this.BtnDel7.Text = "حذف محاسبه";
this.BtnDel7.Click += new EventHandler(this.BtnDel7_Click);
// BtnMohasebe7
this.BtnMohasebe7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
this.BtnMohasebe7.Anchor = (AnchorStyles)(AnchorStyles.None);
this.BtnMohasebe7.ColorTable = DevComponents.DotNetBar.eButtonColor.MagentaWithBackground;
this.BtnMohasebe7.Font = new System.Drawing.Font("Tahoma",8.25F,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,((byte)(178)));
this.BtnMohasebe7.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe7.Image")));
this.BtnMohasebe7.ImageFixedSize = new System.Drawing.Size(16,16);
this.BtnMohasebe7.Location = new System.Drawing.Point(63,81);
this.BtnMohasebe7.Name = "BtnMohasebe7";
this.BtnMohasebe7.Size = new System.Drawing.Size(90,24);
this.BtnMohasebe7.TabIndex = 8;
this.BtnMohasebe7.Text = "محاسبه";
this.BtnMohasebe7.Click += new EventHandler(this.BtnMohasebe7_Click);
// tabItem16
this.tabItem16.AttachedControl = this.tabControlPanel16;
this.tabItem16.Name = "tabItem16";
this.tabItem16.Text = "مشخصات ";
// Dg7
this.Dg7.AlternatingColors = true;
this.Dg7.Anchor = ((AnchorStyles)((((AnchorStyles.Top | AnchorStyles.Bottom)        | AnchorStyles.Left)        | AnchorStyles.Right)));
this.Dg7.BackColor = System.Drawing.Color.WhiteSmoke;
Dg7_DesignTimeLayout.LayoutString = resources.GetString("Dg7_DesignTimeLayout.LayoutString");
this.Dg7.DesignTimeLayout = Dg7_DesignTimeLayout;
this.Dg7.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
this.Dg7.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
this.Dg7.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
this.Dg7.Font = new System.Drawing.Font("Tahoma",8.25F);
this.Dg7.GroupByBoxVisible = false;
this.Dg7.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
this.Dg7.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
this.Dg7.Location = new System.Drawing.Point(1,0);
this.Dg7.Name = "Dg7";
this.Dg7.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
this.Dg7.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
this.Dg7.ScrollBarWidth = 17;
this.Dg7.Size = new System.Drawing.Size(1018,372);
this.Dg7.TabIndex = 194;
this.Dg7.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;

// tabItem12
this.tabItem12.AttachedControl = this.tabControlPanel12;
this.tabItem12.Name = "tabItem12";
this.tabItem12.Text = "عوارض الحاق به محدوده روستا";
// labelX10
this.labelX10.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
this.labelX10.AutoSize = true;
this.labelX10.BackColor = System.Drawing.Color.Transparent;
this.labelX10.Location = new System.Drawing.Point(572,4);
this.labelX10.Name = "labelX10";
this.labelX10.Size = new System.Drawing.Size(32,15);
this.labelX10.TabIndex = 10000001;
this.labelX10.Text = "عوارض";
// ButtonX5
this.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
this.ButtonX5.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
this.ButtonX5.BackColor = System.Drawing.Color.Transparent;
this.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.MagentaWithBackground;
this.ButtonX5.Image = ((System.Drawing.Image)(resources.GetObject("ButtonX5.Image")));
this.ButtonX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top;
this.ButtonX5.ImeMode = System.Windows.Forms.ImeMode.NoControl;
this.ButtonX5.Location = new System.Drawing.Point(613,3);
this.ButtonX5.Name = "ButtonX5";
this.ButtonX5.Size = new System.Drawing.Size(22,19);
this.ButtonX5.TabIndex = 257;
this.ButtonX5.Tooltip = "انتخاب دهیاری";
this.ButtonX5.Click += new EventHandler(this.ButtonX5_Click);
// TAvarez
this.TAvarez.Anchor = ((AnchorStyles)(((AnchorStyles.Top | AnchorStyles.Left)        | AnchorStyles.Right)));
this.TAvarez.BackColor = System.Drawing.Color.LemonChiffon;
this.TAvarez.Border.Class = "TextBoxBorder";
this.TAvarez.FocusHighlightColor = System.Drawing.Color.FromArgb(255,255,192);
this.TAvarez.Location = new System.Drawing.Point(362,4);
this.TAvarez.MaxLength = 200;
this.TAvarez.Name = "TAvarez";
this.TAvarez.NoeEjbariAll = fensaro.NoeEjbariAll.Editable;
this.TAvarez.Size = new System.Drawing.Size(210,20);
this.TAvarez.TabIndex = 0;
this.TAvarez.TypeAll = fensaro.TypeAll.StringCharNumber;
this.TAvarez.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
this.TAvarez.WatermarkText = "انتخاب با F1";
this.TAvarez.KeyDown += new KeyEventHandler(this.TAvarez_KeyDown);
this.TAvarez.TextChanged += new EventHandler(this.TAvarez_TextChanged);
// TDeh
this.TDeh.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
this.TDeh.BackColor = System.Drawing.Color.White;
this.TDeh.Border.Class = "TextBoxBorder";
this.TDeh.Location = new System.Drawing.Point(640,2);
this.TDeh.MaxLength = 200;
this.TDeh.Name = "TDeh";
this.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.ReadOnly;
this.TDeh.ReadOnly = true;
this.TDeh.ShortcutsEnabled = false;
this.TDeh.Size = new System.Drawing.Size(332,20);
this.TDeh.TabIndex = 256;
this.TDeh.TypeAll = fensaro.TypeAll.StringCharNumber;
this.TDeh.WatermarkText = "انتخاب با F1";
this.TDeh.KeyDown += new KeyEventHandler(this.TDeh_KeyDown);
// LDeh
this.LDeh.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
this.LDeh.AutoSize = true;
this.LDeh.BackColor = System.Drawing.Color.Transparent;
this.LDeh.Location = new System.Drawing.Point(978,6);
this.LDeh.Name = "LDeh";
this.LDeh.Size = new System.Drawing.Size(35,15);
this.LDeh.TabIndex = 255;
this.LDeh.Text = "دهیاری";
// BindingNavigator1
this.BindingNavigator1.AddNewItem = null;
this.BindingNavigator1.CountItem = null;
this.BindingNavigator1.DeleteItem = null;
this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {this.BindingNavigatorSeparator,this.SaveButton,this.EditButton,this.DeleteButton,          this.NewButton,this.ExportExcelButton,this.toolStripDropDownButton1,this.toolStripButton2,this.toolStripButton1,this.toolStripButton3,          this.toolStripSplitButton1,this.BindingNavigatorSeparator1,this.toolStripButton4,this.toolStripSeparator,this.HelpToolStripButton});
this.BindingNavigator1.Location = new System.Drawing.Point(0,0);
this.BindingNavigator1.MoveFirstItem = null;
this.BindingNavigator1.MoveLastItem = null;
this.BindingNavigator1.MoveNextItem = null;
this.BindingNavigator1.MovePreviousItem = null;
this.BindingNavigator1.Name = "BindingNavigator1";
this.BindingNavigator1.PositionItem = null;
this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
this.BindingNavigator1.Size = new System.Drawing.Size(1020,25);
        }
    }
}
