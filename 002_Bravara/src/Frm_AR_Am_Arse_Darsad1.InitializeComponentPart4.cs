/*
 * Sets up designer-made controls: combo lists, date and amount boxes, two grids with
 * resource-loaded layouts, nested tab panels, and their event handlers.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using fensaro;
using Janus.Windows.GridEX;
using Janus.Windows.GridEX.EditControls;

using DevComponents.DotNetBar;  
namespace Bravara
   { public partial class Frm_AR_Am_Arse_Darsad1 : System.Windows.Forms.Form
        
        
    {
        /// <summary>
        /// Creates no controls itself, so every control field it touches must be instantiated
        /// before this runs.
        /// </summary>
        private void InitializeComponentPart4()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Am_Arse_Darsad1));
            Janus.Windows.GridEX.GridEXLayout Dg13_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout DgDaftarche_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
          
            this.conoe2.Items.AddRange(new object[] {
            this.comboItem66,
            this.comboItem67,
            this.comboItem68,
            this.comboItem69,
            this.comboItem70});
            this.conoe2.Location = new System.Drawing.Point(482, 35);
            this.conoe2.Name = "conoe2";
            this.conoe2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.conoe2.Size = new System.Drawing.Size(284, 20);
            this.conoe2.TabIndex = 356;
            this.conoe2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.conoe2_KeyDown);
            this.comboItem66.Text = "ترمیم ناشی از حفاری آسفالت";
            this.comboItem66.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem66.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem67.Text = "ترمیم مسیر بتنی";
            this.comboItem67.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem67.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem68.Text = "ترمیم موزاییک و سنگ فرش";
            this.comboItem68.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem68.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem69.Text = "ترمیم خاکی";
            this.comboItem69.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem69.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem70.Text = "ترمیم ناشی از حفاری با هر عنوان مرتبط با ادرات";
            this.comboItem70.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem70.TextLineAlignment = System.Drawing.StringAlignment.Far;
           
            this.TDateTaA3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTaA3.BackColor = System.Drawing.Color.White;
            this.TDateTaA3.Border.Class = "TextBoxBorder";
            this.TDateTaA3.Enabled = false;
            this.TDateTaA3.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateTaA3.Location = new System.Drawing.Point(482, 61);
            this.TDateTaA3.MaxLength = 10;
            this.TDateTaA3.Name = "TDateTaA3";
            this.TDateTaA3.NoeEjbariAll = fensaro.NoeEjbariAll.AlphaNumeric;
            this.TDateTaA3.Size = new System.Drawing.Size(78, 20);
            this.TDateTaA3.TabIndex = 358;
            this.TDateTaA3.TypeAll = fensaro.TypeAll.miladi;
            this.TDateTaA3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
          
            this.labelX74.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX74.AutoSize = true;
            this.labelX74.BackColor = System.Drawing.Color.Transparent;
         
            this.labelX74.Location = new System.Drawing.Point(566, 63);
            this.labelX74.Name = "labelX74";
            this.labelX74.Size = new System.Drawing.Size(52, 15);
            this.labelX74.TabIndex = 354;
            this.labelX74.Text = "تاریخ اجرا تا";
            
            this.labelX75.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX75.AutoSize = true;
            this.labelX75.BackColor = System.Drawing.Color.Transparent;
           
            this.labelX75.Location = new System.Drawing.Point(772, 63);
            this.labelX75.Name = "labelX75";
            this.labelX75.Size = new System.Drawing.Size(53, 15);
            this.labelX75.TabIndex = 353;
            this.labelX75.Text = "تاریخ اجرا از";
            
            this.TDateAsA3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAsA3.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateAsA3.Border.Class = "TextBoxBorder";
            this.TDateAsA3.Enabled = false;
            this.TDateAsA3.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAsA3.Location = new System.Drawing.Point(688, 61);
            this.TDateAsA3.MaxLength = 10;
            this.TDateAsA3.Name = "TDateAsA3";
            this.TDateAsA3.NoeEjbariAll = fensaro.NoeEjbariAll.NumbericEn;
            this.TDateAsA3.Size = new System.Drawing.Size(78, 20);
            this.TDateAsA3.TabIndex = 357;
            this.TDateAsA3.TypeAll = fensaro.TypeAll.miladi;
            this.TDateAsA3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
         
            this.TMabMetr.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabMetr.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMabMetr.Border.Class = "TextBoxBorder";
            this.TMabMetr.Enabled = false;
            this.TMabMetr.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabMetr.Location = new System.Drawing.Point(201, 61);
            this.TMabMetr.MaxLength = 15;
            this.TMabMetr.Name = "TMabMetr";
            this.TMabMetr.NoeEjbariAll = fensaro.NoeEjbariAll.NumbericEn;
            this.TMabMetr.Size = new System.Drawing.Size(124, 20);
            this.TMabMetr.TabIndex = 359;
            this.TMabMetr.TypeAll = fensaro.TypeAll.Mablagh;
            this.TMabMetr.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
           
            this.labelX76.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX76.AutoSize = true;
            this.labelX76.BackColor = System.Drawing.Color.Transparent;
          
            this.labelX76.Location = new System.Drawing.Point(331, 63);
            this.labelX76.Name = "labelX76";
            this.labelX76.Size = new System.Drawing.Size(61, 15);
            this.labelX76.TabIndex = 350;
            this.labelX76.Text = "مبلغ متر مربع";
           
            this.TSharhhafari.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhhafari.BackColor = System.Drawing.Color.White;
            this.TSharhhafari.Border.Class = "TextBoxBorder";
            this.TSharhhafari.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhhafari.Location = new System.Drawing.Point(201, 88);
            this.TSharhhafari.MaxLength = 150;
            this.TSharhhafari.Name = "TSharhhafari";
            this.TSharhhafari.NoeEjbariAll = fensaro.NoeEjbariAll.AlphaNumeric;
            this.TSharhhafari.Size = new System.Drawing.Size(565, 20);
            this.TSharhhafari.TabIndex = 360;
            this.TSharhhafari.TypeAll = fensaro.TypeAll.None;
            this.TSharhhafari.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhhafari.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
          
            this.labelX77.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX77.AutoSize = true;
            this.labelX77.BackColor = System.Drawing.Color.Transparent;
          
            this.labelX77.Location = new System.Drawing.Point(801, 88);
            this.labelX77.Name = "labelX77";
            this.labelX77.Size = new System.Drawing.Size(24, 15);
            this.labelX77.TabIndex = 348;
            this.labelX77.Text = "شرح";
            
            this.TIdHafari.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdHafari.BackColor = System.Drawing.Color.White;
            this.TIdHafari.Border.Class = "TextBoxBorder";
            this.TIdHafari.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdHafari.Location = new System.Drawing.Point(974, 4);
            this.TIdHafari.MaxLength = 10;
            this.TIdHafari.Name = "TIdHafari";
            this.TIdHafari.NoeEjbariAll = fensaro.NoeEjbariAll.AlphaNumeric;
            this.TIdHafari.Size = new System.Drawing.Size(48, 20);
            this.TIdHafari.TabIndex = 271;
            this.TIdHafari.TypeAll = fensaro.TypeAll.Adadi;
            this.TIdHafari.Visible = false;
            this.TIdHafari.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdHafari.TextChanged += new System.EventHandler(this.TIdHafari_TextChanged);
            // 
            // tabItem25
            // 
            this.tabItem25.AttachedControl = this.tabControlPanel27;
            this.tabItem25.Name = "tabItem25";
            this.tabItem25.Text = "ضرایب";
            // 
            // tabItem24
            // 
            this.tabItem24.AttachedControl = this.tabControlPanel26;
            this.tabItem24.Name = "tabItem24";
            this.tabItem24.Text = "حفاری";
            // 
            // tabControlPanel30
            // 
            this.tabControlPanel30.Controls.Add(this.Dg13);
            this.tabControlPanel30.Controls.Add(this.tabControl14);
            this.tabControlPanel30.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel30.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel30.Name = "tabControlPanel30";
            this.tabControlPanel30.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel30.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel30.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel30.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel30.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel30.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel30.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel30.Style.GradientAngle = 90;
            this.tabControlPanel30.TabIndex = 13;
            this.tabControlPanel30.TabItem = this.tabItem28;
            // 
            // Dg13
            // 

            Dg13.AlternatingColors = true;
            this.Dg13.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg13_DesignTimeLayout.LayoutString = resources.GetString("Dg13_DesignTimeLayout.LayoutString");
            this.Dg13.DesignTimeLayout = Dg13_DesignTimeLayout;
            this.Dg13.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Dg13.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
            this.Dg13.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg13.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg13.GroupByBoxVisible = false;
            this.Dg13.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg13.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg13.Location = new System.Drawing.Point(1, 1);
            this.Dg13.Name = "Dg13";
            this.Dg13.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg13.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg13.ScrollBarWidth = 17;
            this.Dg13.Size = new System.Drawing.Size(1026, 457);
            this.Dg13.TabIndex = 351;
            this.Dg13.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg13.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Dg13_MouseUp);
            this.Dg13.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg13_KeyUp);
            // 
            // tabControl14
            // 

            this.tabControl14.CanReorderTabs = false;
            this.tabControl14.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl14.Controls.Add(this.tabControlPanel32);
            this.tabControl14.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl14.Location = new System.Drawing.Point(1, 458);
            this.tabControl14.Name = "tabControl14";
            this.tabControl14.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl14.SelectedTabIndex = 0;
            this.tabControl14.Size = new System.Drawing.Size(1026, 168);
            this.tabControl14.TabIndex = 350;
            this.tabControl14.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl14.Tabs.Add(this.tabItem30);
            this.tabControl14.TabsVisible = false;
            this.tabControl14.Text = "tabControl14";
            // 
            // tabControlPanel32
            // 
            this.tabControlPanel32.Controls.Add(this.TDateTa13);
            this.tabControlPanel32.Controls.Add(this.labelX86);
            this.tabControlPanel32.Controls.Add(this.labelX87);
            this.tabControlPanel32.Controls.Add(this.TDateAs13);
            this.tabControlPanel32.Controls.Add(this.TZarib13);
            this.tabControlPanel32.Controls.Add(this.labelX88);
            this.tabControlPanel32.Controls.Add(this.TSharh13);
            this.tabControlPanel32.Controls.Add(this.labelX89);
            this.tabControlPanel32.Controls.Add(this.TId13);
            this.tabControlPanel32.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel32.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel32.Name = "tabControlPanel32";
            this.tabControlPanel32.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel32.Size = new System.Drawing.Size(1026, 142);
            this.tabControlPanel32.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel32.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel32.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel32.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel32.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel32.Style.GradientAngle = 90;
            this.tabControlPanel32.TabIndex = 1;
            this.tabControlPanel32.TabItem = this.tabItem30;
            // 
            // TDateTa13
            // 
            this.TDateTa13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTa13.BackColor = System.Drawing.Color.White;
            this.TDateTa13.Border.Class = "TextBoxBorder";
            this.TDateTa13.Enabled = false;
            this.TDateTa13.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateTa13.Location = new System.Drawing.Point(482, 61);
            this.TDateTa13.MaxLength = 10;
            this.TDateTa13.Name = "TDateTa13";
            this.TDateTa13.NoeEjbariAll = fensaro.NoeEjbariAll.AlphaNumeric;
            this.TDateTa13.Size = new System.Drawing.Size(78, 20);
            this.TDateTa13.TabIndex = 358;
            this.TDateTa13.TypeAll = fensaro.TypeAll.miladi;
            this.TDateTa13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX86
            // 
            this.labelX86.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX86.AutoSize = true;
            this.labelX86.BackColor = System.Drawing.Color.Transparent;
            this.labelX86.Location = new System.Drawing.Point(566, 63);
            this.labelX86.Name = "labelX86";
            this.labelX86.Size = new System.Drawing.Size(52, 15);
            this.labelX86.TabIndex = 354;
            this.labelX86.Text = "تاریخ اجرا تا";
            // 
            // labelX87
            // 
            this.labelX87.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX87.AutoSize = true;
            this.labelX87.BackColor = System.Drawing.Color.Transparent;
            this.labelX87.Location = new System.Drawing.Point(772, 63);
            this.labelX87.Name = "labelX87";
            this.labelX87.Size = new System.Drawing.Size(53, 15);
            this.labelX87.TabIndex = 353;
            this.labelX87.Text = "تاریخ اجرا از";
            // 
            // TDateAs13
            // 
            this.TDateAs13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAs13.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateAs13.Border.Class = "TextBoxBorder";
            this.TDateAs13.Enabled = false;
            this.TDateAs13.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAs13.Location = new System.Drawing.Point(688, 61);
            this.TDateAs13.MaxLength = 10;
            this.TDateAs13.Name = "TDateAs13";
            this.TDateAs13.NoeEjbariAll = fensaro.NoeEjbariAll.NumbericEn;
            this.TDateAs13.Size = new System.Drawing.Size(78, 20);
            this.TDateAs13.TabIndex = 357;
            this.TDateAs13.TypeAll = fensaro.TypeAll.miladi;
            this.TDateAs13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TZarib13
            // 
            this.TZarib13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TZarib13.BackColor = System.Drawing.Color.LemonChiffon;
            this.TZarib13.Border.Class = "TextBoxBorder";
            this.TZarib13.Enabled = false;
            this.TZarib13.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TZarib13.Location = new System.Drawing.Point(201, 61);
            this.TZarib13.MaxLength = 15;
            this.TZarib13.Name = "TZarib13";
            this.TZarib13.NoeEjbariAll = fensaro.NoeEjbariAll.NumbericEn;
            this.TZarib13.Size = new System.Drawing.Size(124, 20);
            this.TZarib13.TabIndex = 359;
            this.TZarib13.TypeAll = fensaro.TypeAll.None;
            this.TZarib13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TZarib13.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TZarib13_KeyPress);
            // 
            // labelX88
            // 
            this.labelX88.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX88.AutoSize = true;
            this.labelX88.BackColor = System.Drawing.Color.Transparent;
            this.labelX88.Location = new System.Drawing.Point(331, 63);
            this.labelX88.Name = "labelX88";
            this.labelX88.Size = new System.Drawing.Size(28, 15);
            this.labelX88.TabIndex = 350;
            this.labelX88.Text = "ضریب";
            // 
            // TSharh13
            // 
            this.TSharh13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh13.BackColor = System.Drawing.Color.White;
            this.TSharh13.Border.Class = "TextBoxBorder";
            this.TSharh13.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharh13.Location = new System.Drawing.Point(201, 88);
            this.TSharh13.MaxLength = 150;
            this.TSharh13.Name = "TSharh13";
            this.TSharh13.NoeEjbariAll = fensaro.NoeEjbariAll.AlphaNumeric;
            this.TSharh13.Size = new System.Drawing.Size(565, 20);
            this.TSharh13.TabIndex = 360;
            this.TSharh13.TypeAll = fensaro.TypeAll.None;
            this.TSharh13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharh13.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh13_KeyDown);
            // 
            // labelX89
            // 
            this.labelX89.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX89.AutoSize = true;
            this.labelX89.BackColor = System.Drawing.Color.Transparent;
            this.labelX89.Location = new System.Drawing.Point(801, 88);
            this.labelX89.Name = "labelX89";
            this.labelX89.Size = new System.Drawing.Size(24, 15);
            this.labelX89.TabIndex = 348;
            this.labelX89.Text = "شرح";
            // 
            // TId13
            // 
            this.TId13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId13.BackColor = System.Drawing.Color.White;
            this.TId13.Border.Class = "TextBoxBorder";
            this.TId13.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId13.Location = new System.Drawing.Point(974, 4);
            this.TId13.MaxLength = 10;
            this.TId13.Name = "TId13";
            this.TId13.NoeEjbariAll = fensaro.NoeEjbariAll.AlphaNumeric;
            this.TId13.Size = new System.Drawing.Size(48, 20);
            this.TId13.TabIndex = 271;
            this.TId13.TypeAll = fensaro.TypeAll.Adadi;
            this.TId13.Visible = false;
            this.TId13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId13.TextChanged += new System.EventHandler(this.TId13_TextChanged);
            // 
            // tabItem30
            // 
            this.tabItem30.AttachedControl = this.tabControlPanel32;
            this.tabItem30.Name = "tabItem30";
            this.tabItem30.Text = "ضرایب";
            // 
            // tabItem28
            // 
            this.tabItem28.AttachedControl = this.tabControlPanel30;
            this.tabItem28.Name = "tabItem28";
            this.tabItem28.Text = "عوارض فعالیت های فصلی و دائم";
            // 
            // tabControlPanel5
            // 
            this.tabControlPanel5.Controls.Add(this.DgDaftarche);
            this.tabControlPanel5.Controls.Add(this.tabControl4);
            this.tabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel5.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel5.Name = "tabControlPanel5";
            this.tabControlPanel5.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel5.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel5.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel5.Style.GradientAngle = 90;
            this.tabControlPanel5.TabIndex = 1;
            this.tabControlPanel5.TabItem = this.tabItem5;
            // 
            // DgDaftarche
            // 

            DgDaftarche.AlternatingColors = true;

            this.DgDaftarche.BackColor = System.Drawing.Color.WhiteSmoke;
            DgDaftarche_DesignTimeLayout.LayoutString = resources.GetString("DgDaftarche_DesignTimeLayout.LayoutString");
            this.DgDaftarche.DesignTimeLayout = DgDaftarche_DesignTimeLayout;
            this.DgDaftarche.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgDaftarche.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
            this.DgDaftarche.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.DgDaftarche.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgDaftarche.Font = new System.Drawing.Font("Tahoma", 8F);
            this.DgDaftarche.GroupByBoxVisible = false;
            this.DgDaftarche.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgDaftarche.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgDaftarche.Location = new System.Drawing.Point(1, 1);
            this.DgDaftarche.Name = "DgDaftarche";
            this.DgDaftarche.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgDaftarche.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgDaftarche.ScrollBarWidth = 17;
            this.DgDaftarche.Size = new System.Drawing.Size(1026, 472);
            this.DgDaftarche.TabIndex = 193;
            this.DgDaftarche.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgDaftarche.MouseDown += new System.Windows.Forms.MouseEventHandler(this.DgDaftarche_MouseDown);
            this.DgDaftarche.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgDaftarche_KeyUp);
            this.DgDaftarche.FormattingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.DgDaftarche_FormattingRow);
            // 
            // tabControl4
            // 

            this.tabControl4.CanReorderTabs = true;
            this.tabControl4.Controls.Add(this.tabControlPanel6);
            this.tabControl4.Controls.Add(this.tabControlPanel2);
            this.tabControl4.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl4.Location = new System.Drawing.Point(1, 473);
            this.tabControl4.Name = "tabControl4";
            this.tabControl4.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F);
            this.tabControl4.SelectedTabIndex = 0;
            this.tabControl4.Size = new System.Drawing.Size(1026, 153);
            this.tabControl4.TabIndex = 198;
            this.tabControl4.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl4.Tabs.Add(this.tabItem6);
            this.tabControl4.Tabs.Add(this.tabItem2);
            this.tabControl4.TabsVisible = false;
            this.tabControl4.Text = "tabControl4";
            // 
            // tabControlPanel6
            // 
            this.tabControlPanel6.Controls.Add(this.labelX100);
            this.tabControlPanel6.Controls.Add(this.comboAV);
            this.tabControlPanel6.Controls.Add(this.labelX5);
            this.tabControlPanel6.Controls.Add(this.Co2);
            this.tabControlPanel6.Controls.Add(this.TIdD);
            this.tabControlPanel6.Controls.Add(this.labelX2);
            this.tabControlPanel6.Controls.Add(this.TTaMetrajh);
            this.tabControlPanel6.Controls.Add(this.labelX8);
            this.tabControlPanel6.Controls.Add(this.TAzMetrajh);
            this.tabControlPanel6.Controls.Add(this.labelX7);
            this.tabControlPanel6.Controls.Add(this.TSharhlist);
            this.tabControlPanel6.Controls.Add(this.labelX4);
            this.tabControlPanel6.Controls.Add(this.TDarsad);
            this.tabControlPanel6.Controls.Add(this.labelX6);
            this.tabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel6.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel6.Name = "tabControlPanel6";
            this.tabControlPanel6.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel6.Size = new System.Drawing.Size(1026, 127);
            this.tabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel6.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel6.Style.GradientAngle = 90;
            this.tabControlPanel6.TabIndex = 1;
            this.tabControlPanel6.TabItem = this.tabItem6;
            // 
            // labelX100
            // 
            this.labelX100.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX100.AutoSize = true;
            this.labelX100.BackColor = System.Drawing.Color.Transparent;
            this.labelX100.Location = new System.Drawing.Point(710, 30);
            this.labelX100.Name = "labelX100";
            this.labelX100.Size = new System.Drawing.Size(50, 15);
            this.labelX100.TabIndex = 236;
            this.labelX100.Text = "نوع عوارض";
            this.labelX100.Visible = false;
            // 
            // comboAV
            // 
            this.comboAV.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboAV.DisplayMember = "Text";
            this.comboAV.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboAV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboAV.FormattingEnabled = true;
            this.comboAV.ItemHeight = 14;
            this.comboAV.Items.AddRange(new object[] {
            this.comboItem58,
            this.comboItem59,
            this.comboItem60,
            this.comboItem64,
            this.comboItem65,
            this.comboItem73});
            this.comboAV.Location = new System.Drawing.Point(357, 28);
            this.comboAV.Name = "comboAV";
            this.comboAV.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboAV.Size = new System.Drawing.Size(351, 20);
            this.comboAV.TabIndex = 235;
            this.comboAV.Visible = false;
            this.comboAV.KeyDown += new System.Windows.Forms.KeyEventHandler(this.comboAV_KeyDown);
            // 
            // comboItem58
            // 
            this.comboItem58.Text = "عوارض بر دیوارکشی از نوع بتنی تا ارتفاع 1/5 متر";
            this.comboItem58.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem58.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem59
            // 
            this.comboItem59.Text = "عوارض بر دیوار کشی از نوع بتنی با ارتفاع بیش از 1/5 متر";
            this.comboItem59.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem59.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem60
            // 
            this.comboItem60.Text = "عوارض بر دیوارکشی از نوع آجری تا ارتفاع 1/5 متر";
            this.comboItem60.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem60.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem64
            // 
            this.comboItem64.Text = "عوارض بر دیوارکشی از نوع آجری با ارتفاع بیش از 1/5 متر";
            this.comboItem64.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem64.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem65
            // 
            this.comboItem65.Text = "عوارض بر دیوار کشی از نوع فلزی، فنس و غیره تا ارتفاع 1/5 متر";
            this.comboItem65.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem65.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem73
            // 
            this.comboItem73.Text = "عوارض بر دیوار کشی از نوع فلزی ، فنس و غیره با ارتفاع بیش از 1/5 متر";
            this.comboItem73.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem73.TextLineAlignment = System.Drawing.StringAlignment.Far;

            this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(870, 29);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(51, 15);
            this.labelX5.TabIndex = 234;
            this.labelX5.Text = "گروه روستا";
            // 
            // Co2
            // 
            this.Co2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co2.DisplayMember = "Text";
            this.Co2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Co2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co2.FormattingEnabled = true;
            this.Co2.ItemHeight = 14;
            this.Co2.Items.AddRange(new object[] {
            this.comboItem1,
            this.comboItem3,
            this.comboItem4,
            this.comboItem6,
            this.comboItem7});
            this.Co2.Location = new System.Drawing.Point(772, 27);
            this.Co2.Name = "Co2";
            this.Co2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Co2.Size = new System.Drawing.Size(91, 20);
            this.Co2.TabIndex = 11;
            this.Co2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co2_KeyDown);
            // 
            // comboItem1
            // 
            this.comboItem1.Text = "الف";
            this.comboItem1.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem1.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem3
            // 
            this.comboItem3.Text = "ب";
            this.comboItem3.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem3.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem4
            // 
            this.comboItem4.Text = "ج";
            this.comboItem4.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem4.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem6
            // 
            this.comboItem6.Text = "د";
            this.comboItem6.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem6.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem7
            // 
            this.comboItem7.Text = "ه";
            this.comboItem7.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem7.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // TIdD
            // 
            this.TIdD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdD.BackColor = System.Drawing.Color.White;
            this.TIdD.Border.Class = "TextBoxBorder";
            this.TIdD.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdD.Location = new System.Drawing.Point(934, 43);
            this.TIdD.MaxLength = 10;
            this.TIdD.Name = "TIdD";
            this.TIdD.NoeEjbariAll = fensaro.NoeEjbariAll.AlphaNumeric;
            this.TIdD.Size = new System.Drawing.Size(48, 20);
            this.TIdD.TabIndex = 230;
            this.TIdD.TypeAll = fensaro.TypeAll.Adadi;
            this.TIdD.Visible = false;
            this.TIdD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdD.TextChanged += new System.EventHandler(this.TIdD_TextChanged);
            // 
            // labelX2
            // 
            this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX2.AutoSize = true;
            this.labelX2.BackColor = System.Drawing.Color.Transparent;
            this.labelX2.Location = new System.Drawing.Point(136, 29);
            this.labelX2.Name = "labelX2";
            this.labelX2.Size = new System.Drawing.Size(13, 15);
            this.labelX2.TabIndex = 221;
            this.labelX2.Text = "%";
            // 
            // TTaMetrajh
            // 
            this.TTaMetrajh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TTaMetrajh.BackColor = System.Drawing.Color.White;
            this.TTaMetrajh.Border.Class = "TextBoxBorder";
            this.TTaMetrajh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TTaMetrajh.Location = new System.Drawing.Point(136, 54);
            this.TTaMetrajh.MaxLength = 10;
            this.TTaMetrajh.Name = "TTaMetrajh";
            this.TTaMetrajh.NoeEjbariAll = fensaro.NoeEjbariAll.AlphaNumeric;
            this.TTaMetrajh.Size = new System.Drawing.Size(137, 20);
            this.TTaMetrajh.TabIndex = 14;
            this.TTaMetrajh.TypeAll = fensaro.TypeAll.miladi;
            this.TTaMetrajh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TTaMetrajh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TTaMetrajh_KeyDown);
            this.TTaMetrajh.TextChanged += new System.EventHandler(this.TTaMetrajh_TextChanged);
            // 
            // labelX8
            // 
            this.labelX8.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.Location = new System.Drawing.Point(279, 55);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new System.Drawing.Size(52, 15);
            this.labelX8.TabIndex = 219;
            this.labelX8.Text = "تاریخ اجرا تا";
            // 
            // TAzMetrajh
            // 
            this.TAzMetrajh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAzMetrajh.BackColor = System.Drawing.Color.LemonChiffon;
            this.TAzMetrajh.Border.Class = "TextBoxBorder";
            this.TAzMetrajh.Enabled = false;
            this.TAzMetrajh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TAzMetrajh.Location = new System.Drawing.Point(727, 53);
            this.TAzMetrajh.MaxLength = 10;
            this.TAzMetrajh.Name = "TAzMetrajh";
            this.TAzMetrajh.NoeEjbariAll = fensaro.NoeEjbariAll.NumbericEn;
            this.TAzMetrajh.Size = new System.Drawing.Size(137, 20);
            this.TAzMetrajh.TabIndex = 13;
            this.TAzMetrajh.TypeAll = fensaro.TypeAll.miladi;
            this.TAzMetrajh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TAzMetrajh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TAzMetrajh_KeyDown);
            // 
            // labelX7
            // 
            this.labelX7.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(866, 54);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(59, 15);
            this.labelX7.TabIndex = 217;
            this.labelX7.Text = "تاریخ اجرا از ";
            // 
            // TSharhlist
            // 
            this.TSharhlist.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhlist.BackColor = System.Drawing.Color.White;
            this.TSharhlist.Border.Class = "TextBoxBorder";
            this.TSharhlist.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhlist.Location = new System.Drawing.Point(136, 79);
            this.TSharhlist.MaxLength = 200;
            this.TSharhlist.Name = "TSharhlist";
            this.TSharhlist.NoeEjbariAll = fensaro.NoeEjbariAll.AlphaNumeric;
            this.TSharhlist.Size = new System.Drawing.Size(728, 20);
            this.TSharhlist.TabIndex = 15;
            this.TSharhlist.TypeAll = fensaro.TypeAll.None;
            this.TSharhlist.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhlist.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharhlist_KeyDown);
            // 
            // labelX4
            // 
            this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(877, 80);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(24, 15);
            this.labelX4.TabIndex = 215;
            this.labelX4.Text = "شرح";
            // 
            // TDarsad
            // 
            this.TDarsad.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDarsad.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDarsad.Border.Class = "TextBoxBorder";
            this.TDarsad.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDarsad.Location = new System.Drawing.Point(153, 28);
            this.TDarsad.MaxLength = 3;
            this.TDarsad.Name = "TDarsad";
            this.TDarsad.NoeEjbariAll = fensaro.NoeEjbariAll.NumbericEn;
            this.TDarsad.ShortcutsEnabled = false;
            this.TDarsad.Size = new System.Drawing.Size(120, 20);
            this.TDarsad.TabIndex = 12;
            this.TDarsad.TypeAll = fensaro.TypeAll.None;
            this.TDarsad.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDarsad.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TDarsad_KeyDown);
            this.TDarsad.Leave += new System.EventHandler(this.TDarsad_Leave);
            this.TDarsad.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TDarsad_KeyPress);
            // 
            // labelX6
            // 
            this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(279, 29);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(35, 15);
            this.labelX6.TabIndex = 209;
            this.labelX6.Text = "درصد B";
            // 
            // tabItem6
            // 
            this.tabItem6.AttachedControl = this.tabControlPanel6;
            this.tabItem6.Name = "tabItem6";
            this.tabItem6.Text = "ضرایب";

            this.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel2.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel2.Name = "tabControlPanel2";
            this.tabControlPanel2.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel2.Size = new System.Drawing.Size(1026, 127);
            this.tabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel2.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel2.Style.GradientAngle = 90;
            this.tabControlPanel2.TabIndex = 2;
            this.tabControlPanel2.TabItem = this.tabItem2;
            //tabItem2

            this.tabItem2.AttachedControl = this.tabControlPanel2;
            this.tabItem2.Name = "tabItem2";
            this.tabItem2.Text = "tabItem2";
            this.tabItem2.Visible = false;

            this.tabItem5.AttachedControl = this.tabControlPanel5;
            this.tabItem5.Name = "tabItem5";
            this.tabItem5.Text = "ضرایب ";
            this.tabItem5.Visible = false;
            // 
            // tabControlPanel4
            // 
            this.tabControlPanel4.Controls.Add(this.tabControl1);
            this.tabControlPanel4.Controls.Add(this.DgDarsadParvane);
            this.tabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel4.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel4.Name = "tabControlPanel4";
            this.tabControlPanel4.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel4.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel4.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel4.Style.GradientAngle = 90;
            this.tabControlPanel4.TabIndex = 2;
            this.tabControlPanel4.TabItem = this.tabItem4;
            // 
            // tabControl1
            // 

            this.tabControl1.CanReorderTabs = false;
            this.tabControl1.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl1.Controls.Add(this.tabControlPanel7);
            this.tabControl1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl1.Location = new System.Drawing.Point(1, 458);
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl1.SelectedTabIndex = 0;
            this.tabControl1.Size = new System.Drawing.Size(1026, 168);
            this.tabControl1.TabIndex = 271;
            this.tabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl1.Tabs.Add(this.tabItem7);
            this.tabControl1.TabsVisible = false;
            this.tabControl1.Text = "tabControl1";
            // 
            // tabControlPanel7
            // 
            this.tabControlPanel7.Controls.Add(this.ZPSH);
            this.tabControlPanel7.Controls.Add(this.labelX63);
            this.tabControlPanel7.Controls.Add(this.ZPBH);
            this.tabControlPanel7.Controls.Add(this.labelX64);
            this.tabControlPanel7.Controls.Add(this.TIdDP);
            this.tabControlPanel7.Controls.Add(this.Zavabet);
            this.tabControlPanel7.Controls.Add(this.ZPS);
            this.tabControlPanel7.Controls.Add(this.labelX13);
            this.tabControlPanel7.Controls.Add(this.labelX22);
            this.tabControlPanel7.Controls.Add(this.labelX12);
            this.tabControlPanel7.Controls.Add(this.ZPB);
            this.tabControlPanel7.Controls.Add(this.Sharh);
            this.tabControlPanel7.Controls.Add(this.labelX19);
            this.tabControlPanel7.Controls.Add(this.labelX11);
            this.tabControlPanel7.Controls.Add(this.ZTD);
            this.tabControlPanel7.Controls.Add(this.DateAs);
            this.tabControlPanel7.Controls.Add(this.labelX20);
            this.tabControlPanel7.Controls.Add(this.GrohRosta);
            this.tabControlPanel7.Controls.Add(this.ZTA);
            this.tabControlPanel7.Controls.Add(this.labelX14);
            this.tabControlPanel7.Controls.Add(this.labelX10);
            this.tabControlPanel7.Controls.Add(this.Karbari);
            this.tabControlPanel7.Controls.Add(this.ZTH);
            this.tabControlPanel7.Controls.Add(this.labelX16);
            this.tabControlPanel7.Controls.Add(this.DateTa);
            this.tabControlPanel7.Controls.Add(this.labelX17);
            this.tabControlPanel7.Controls.Add(this.labelX18);
        }
    }
}
