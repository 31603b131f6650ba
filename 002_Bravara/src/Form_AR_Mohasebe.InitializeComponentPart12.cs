/*
 * Sets the position, text and fixed choice lists of the form's controls, links each tab panel to
 * its tab item in both directions, and loads both grids' column layouts from the form's resources.
 */
using System.Data;
using System.Net.NetworkInformation;
using System.Security.Cryptography;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.GridEX.EditControls;
using fensaro;

using Janus.Windows.UI.StatusBar;
using System.Drawing.Drawing2D;
using System.Text;
using System.Diagnostics.Eventing.Reader;
using System.Data.SqlClient;
using DevComponents.DotNetBar;
using System.Drawing.Printing;
using Newtonsoft.Json.Linq;
using Janus.Windows.UI.StatusBar;
using Janus.Windows.UI.Dock;

using System.Data.OleDb;

using Microsoft.Win32;

using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Janus.Data;
using Janus.Windows.UI.CommandBars;
using DevComponents.DotNetBar.Controls;
using Microsoft.Win32.SafeHandles;



namespace Bravara
{
    public partial class Form_AR_Mohasebe : Form
    {
        /// <summary>
        /// Assigns properties but creates no controls, so every field it touches must already be
        /// instantiated before this runs, or the first access throws.
        /// </summary>
        private void InitializeComponentPart12()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form_AR_Mohasebe));
            Janus.Windows.GridEX.GridEXLayout gridEX3_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridEX2_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.comboBoxEx4.Items.AddRange(new object[] {
            this.comboItem12,
            this.comboItem15,
            this.comboItem16});
            this.comboBoxEx4.Location = new System.Drawing.Point(38, 424);
            this.comboBoxEx4.Name = "comboBoxEx4";
            this.comboBoxEx4.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx4.Size = new System.Drawing.Size(219, 20);
            this.comboBoxEx4.TabIndex = 271;
            this.comboItem12.Text = "ندارد";
            this.comboItem12.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem12.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem15.Text = "پیش آمدگی به شارع رو باز";
            this.comboItem15.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem15.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem16.Text = "پیش آمدگی به شارع سه طرف سر پوشیده";
            this.comboItem16.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem16.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.labelX19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX19.AutoSize = true;
            this.labelX19.BackColor = System.Drawing.Color.Transparent;
            this.labelX19.Location = new System.Drawing.Point(958, 527);
            this.labelX19.Name = "labelX19";
            this.labelX19.Size = new System.Drawing.Size(24, 15);
            this.labelX19.TabIndex = 270;
            this.labelX19.Text = "شرح";
            // 
            // textboxX_fensaro15
            // 
            this.textboxX_fensaro15.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro15.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro15.Location = new System.Drawing.Point(429, 450);
            this.textboxX_fensaro15.MaxLength = 150;
            this.textboxX_fensaro15.Name = "textboxX_fensaro15";
            this.textboxX_fensaro15.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro15.TabIndex = 269;
            this.textboxX_fensaro15.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro14
            // 
            this.textboxX_fensaro14.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro14.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro14.Location = new System.Drawing.Point(429, 398);
            this.textboxX_fensaro14.MaxLength = 150;
            this.textboxX_fensaro14.Name = "textboxX_fensaro14";
            this.textboxX_fensaro14.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro14.TabIndex = 267;
            this.textboxX_fensaro14.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX17
            // 
            this.labelX17.AutoSize = true;
            this.labelX17.BackColor = System.Drawing.Color.Transparent;
            this.labelX17.Location = new System.Drawing.Point(609, 399);
            this.labelX17.Name = "labelX17";
            this.labelX17.Size = new System.Drawing.Size(78, 15);
            this.labelX17.TabIndex = 266;
            this.labelX17.Text = "مبلغ پیش آمدگی";
            // 
            // labelX15
            // 
            this.labelX15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.Location = new System.Drawing.Point(296, 374);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new System.Drawing.Size(99, 15);
            this.labelX15.TabIndex = 265;
            this.labelX15.Text = "پیش آمدگی طبقه اول";
            // 
            // comboBoxEx3
            // 
            this.comboBoxEx3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx3.DisplayMember = "Text";
            this.comboBoxEx3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx3.FormattingEnabled = true;
            this.comboBoxEx3.ItemHeight = 14;
            this.comboBoxEx3.Items.AddRange(new object[] {
            this.comboItem1,
            this.comboItem2,
            this.comboItem3});
            this.comboBoxEx3.Location = new System.Drawing.Point(38, 372);
            this.comboBoxEx3.Name = "comboBoxEx3";
            this.comboBoxEx3.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx3.Size = new System.Drawing.Size(219, 20);
            this.comboBoxEx3.TabIndex = 264;
            this.comboItem1.Text = "ندارد";
            this.comboItem1.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem1.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem2.Text = "پیش آمدگی به شارع رو باز";
            this.comboItem2.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem2.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem3.Text = "پیش آمدگی به شارع سه طرف سر پوشیده";
            this.comboItem3.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem3.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX14
            // 
            this.labelX14.AutoSize = true;
            this.labelX14.BackColor = System.Drawing.Color.Transparent;
            this.labelX14.Location = new System.Drawing.Point(883, 425);
            this.labelX14.Name = "labelX14";
            this.labelX14.Size = new System.Drawing.Size(99, 15);
            this.labelX14.TabIndex = 263;
            this.labelX14.Text = "متراژ طبقه دوم و بالاتر";
            // 
            // textboxX_fensaro13
            // 
            this.textboxX_fensaro13.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro13.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro13.Location = new System.Drawing.Point(716, 424);
            this.textboxX_fensaro13.MaxLength = 150;
            this.textboxX_fensaro13.Name = "textboxX_fensaro13";
            this.textboxX_fensaro13.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro13.TabIndex = 262;
            this.textboxX_fensaro13.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // comboBoxEx2
            // 
            this.comboBoxEx2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx2.DisplayMember = "Text";
            this.comboBoxEx2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx2.FormattingEnabled = true;
            this.comboBoxEx2.ItemHeight = 14;
            this.comboBoxEx2.Items.AddRange(new object[] {
            this.comboItem13,
            this.comboItem14});
            this.comboBoxEx2.Location = new System.Drawing.Point(38, 302);
            this.comboBoxEx2.Name = "comboBoxEx2";
            this.comboBoxEx2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx2.Size = new System.Drawing.Size(219, 20);
            this.comboBoxEx2.TabIndex = 261;
            this.comboItem13.Text = "مطابق ضوابط";
            this.comboItem13.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem13.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem14.Text = "خارج از ضوابط";
            this.comboItem14.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem14.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX16
            // 
            this.labelX16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX16.AutoSize = true;
            this.labelX16.BackColor = System.Drawing.Color.Transparent;
            this.labelX16.Location = new System.Drawing.Point(367, 302);
            this.labelX16.Name = "labelX16";
            this.labelX16.Size = new System.Drawing.Size(28, 15);
            this.labelX16.TabIndex = 260;
            this.labelX16.Text = "ضوابط";
            // 
            // comboBoxEx1
            // 
            this.comboBoxEx1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx1.DisplayMember = "Text";
            this.comboBoxEx1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx1.FormattingEnabled = true;
            this.comboBoxEx1.ItemHeight = 14;
            this.comboBoxEx1.Items.AddRange(new object[] {
            this.comboItem4,
            this.comboItem5,
            this.comboItem6,
            this.comboItem7,
            this.comboItem8,
            this.comboItem9,
            this.comboItem10,
            this.comboItem11});
            this.comboBoxEx1.Location = new System.Drawing.Point(429, 275);
            this.comboBoxEx1.Name = "comboBoxEx1";
            this.comboBoxEx1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx1.Size = new System.Drawing.Size(392, 20);
            this.comboBoxEx1.TabIndex = 259;
            this.comboItem4.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
            this.comboItem4.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem4.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem5.Text = "مجتمع مسکونی (چند واحدی)";
            this.comboItem5.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem5.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem6.Text = "تجاری، مجتمع تجاری متمرکز";
            this.comboItem6.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem6.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem7.Text = "اداری";
            this.comboItem7.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem7.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem8.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
            this.comboItem8.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem8.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem9.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
            this.comboItem9.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem9.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem10.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
            this.comboItem10.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem10.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem11.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
            this.comboItem11.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem11.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX13
            // 
            this.labelX13.AutoSize = true;
            this.labelX13.BackColor = System.Drawing.Color.Transparent;
            this.labelX13.Location = new System.Drawing.Point(836, 374);
            this.labelX13.Name = "labelX13";
            this.labelX13.Size = new System.Drawing.Size(146, 15);
            this.labelX13.TabIndex = 258;
            this.labelX13.Text = "متراژ زیر زمین ، پیلوت ، طبقه اول";
            // 
            // textboxX_fensaro12
            // 
            this.textboxX_fensaro12.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro12.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro12.Location = new System.Drawing.Point(38, 528);
            this.textboxX_fensaro12.MaxLength = 150;
            this.textboxX_fensaro12.Name = "textboxX_fensaro12";
            this.textboxX_fensaro12.Size = new System.Drawing.Size(783, 20);
            this.textboxX_fensaro12.TabIndex = 257;
            this.textboxX_fensaro12.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX12
            // 
            this.labelX12.AutoSize = true;
            this.labelX12.BackColor = System.Drawing.Color.Transparent;
            this.labelX12.Location = new System.Drawing.Point(951, 275);
            this.labelX12.Name = "labelX12";
            this.labelX12.Size = new System.Drawing.Size(31, 15);
            this.labelX12.TabIndex = 256;
            this.labelX12.Text = "کاربری";
            // 
            // textboxX_fensaro11
            // 
            this.textboxX_fensaro11.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro11.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro11.Location = new System.Drawing.Point(716, 348);
            this.textboxX_fensaro11.MaxLength = 150;
            this.textboxX_fensaro11.Name = "textboxX_fensaro11";
            this.textboxX_fensaro11.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro11.TabIndex = 255;
            this.textboxX_fensaro11.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX11
            // 
            this.labelX11.AutoSize = true;
            this.labelX11.BackColor = System.Drawing.Color.Transparent;
            this.labelX11.Location = new System.Drawing.Point(901, 348);
            this.labelX11.Name = "labelX11";
            this.labelX11.Size = new System.Drawing.Size(81, 15);
            this.labelX11.TabIndex = 254;
            this.labelX11.Text = "متراژ طبقه همکف";
            // 
            // textboxX_fensaro10
            // 
            this.textboxX_fensaro10.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro10.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro10.Location = new System.Drawing.Point(716, 450);
            this.textboxX_fensaro10.MaxLength = 150;
            this.textboxX_fensaro10.Name = "textboxX_fensaro10";
            this.textboxX_fensaro10.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro10.TabIndex = 253;
            this.textboxX_fensaro10.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX10
            // 
            this.labelX10.AutoSize = true;
            this.labelX10.BackColor = System.Drawing.Color.Transparent;
            this.labelX10.Location = new System.Drawing.Point(827, 451);
            this.labelX10.Name = "labelX10";
            this.labelX10.Size = new System.Drawing.Size(155, 15);
            this.labelX10.TabIndex = 252;
            this.labelX10.Text = "متراژ پیش آمدگی طبقه دوم و بالاتر";
            // 
            // textboxX_fensaro9
            // 
            this.textboxX_fensaro9.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro9.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro9.Location = new System.Drawing.Point(716, 372);
            this.textboxX_fensaro9.MaxLength = 150;
            this.textboxX_fensaro9.Name = "textboxX_fensaro9";
            this.textboxX_fensaro9.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro9.TabIndex = 251;
            this.textboxX_fensaro9.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX9
            // 
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(116, 275);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(50, 15);
            this.labelX9.TabIndex = 250;
            this.labelX9.Text = "تاریخ اعتبار";
            // 
            // textboxX_fensaro8
            // 
            this.textboxX_fensaro8.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro8.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro8.Location = new System.Drawing.Point(38, 274);
            this.textboxX_fensaro8.MaxLength = 150;
            this.textboxX_fensaro8.Name = "textboxX_fensaro8";
            this.textboxX_fensaro8.Size = new System.Drawing.Size(72, 20);
            this.textboxX_fensaro8.TabIndex = 249;
            this.textboxX_fensaro8.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro8.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX8
            // 
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.Location = new System.Drawing.Point(333, 275);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new System.Drawing.Size(62, 15);
            this.labelX8.TabIndex = 248;
            this.labelX8.Text = "تاریخ محاسبه";
            // 
            // textboxX_fensaro7
            // 
            this.textboxX_fensaro7.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro7.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro7.Location = new System.Drawing.Point(185, 274);
            this.textboxX_fensaro7.MaxLength = 150;
            this.textboxX_fensaro7.Name = "textboxX_fensaro7";
            this.textboxX_fensaro7.Size = new System.Drawing.Size(72, 20);
            this.textboxX_fensaro7.TabIndex = 247;
            this.textboxX_fensaro7.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX7
            // 
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(880, 250);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(102, 15);
            this.labelX7.TabIndex = 246;
            this.labelX7.Text = "شماره پلاک ثبتی ملک";
            // 
            // textboxX_fensaro6
            // 
            this.textboxX_fensaro6.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro6.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro6.Location = new System.Drawing.Point(429, 249);
            this.textboxX_fensaro6.MaxLength = 150;
            this.textboxX_fensaro6.Name = "textboxX_fensaro6";
            this.textboxX_fensaro6.Size = new System.Drawing.Size(392, 20);
            this.textboxX_fensaro6.TabIndex = 245;
            this.textboxX_fensaro6.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // tabItem3
            // 
            this.tabItem3.AttachedControl = this.tabControlPanel3;
            this.tabItem3.Name = "tabItem3";
            this.tabItem3.Text = "عوارض پروانه";
            // 
            // tabControlPanel4
            // 
            this.tabControlPanel4.Controls.Add(this.textboxX_fensaro32);
            this.tabControlPanel4.Controls.Add(this.labelX38);
            this.tabControlPanel4.Controls.Add(this.labelX37);
            this.tabControlPanel4.Controls.Add(this.textboxX_fensaro31);
            this.tabControlPanel4.Controls.Add(this.labelX36);
            this.tabControlPanel4.Controls.Add(this.textboxX_fensaro30);
            this.tabControlPanel4.Controls.Add(this.labelX35);
            this.tabControlPanel4.Controls.Add(this.textboxX_fensaro29);
            this.tabControlPanel4.Controls.Add(this.labelX34);
            this.tabControlPanel4.Controls.Add(this.textboxX_fensaro28);
            this.tabControlPanel4.Controls.Add(this.labelX33);
            this.tabControlPanel4.Controls.Add(this.comboBoxEx5);
            this.tabControlPanel4.Controls.Add(this.labelX18);
            this.tabControlPanel4.Controls.Add(this.gridEX3);
            this.tabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel4.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel4.Name = "tabControlPanel4";
            this.tabControlPanel4.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel4.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel4.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel4.Style.GradientAngle = 90;
            this.tabControlPanel4.TabIndex = 4;
            this.tabControlPanel4.TabItem = this.tabItem4;
            // 
            // textboxX_fensaro32
            // 
            this.textboxX_fensaro32.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro32.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro32.Location = new System.Drawing.Point(287, 514);
            this.textboxX_fensaro32.MaxLength = 150;
            this.textboxX_fensaro32.Name = "textboxX_fensaro32";
            this.textboxX_fensaro32.Size = new System.Drawing.Size(392, 20);
            this.textboxX_fensaro32.TabIndex = 272;
            this.textboxX_fensaro32.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro32.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX38
            // 
            this.labelX38.AutoSize = true;
            this.labelX38.BackColor = System.Drawing.Color.Transparent;
            this.labelX38.Location = new System.Drawing.Point(714, 515);
            this.labelX38.Name = "labelX38";
            this.labelX38.Size = new System.Drawing.Size(24, 15);
            this.labelX38.TabIndex = 271;
            this.labelX38.Text = "شرح";
            // 
            // labelX37
            // 
            this.labelX37.AutoSize = true;
            this.labelX37.BackColor = System.Drawing.Color.Transparent;
            this.labelX37.Location = new System.Drawing.Point(529, 489);
            this.labelX37.Name = "labelX37";
            this.labelX37.Size = new System.Drawing.Size(39, 15);
            this.labelX37.TabIndex = 270;
            this.labelX37.Text = "متر مربع";
            // 
            // textboxX_fensaro31
            // 
            this.textboxX_fensaro31.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro31.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro31.Location = new System.Drawing.Point(287, 462);
            this.textboxX_fensaro31.MaxLength = 150;
            this.textboxX_fensaro31.Name = "textboxX_fensaro31";
            this.textboxX_fensaro31.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro31.TabIndex = 269;
            this.textboxX_fensaro31.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro31.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX36
            // 
            this.labelX36.AutoSize = true;
            this.labelX36.BackColor = System.Drawing.Color.Transparent;
            this.labelX36.Location = new System.Drawing.Point(398, 463);
            this.labelX36.Name = "labelX36";
            this.labelX36.Size = new System.Drawing.Size(52, 15);
            this.labelX36.TabIndex = 268;
            this.labelX36.Text = "تاریخ اجرا تا";
            // 
            // textboxX_fensaro30
            // 
            this.textboxX_fensaro30.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro30.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro30.Location = new System.Drawing.Point(574, 462);
            this.textboxX_fensaro30.MaxLength = 150;
            this.textboxX_fensaro30.Name = "textboxX_fensaro30";
            this.textboxX_fensaro30.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro30.TabIndex = 267;
            this.textboxX_fensaro30.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro30.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX35
            // 
            this.labelX35.AutoSize = true;
            this.labelX35.BackColor = System.Drawing.Color.Transparent;
            this.labelX35.Location = new System.Drawing.Point(685, 463);
            this.labelX35.Name = "labelX35";
            this.labelX35.Size = new System.Drawing.Size(53, 15);
            this.labelX35.TabIndex = 266;
            this.labelX35.Text = "تاریخ اجرا از";
            // 
            // textboxX_fensaro29
            // 
            this.textboxX_fensaro29.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro29.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro29.Location = new System.Drawing.Point(287, 488);
            this.textboxX_fensaro29.MaxLength = 150;
            this.textboxX_fensaro29.Name = "textboxX_fensaro29";
            this.textboxX_fensaro29.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro29.TabIndex = 265;
            this.textboxX_fensaro29.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro29.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX34
            // 
            this.labelX34.AutoSize = true;
            this.labelX34.BackColor = System.Drawing.Color.Transparent;
            this.labelX34.Location = new System.Drawing.Point(428, 489);
            this.labelX34.Name = "labelX34";
            this.labelX34.Size = new System.Drawing.Size(22, 15);
            this.labelX34.TabIndex = 264;
            this.labelX34.Text = "مبلغ";
            // 
            // textboxX_fensaro28
            // 
            this.textboxX_fensaro28.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro28.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro28.Location = new System.Drawing.Point(574, 488);
            this.textboxX_fensaro28.MaxLength = 150;
            this.textboxX_fensaro28.Name = "textboxX_fensaro28";
            this.textboxX_fensaro28.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro28.TabIndex = 263;
            this.textboxX_fensaro28.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro28.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX33
            // 
            this.labelX33.AutoSize = true;
            this.labelX33.BackColor = System.Drawing.Color.Transparent;
            this.labelX33.Location = new System.Drawing.Point(689, 489);
            this.labelX33.Name = "labelX33";
            this.labelX33.Size = new System.Drawing.Size(49, 15);
            this.labelX33.TabIndex = 262;
            this.labelX33.Text = "تا مساحت";
            // 
            // comboBoxEx5
            // 
            this.comboBoxEx5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx5.DisplayMember = "Text";
            this.comboBoxEx5.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx5.FormattingEnabled = true;
            this.comboBoxEx5.ItemHeight = 14;
            this.comboBoxEx5.Items.AddRange(new object[] {
            this.comboItem17,
            this.comboItem18});
            this.comboBoxEx5.Location = new System.Drawing.Point(287, 436);
            this.comboBoxEx5.Name = "comboBoxEx5";
            this.comboBoxEx5.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx5.Size = new System.Drawing.Size(392, 20);
            this.comboBoxEx5.TabIndex = 261;
            this.comboItem17.Text = "واحد مسکونی";
            this.comboItem17.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem17.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem18.Text = "سایر واحدها";
            this.comboItem18.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem18.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX18
            // 
            this.labelX18.AutoSize = true;
            this.labelX18.BackColor = System.Drawing.Color.Transparent;
            this.labelX18.Location = new System.Drawing.Point(707, 439);
            this.labelX18.Name = "labelX18";
            this.labelX18.Size = new System.Drawing.Size(31, 15);
            this.labelX18.TabIndex = 260;
            this.labelX18.Text = "کاربری";
            // 
            // gridEX3
            // 
            this.gridEX3.AlternatingColors = true;
            this.gridEX3.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX3.ContextMenuStrip = this.ContextMenuStrip1;
            gridEX3_DesignTimeLayout.LayoutString = resources.GetString("gridEX3_DesignTimeLayout.LayoutString");
            this.gridEX3.DesignTimeLayout = gridEX3_DesignTimeLayout;
            this.gridEX3.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridEX3.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX3.GroupByBoxVisible = false;
            this.gridEX3.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX3.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX3.Location = new System.Drawing.Point(1, 4);
            this.gridEX3.Name = "gridEX3";
            this.gridEX3.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX3.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX3.ScrollBarWidth = 17;
            this.gridEX3.Size = new System.Drawing.Size(1002, 426);
            this.gridEX3.TabIndex = 178;
            this.gridEX3.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabItem4
            // 
            this.tabItem4.AttachedControl = this.tabControlPanel4;
            this.tabItem4.Name = "tabItem4";
            this.tabItem4.Text = "آتش نشانی";
            // 
            // tabControlPanel2
            // 
            this.tabControlPanel2.Controls.Add(this.gridEX2);
            this.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel2.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel2.Name = "tabControlPanel2";
            this.tabControlPanel2.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel2.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel2.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel2.Style.GradientAngle = 90;
            this.tabControlPanel2.TabIndex = 2;
            this.tabControlPanel2.TabItem = this.tabItem2;
            // 
            // gridEX2
            // 
            this.gridEX2.AlternatingColors = true;
            this.gridEX2.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX2.ContextMenuStrip = this.ContextMenuStrip1;
            gridEX2_DesignTimeLayout.LayoutString = resources.GetString("gridEX2_DesignTimeLayout.LayoutString");
            this.gridEX2.DesignTimeLayout = gridEX2_DesignTimeLayout;
            this.gridEX2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridEX2.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridEX2.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX2.GroupByBoxVisible = false;
            this.gridEX2.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX2.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX2.Location = new System.Drawing.Point(1, 1);
            this.gridEX2.Name = "gridEX2";
            this.gridEX2.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX2.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX2.ScrollBarWidth = 17;
            this.gridEX2.Size = new System.Drawing.Size(1002, 558);
            this.gridEX2.TabIndex = 177;
            this.gridEX2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabItem2
            // 
            this.tabItem2.AttachedControl = this.tabControlPanel2;
            this.tabItem2.Name = "tabItem2";
            this.tabItem2.Text = "ریز محاسبات";
            // 
            // BindingNavigator1
            // 
            this.BindingNavigator1.AddNewItem = null;
            this.BindingNavigator1.CountItem = null;
            this.BindingNavigator1.DeleteItem = null;
            this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
            this.SaveToolStripButton,
            this.toolStripButton2,
            this.toolStripButton3,
            this.ToolStripButton1,
            this.NewToolStripButton,
            this.PrintToolStripButton,
            this.BindingNavigatorSeparator1,
            this.HelpToolStripButton,
            this.toolStripSeparator});
            this.BindingNavigator1.Location = new System.Drawing.Point(0, 0);
            this.BindingNavigator1.MoveFirstItem = null;
            this.BindingNavigator1.MoveLastItem = null;
            this.BindingNavigator1.MoveNextItem = null;
            this.BindingNavigator1.MovePreviousItem = null;
            this.BindingNavigator1.Name = "BindingNavigator1";
            this.BindingNavigator1.PositionItem = null;
            this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.BindingNavigator1.Size = new System.Drawing.Size(1004, 25);
            this.BindingNavigator1.TabIndex = 34;
            this.BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // SaveToolStripButton
            // 
            this.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.SaveToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("SaveToolStripButton.Image")));
            this.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.SaveToolStripButton.Name = "SaveToolStripButton";
            this.SaveToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.SaveToolStripButton.Text = "&ثبت - F4";
            // 
            // toolStripButton2
            // 
            this.toolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton2.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButton2.Image")));
            this.toolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton2.Name = "toolStripButton2";
            this.toolStripButton2.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton2.Text = "محاسبه";
            // 
            // toolStripButton3
            // 
            this.toolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton3.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButton3.Image")));
            this.toolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton3.Name = "toolStripButton3";
            this.toolStripButton3.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton3.Text = "اصلاح - F8";
            // 
            // ToolStripButton1
            // 
            this.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ToolStripButton1.Image = ((System.Drawing.Image)(resources.GetObject("ToolStripButton1.Image")));
            this.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton1.Name = "ToolStripButton1";
            this.ToolStripButton1.Size = new System.Drawing.Size(23, 22);
            this.ToolStripButton1.Text = "&حذف - F5";
            // 
            // NewToolStripButton
            // 
            this.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.NewToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("NewToolStripButton.Image")));
            this.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.NewToolStripButton.Name = "NewToolStripButton";
            this.NewToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.NewToolStripButton.Text = "&جدید - F2";
            // 
            // PrintToolStripButton
            // 
            this.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.PrintToolStripButton.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.چاپقبضعوارضToolStripMenuItem1,
            this.چاپلیستعوارضToolStripMenuItem1});
            this.PrintToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("PrintToolStripButton.Image")));
            this.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.PrintToolStripButton.Name = "PrintToolStripButton";
            this.PrintToolStripButton.Size = new System.Drawing.Size(32, 22);
            this.PrintToolStripButton.Text = "&چاپ - F6";
            // 
            // چاپقبضعوارضToolStripMenuItem1
            // 
            this.چاپقبضعوارضToolStripMenuItem1.Name = "چاپقبضعوارضToolStripMenuItem1";
            this.چاپقبضعوارضToolStripMenuItem1.Size = new System.Drawing.Size(166, 22);
            this.چاپقبضعوارضToolStripMenuItem1.Text = "چاپ قبض گروهی";
            // 
            // چاپلیستعوارضToolStripMenuItem1
            // 
            this.چاپلیستعوارضToolStripMenuItem1.Name = "چاپلیستعوارضToolStripMenuItem1";
            this.چاپلیستعوارضToolStripMenuItem1.Size = new System.Drawing.Size(166, 22);
            this.چاپلیستعوارضToolStripMenuItem1.Text = "چاپ لیست عوارض";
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
            // tabItem23
            // 
            this.tabItem23.AttachedControl = this.tabControlPanel24;
            this.tabItem23.Name = "tabItem23";
            this.tabItem23.Text = "حفاری - نمونه";
            // 
            // tabControlPanel24
            // 
            this.tabControlPanel24.Controls.Add(this.labelX286);
            this.tabControlPanel24.Controls.Add(this.comboBoxEx27);
            this.tabControlPanel24.Controls.Add(this.labelX284);
            this.tabControlPanel24.Controls.Add(this.textboxX_fensaro272);
            this.tabControlPanel24.Controls.Add(this.labelX285);
            this.tabControlPanel24.Controls.Add(this.textboxX_fensaro273);
            this.tabControlPanel24.Controls.Add(this.labelX287);
            this.tabControlPanel24.Controls.Add(this.textboxX_fensaro274);
            this.tabControlPanel24.Controls.Add(this.textboxX_fensaro275);
            this.tabControlPanel24.Controls.Add(this.labelX289);
            this.tabControlPanel24.Controls.Add(this.textboxX_fensaro276);
            this.tabControlPanel24.Controls.Add(this.labelX290);
            this.tabControlPanel24.Controls.Add(this.textboxX_fensaro277);
            this.tabControlPanel24.Controls.Add(this.labelX291);
            this.tabControlPanel24.Controls.Add(this.labelX292);
            this.tabControlPanel24.Controls.Add(this.textboxX_fensaro278);
            this.tabControlPanel24.Controls.Add(this.labelX293);
            this.tabControlPanel24.Controls.Add(this.buttonX37);
            this.tabControlPanel24.Controls.Add(this.buttonX38);
            this.tabControlPanel24.Controls.Add(this.textboxX_fensaro279);
            this.tabControlPanel24.Controls.Add(this.checkBoxX20);
            this.tabControlPanel24.Controls.Add(this.textboxX_fensaro281);
            this.tabControlPanel24.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel24.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel24.Name = "tabControlPanel24";
            this.tabControlPanel24.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel24.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel24.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel24.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel24.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel24.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel24.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel24.Style.GradientAngle = 90;
            this.tabControlPanel24.TabIndex = 23;
            this.tabControlPanel24.TabItem = this.tabItem23;
            // 
            // labelX284
            // 
            this.labelX284.AutoSize = true;
            this.labelX284.BackColor = System.Drawing.Color.Transparent;
            this.labelX284.Location = new System.Drawing.Point(195, 451);
            this.labelX284.Name = "labelX284";
            this.labelX284.Size = new System.Drawing.Size(39, 15);
            this.labelX284.TabIndex = 643;
            this.labelX284.Text = "متر مربع";
            // 
            // textboxX_fensaro272
            // 
            this.textboxX_fensaro272.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro272.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro272.Location = new System.Drawing.Point(86, 449);
            this.textboxX_fensaro272.MaxLength = 150;
            this.textboxX_fensaro272.Name = "textboxX_fensaro272";
            this.textboxX_fensaro272.Size = new System.Drawing.Size(89, 20);
            this.textboxX_fensaro272.TabIndex = 642;
            this.textboxX_fensaro272.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro272.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX285
            // 
            this.labelX285.AutoSize = true;
            this.labelX285.BackColor = System.Drawing.Color.Transparent;
            this.labelX285.Location = new System.Drawing.Point(897, 427);
            this.labelX285.Name = "labelX285";
            this.labelX285.Size = new System.Drawing.Size(33, 15);
            this.labelX285.TabIndex = 641;
            this.labelX285.Text = "شخص";
            // 
            // textboxX_fensaro273
            // 
            this.textboxX_fensaro273.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro273.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro273.Location = new System.Drawing.Point(582, 424);
            this.textboxX_fensaro273.MaxLength = 150;
            this.textboxX_fensaro273.Name = "textboxX_fensaro273";
            this.textboxX_fensaro273.Size = new System.Drawing.Size(286, 20);
            this.textboxX_fensaro273.TabIndex = 640;
            this.textboxX_fensaro273.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro273.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX287
            // 
            this.labelX287.AutoSize = true;
            this.labelX287.BackColor = System.Drawing.Color.Transparent;
            this.labelX287.Location = new System.Drawing.Point(378, 426);
            this.labelX287.Name = "labelX287";
            this.labelX287.Size = new System.Drawing.Size(62, 15);
            this.labelX287.TabIndex = 621;
            this.labelX287.Text = "تاریخ محاسبه";
            // 
            // textboxX_fensaro274
            // 
            this.textboxX_fensaro274.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro274.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro274.Location = new System.Drawing.Point(582, 502);
            this.textboxX_fensaro274.MaxLength = 150;
            this.textboxX_fensaro274.Name = "textboxX_fensaro274";
            this.textboxX_fensaro274.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro274.TabIndex = 637;
            this.textboxX_fensaro274.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro274.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro275
            // 
            this.textboxX_fensaro275.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro275.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro275.Location = new System.Drawing.Point(686, 502);
            this.textboxX_fensaro275.MaxLength = 150;
            this.textboxX_fensaro275.Name = "textboxX_fensaro275";
            this.textboxX_fensaro275.Size = new System.Drawing.Size(42, 20);
            this.textboxX_fensaro275.TabIndex = 636;
            this.textboxX_fensaro275.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro275.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX289
            // 
            this.labelX289.AutoSize = true;
            this.labelX289.BackColor = System.Drawing.Color.Transparent;
            this.labelX289.Location = new System.Drawing.Point(356, 503);
            this.labelX289.Name = "labelX289";
            this.labelX289.Size = new System.Drawing.Size(84, 15);
            this.labelX289.TabIndex = 635;
            this.labelX289.Text = "مبلغ پس از تخفیف";
            // 
            // textboxX_fensaro276
            // 
            this.textboxX_fensaro276.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro276.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro276.Location = new System.Drawing.Point(86, 502);
            this.textboxX_fensaro276.MaxLength = 150;
            this.textboxX_fensaro276.Name = "textboxX_fensaro276";
            this.textboxX_fensaro276.Size = new System.Drawing.Size(264, 20);
            this.textboxX_fensaro276.TabIndex = 634;
            this.textboxX_fensaro276.TypeAll = fensaro.TypeAll.Text;
            this.textboxX_fensaro276.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX290
            // 
            this.labelX290.AutoSize = true;
            this.labelX290.BackColor = System.Drawing.Color.Transparent;
            this.labelX290.Location = new System.Drawing.Point(727, 504);
            this.labelX290.Name = "labelX290";
            this.labelX290.Size = new System.Drawing.Size(32, 15);
            this.labelX290.TabIndex = 633;
            this.labelX290.Text = "تخفیف";
        }
    }
}
