/*
 * Sets layout, item lists, input limits and event handlers for part of the form's controls,
 * including a grid whose saved layout is read from the form's resources.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using System.Threading;
using BarcodeLib;
using System.Drawing.Drawing2D;
using System.Security.Cryptography.X509Certificates;
using System.Drawing.Printing;
using System.Net.Mail;
using Janus.Windows.GridEX;
using Timer = System.Windows.Forms.Timer;

namespace Bravara
{
   public partial class Frm_AR_MohasebeFardi : Form
   {
       /// <summary>
       /// Every referenced control field must already be created before this runs, because it only
       /// sets their properties and subscribes handlers.
       /// </summary>
       private void InitializeComponentPart8()
       {
          System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
          Janus.Windows.GridEX.GridEXLayout Dg18_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
          this.labelX320.TabIndex = 10000141;
          this.labelX320.Text = "*";
          this.comboTakhfif.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.comboTakhfif.DisplayMember = "Text";
          this.comboTakhfif.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
          this.comboTakhfif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
          this.comboTakhfif.FormattingEnabled = true;
          this.comboTakhfif.ItemHeight = 14;
          this.comboTakhfif.Items.AddRange(new object[] {
            this.comboItem222,
            this.comboItem223,
            this.comboItem224,
            this.comboItem225});
          this.comboTakhfif.Location = new System.Drawing.Point(568, 101);
          this.comboTakhfif.Name = "comboTakhfif";
          this.comboTakhfif.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
          this.comboTakhfif.Size = new System.Drawing.Size(125, 20);
          this.comboTakhfif.TabIndex = 10;
          this.comboTakhfif.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif_SelectedIndexChanged);
          // 
          // comboItem222
          // 
          this.comboItem222.Text = "افراد بهزیستی";
          this.comboItem222.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem222.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem223
          // 
          this.comboItem223.Text = "کمیته امداد";
          this.comboItem223.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem223.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem224
          // 
          this.comboItem224.Text = "مجوز شورا";
          this.comboItem224.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem224.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem225
          // 
          this.comboItem225.Text = "ندارد";
          this.comboItem225.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem225.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // labelX294
          // 
          this.labelX294.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX294.AutoSize = true;
          this.labelX294.BackColor = System.Drawing.Color.Transparent;
          this.labelX294.Location = new System.Drawing.Point(694, 104);
          this.labelX294.Name = "labelX294";
          this.labelX294.Size = new System.Drawing.Size(63, 15);
          this.labelX294.TabIndex = 10000140;
          this.labelX294.Text = "شرایط تخفیف";
          // 
          // buttonX4
          // 
          this.buttonX4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
          this.buttonX4.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.buttonX4.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
          this.buttonX4.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
          this.buttonX4.Image = ((System.Drawing.Image)(resources.GetObject("buttonX4.Image")));
          this.buttonX4.ImageFixedSize = new System.Drawing.Size(16, 16);
          this.buttonX4.Location = new System.Drawing.Point(94, 72);
          this.buttonX4.Name = "buttonX4";
          this.buttonX4.Size = new System.Drawing.Size(90, 24);
          this.buttonX4.TabIndex = 10000018;
          this.buttonX4.Text = "حذف محاسبه";
          this.buttonX4.Click += new System.EventHandler(this.buttonX4_Click);
          // 
          // labelX99
          // 
          this.labelX99.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX99.AutoSize = true;
          this.labelX99.BackColor = System.Drawing.Color.Transparent;
          this.labelX99.Location = new System.Drawing.Point(688, 48);
          this.labelX99.Name = "labelX99";
          this.labelX99.Size = new System.Drawing.Size(50, 15);
          this.labelX99.TabIndex = 10000017;
          this.labelX99.Text = "نوع عوارض";
          this.labelX99.Visible = false;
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
            this.comboItem97,
            this.comboItem98,
            this.comboItem99,
            this.comboItem133,
            this.comboItem134,
            this.comboItem135});
          this.comboAV.Location = new System.Drawing.Point(301, 46);
          this.comboAV.Name = "comboAV";
          this.comboAV.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
          this.comboAV.Size = new System.Drawing.Size(376, 20);
          this.comboAV.TabIndex = 5;
          this.comboAV.Visible = false;
          this.comboAV.SelectedIndexChanged += new System.EventHandler(this.comboAV_SelectedIndexChanged);
          this.comboAV.KeyDown += new System.Windows.Forms.KeyEventHandler(this.comboAV_KeyDown);
          // 
          // comboItem97
          // 
          this.comboItem97.Text = "عوارض بر دیوارکشی از نوع بتنی تا ارتفاع 1/5 متر";
          this.comboItem97.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem97.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem98
          // 
          this.comboItem98.Text = "عوارض بر دیوار کشی از نوع بتنی با ارتفاع بیش از 1/5 متر";
          this.comboItem98.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem98.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem99
          // 
          this.comboItem99.Text = "عوارض بر دیوارکشی از نوع آجری تا ارتفاع 1/5 متر";
          this.comboItem99.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem99.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem133
          // 
          this.comboItem133.Text = "عوارض بر دیوارکشی از نوع آجری با ارتفاع بیش از 1/5 متر";
          this.comboItem133.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem133.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem134
          // 
          this.comboItem134.Text = "عوارض بر دیوار کشی از نوع فلزی، فنس و غیره تا ارتفاع 1/5 متر";
          this.comboItem134.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem134.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem135
          // 
          this.comboItem135.Text = "عوارض بر دیوار کشی از نوع فلزی ، فنس و غیره با ارتفاع بیش از 1/5 متر";
          this.comboItem135.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem135.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // TId
          // 
          this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TId.BackColor = System.Drawing.Color.White;
          this.TId.Border.Class = "TextBoxBorder";
          this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TId.Location = new System.Drawing.Point(335, 71);
          this.TId.MaxLength = 9;
          this.TId.Name = "TId";
          this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.لاتین_بزرگ_و_کوچک;
          this.TId.ShortcutsEnabled = false;
          this.TId.Size = new System.Drawing.Size(47, 20);
          this.TId.TabIndex = 1;
          this.TId.TypeAll = fensaro.TypeAll.عدد;
          this.TId.Visible = false;
          this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
          // 
          // ChSaken
          // 
          this.ChSaken.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.ChSaken.AutoSize = true;
          this.ChSaken.BackColor = System.Drawing.Color.Transparent;
          this.ChSaken.Location = new System.Drawing.Point(853, 76);
          this.ChSaken.Name = "ChSaken";
          this.ChSaken.Size = new System.Drawing.Size(97, 17);
          this.ChSaken.TabIndex = 7;
          this.ChSaken.Text = "محاسبه دستی";
          this.ChSaken.UseVisualStyleBackColor = false;
          this.ChSaken.Click += new System.EventHandler(this.ChSaken_Click);
          this.ChSaken.KeyUp += new System.Windows.Forms.KeyEventHandler(this.ChSaken_KeyUp);
          this.ChSaken.KeyDown += new System.Windows.Forms.KeyEventHandler(this.ChSaken_KeyDown);
          // 
          // TMabkol
          // 
          this.TMabkol.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TMabkol.BackColor = System.Drawing.Color.White;
          this.TMabkol.Border.Class = "TextBoxBorder";
          this.TMabkol.Enabled = false;
          this.TMabkol.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TMabkol.Location = new System.Drawing.Point(6, 101);
          this.TMabkol.MaxLength = 15;
          this.TMabkol.Name = "TMabkol";
          this.TMabkol.NoeEjbariAll = fensaro.NoeEjbariAll.لاتین_بزرگ_و_کوچک;
          this.TMabkol.Size = new System.Drawing.Size(178, 20);
          this.TMabkol.TabIndex = 0;
          this.TMabkol.TypeAll = fensaro.TypeAll.رقم;
          this.TMabkol.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          // 
          // labelX8
          // 
          this.labelX8.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX8.AutoSize = true;
          this.labelX8.BackColor = System.Drawing.Color.Transparent;
          this.labelX8.Location = new System.Drawing.Point(190, 102);
          this.labelX8.Name = "labelX8";
          this.labelX8.Size = new System.Drawing.Size(84, 15);
          this.labelX8.TabIndex = 10000015;
          this.labelX8.Text = "مبلغ پس از تخفیف";
          // 
          // TMT
          // 
          this.TMT.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TMT.BackColor = System.Drawing.Color.White;
          this.TMT.Border.Class = "TextBoxBorder";
          this.TMT.Enabled = false;
          this.TMT.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TMT.Location = new System.Drawing.Point(288, 101);
          this.TMT.MaxLength = 15;
          this.TMT.Name = "TMT";
          this.TMT.NoeEjbariAll = fensaro.NoeEjbariAll.لاتین_بزرگ_و_کوچک;
          this.TMT.Size = new System.Drawing.Size(171, 20);
          this.TMT.TabIndex = 12;
          this.TMT.TypeAll = fensaro.TypeAll.رقم;
          this.TMT.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          this.TMT.WatermarkText = "مبلغ";
          this.TMT.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TMT_KeyDown);
          this.TMT.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMT_KeyPress);
          this.TMT.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMT_KeyUp);
          this.TMT.TextChanged += new System.EventHandler(this.TMT_TextChanged);
          // 
          // TDT
          // 
          this.TDT.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TDT.BackColor = System.Drawing.Color.White;
          this.TDT.Border.Class = "TextBoxBorder";
          this.TDT.Enabled = false;
          this.TDT.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TDT.Location = new System.Drawing.Point(458, 101);
          this.TDT.MaxLength = 5;
          this.TDT.Name = "TDT";
          this.TDT.NoeEjbariAll = fensaro.NoeEjbariAll.لاتین_بزرگ_و_کوچک;
          this.TDT.Size = new System.Drawing.Size(53, 20);
          this.TDT.TabIndex = 11;
          this.TDT.TypeAll = fensaro.TypeAll.انگلیسی_و_فارسی_با_فاصله;
          this.TDT.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          this.TDT.WatermarkText = "درصد";
          this.TDT.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TDT_KeyDown);
          this.TDT.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TDT_KeyPress);
          this.TDT.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TDT_KeyUp);
          // 
          // labelX7
          // 
          this.labelX7.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX7.AutoSize = true;
          this.labelX7.BackColor = System.Drawing.Color.Transparent;
          this.labelX7.Location = new System.Drawing.Point(517, 102);
          this.labelX7.Name = "labelX7";
          this.labelX7.Size = new System.Drawing.Size(32, 15);
          this.labelX7.TabIndex = 10000013;
          this.labelX7.Text = "تخفیف";
          // 
          // TMabAvarez
          // 
          this.TMabAvarez.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TMabAvarez.BackColor = System.Drawing.Color.White;
          this.TMabAvarez.Border.Class = "TextBoxBorder";
          this.TMabAvarez.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TMabAvarez.Location = new System.Drawing.Point(773, 101);
          this.TMabAvarez.MaxLength = 15;
          this.TMabAvarez.Name = "TMabAvarez";
          this.TMabAvarez.NoeEjbariAll = fensaro.NoeEjbariAll.لاتین_بزرگ_و_کوچک;
          this.TMabAvarez.Size = new System.Drawing.Size(178, 20);
          this.TMabAvarez.TabIndex = 9;
          this.TMabAvarez.TypeAll = fensaro.TypeAll.رقم;
          this.TMabAvarez.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          this.TMabAvarez.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TMabAvarez_KeyDown);
          this.TMabAvarez.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMabAvarez_KeyPress);
          // 
          // labelX5
          // 
          this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX5.AutoSize = true;
          this.labelX5.BackColor = System.Drawing.Color.Transparent;
          this.labelX5.Location = new System.Drawing.Point(955, 102);
          this.labelX5.Name = "labelX5";
          this.labelX5.Size = new System.Drawing.Size(55, 15);
          this.labelX5.TabIndex = 10000011;
          this.labelX5.Text = "مبلغ عوارض";
          // 
          // TDate
          // 
          this.TDate.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TDate.BackColor = System.Drawing.Color.LemonChiffon;
          this.TDate.Border.Class = "TextBoxBorder";
          this.TDate.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TDate.Location = new System.Drawing.Point(6, 45);
          this.TDate.MaxLength = 10;
          this.TDate.Name = "TDate";
          this.TDate.NoeEjbariAll = fensaro.NoeEjbariAll.تاریخ_و_زمان;
          this.TDate.Size = new System.Drawing.Size(178, 20);
          this.TDate.TabIndex = 6;
          this.TDate.TypeAll = fensaro.TypeAll.زمان;
          this.TDate.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          // 
          // labelX6
          // 
          this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX6.AutoSize = true;
          this.labelX6.BackColor = System.Drawing.Color.Transparent;
          this.labelX6.Location = new System.Drawing.Point(190, 48);
          this.labelX6.Name = "labelX6";
          this.labelX6.Size = new System.Drawing.Size(62, 15);
          this.labelX6.TabIndex = 10000009;
          this.labelX6.Text = "تاریخ محاسبه";
          // 
          // TSharh
          // 
          this.TSharh.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TSharh.BackColor = System.Drawing.Color.White;
          this.TSharh.Border.Class = "TextBoxBorder";
          this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TSharh.Location = new System.Drawing.Point(5, 129);
          this.TSharh.MaxLength = 200;
          this.TSharh.Name = "TSharh";
          this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.لاتین_بزرگ_و_کوچک;
          this.TSharh.Size = new System.Drawing.Size(945, 20);
          this.TSharh.TabIndex = 13;
          this.TSharh.TypeAll = fensaro.TypeAll.انگلیسی_و_فارسی_با_فاصله;
          this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          this.TSharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
          // 
          // TL
          // 
          this.TL.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TL.BackColor = System.Drawing.Color.LemonChiffon;
          this.TL.Border.Class = "TextBoxBorder";
          this.TL.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TL.Location = new System.Drawing.Point(773, 47);
          this.TL.MaxLength = 6;
          this.TL.Name = "TL";
          this.TL.NoeEjbariAll = fensaro.NoeEjbariAll.تاریخ_و_زمان;
          this.TL.Size = new System.Drawing.Size(178, 20);
          this.TL.TabIndex = 4;
          this.TL.TypeAll = fensaro.TypeAll.انگلیسی_و_فارسی_با_فاصله;
          this.TL.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          this.TL.Leave += new System.EventHandler(this.TL_Leave);
          this.TL.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TL_KeyPress);
          // 
          // labelX2
          // 
          this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX2.AutoSize = true;
          this.labelX2.BackColor = System.Drawing.Color.Transparent;
          this.labelX2.Location = new System.Drawing.Point(963, 50);
          this.labelX2.Name = "labelX2";
          this.labelX2.Size = new System.Drawing.Size(47, 15);
          this.labelX2.TabIndex = 10000007;
          this.labelX2.Text = "طول حصار";
          // 
          // labelX12
          // 
          this.labelX12.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX12.AutoSize = true;
          this.labelX12.BackColor = System.Drawing.Color.Transparent;
          this.labelX12.Location = new System.Drawing.Point(324, 19);
          this.labelX12.Name = "labelX12";
          this.labelX12.Size = new System.Drawing.Size(73, 15);
          this.labelX12.TabIndex = 10000005;
          this.labelX12.Text = "نوع کاربری سایر";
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
            this.comboItem9,
            this.comboItem10,
            this.comboItem11,
            this.comboItem15,
            this.comboItem16});
          this.Co2.Location = new System.Drawing.Point(6, 17);
          this.Co2.Name = "Co2";
          this.Co2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
          this.Co2.Size = new System.Drawing.Size(312, 20);
          this.Co2.TabIndex = 3;
          this.Co2.SelectedIndexChanged += new System.EventHandler(this.Co2_SelectedIndexChanged);
          this.Co2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co2_KeyDown);
          // 
          // comboItem9
          // 
          this.comboItem9.Text = "خدماتی ، آموزشی ، فرهنگی ، بهداشتی - درمانی ، تفریحی - ورزشی ، گردشگری ، هتلداری و ...";
          this.comboItem9.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem9.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem10
          // 
          this.comboItem10.Text = "صنعتی - کارگاهی ، حمل و نقل ، انبار و توقفگاه";
          this.comboItem10.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem10.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem11
          // 
          this.comboItem11.Text = "باغات ، اراضی مزروعی آبی ، دامپروری ، پرورش طیور و آبزیان ، پرورش گل و گیاه و ...";
          this.comboItem11.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem11.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem15
          // 
          this.comboItem15.Text = "اراضی مزروعی دیمی";
          this.comboItem15.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem15.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem16
          // 
          this.comboItem16.Text = "سایر";
          this.comboItem16.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem16.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // labelX4
          // 
          this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX4.AutoSize = true;
          this.labelX4.BackColor = System.Drawing.Color.Transparent;
          this.labelX4.Location = new System.Drawing.Point(985, 130);
          this.labelX4.Name = "labelX4";
          this.labelX4.Size = new System.Drawing.Size(24, 15);
          this.labelX4.TabIndex = 71;
          this.labelX4.Text = "شرح";
          // 
          // labelX11
          // 
          this.labelX11.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX11.AutoSize = true;
          this.labelX11.BackColor = System.Drawing.Color.Transparent;
          this.labelX11.Location = new System.Drawing.Point(614, 22);
          this.labelX11.Name = "labelX11";
          this.labelX11.Size = new System.Drawing.Size(49, 15);
          this.labelX11.TabIndex = 10000003;
          this.labelX11.Text = "نوع کاربری";
          // 
          // Co1
          // 
          this.Co1.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.Co1.DisplayMember = "Text";
          this.Co1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
          this.Co1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
          this.Co1.FormattingEnabled = true;
          this.Co1.ItemHeight = 14;
          this.Co1.Items.AddRange(new object[] {
            this.comboItem8,
            this.comboItem12,
            this.comboItem13,
            this.comboItem14});
          this.Co1.Location = new System.Drawing.Point(403, 18);
          this.Co1.Name = "Co1";
          this.Co1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
          this.Co1.Size = new System.Drawing.Size(200, 20);
          this.Co1.TabIndex = 2;
          this.Co1.SelectedIndexChanged += new System.EventHandler(this.Co1_SelectedIndexChanged);
          this.Co1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co1_KeyDown);
          // 
          // comboItem8
          // 
          this.comboItem8.Text = "مسکونی";
          this.comboItem8.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem8.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem12
          // 
          this.comboItem12.Text = "تجاری";
          this.comboItem12.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem12.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem13
          // 
          this.comboItem13.Text = "اداری";
          this.comboItem13.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem13.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem14
          // 
          this.comboItem14.Text = "سایر";
          this.comboItem14.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem14.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // labelX3
          // 
          this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX3.AutoSize = true;
          this.labelX3.BackColor = System.Drawing.Color.Transparent;
          this.labelX3.Location = new System.Drawing.Point(977, 23);
          this.labelX3.Name = "labelX3";
          this.labelX3.Size = new System.Drawing.Size(33, 15);
          this.labelX3.TabIndex = 69;
          this.labelX3.Text = "شخص";
          // 
          // TNameShakhash
          // 
          this.TNameShakhash.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TNameShakhash.BackColor = System.Drawing.Color.LemonChiffon;
          this.TNameShakhash.Border.Class = "TextBoxBorder";
          this.TNameShakhash.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TNameShakhash.Location = new System.Drawing.Point(677, 20);
          this.TNameShakhash.MaxLength = 150;
          this.TNameShakhash.Name = "TNameShakhash";
          this.TNameShakhash.NoeEjbariAll = fensaro.NoeEjbariAll.تاریخ_و_زمان;
          this.TNameShakhash.Size = new System.Drawing.Size(274, 20);
          this.TNameShakhash.TabIndex = 1;
          this.TNameShakhash.TypeAll = fensaro.TypeAll.انگلیسی_و_فارسی_با_فاصله;
          this.TNameShakhash.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          this.TNameShakhash.WatermarkText = "انتخاب با F1";
          this.TNameShakhash.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TLastName_KeyDown);
          this.TNameShakhash.Leave += new System.EventHandler(this.TLastName_Leave);
          this.TNameShakhash.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TLastName_KeyUp);
          // 
          // BtnMohasebe
          // 
          this.BtnMohasebe.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
          this.BtnMohasebe.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.BtnMohasebe.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
          this.BtnMohasebe.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
          this.BtnMohasebe.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe.Image")));
          this.BtnMohasebe.ImageFixedSize = new System.Drawing.Size(16, 16);
          this.BtnMohasebe.Location = new System.Drawing.Point(6, 72);
          this.BtnMohasebe.Name = "BtnMohasebe";
          this.BtnMohasebe.Size = new System.Drawing.Size(86, 24);
          this.BtnMohasebe.TabIndex = 8;
          this.BtnMohasebe.Text = "محاسبه";
          this.BtnMohasebe.Click += new System.EventHandler(this.BtnMohasebe_Click);
          // 
          // tabItem1
          // 
          this.tabItem1.AttachedControl = this.tabControlPanel1;
          this.tabItem1.Name = "tabItem1";
          this.tabItem1.Text = "مشخصات ";
          // 
          // tabItem2
          // 
          this.tabItem2.AttachedControl = this.tabControlPanel2;
          this.tabItem2.Name = "tabItem2";
          this.tabItem2.Text = "عوارض حصار کشی ";
          // 
          // tabControlPanel22
          // 
          this.tabControlPanel22.Controls.Add(this.Dg18);
          this.tabControlPanel22.Controls.Add(this.tabControl20);
          this.tabControlPanel22.Dock = System.Windows.Forms.DockStyle.Fill;
          this.tabControlPanel22.Location = new System.Drawing.Point(0, 26);
          this.tabControlPanel22.Name = "tabControlPanel22";
          this.tabControlPanel22.Padding = new System.Windows.Forms.Padding(1);
          this.tabControlPanel22.Size = new System.Drawing.Size(1020, 599);
          this.tabControlPanel22.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
          this.tabControlPanel22.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
          this.tabControlPanel22.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
          this.tabControlPanel22.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
          this.tabControlPanel22.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                      | DevComponents.DotNetBar.eBorderSide.Bottom)));
          this.tabControlPanel22.Style.GradientAngle = 90;
          this.tabControlPanel22.TabIndex = 19;
          this.tabControlPanel22.TabItem = this.tabItem22;
          // 
          // Dg18
          // 
          this.Dg18.AlternatingColors = true;
          this.Dg18.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                      | System.Windows.Forms.AnchorStyles.Left)
                      | System.Windows.Forms.AnchorStyles.Right)));
          this.Dg18.BackColor = System.Drawing.Color.WhiteSmoke;
          Dg18_DesignTimeLayout.LayoutString = resources.GetString("Dg18_DesignTimeLayout.LayoutString");
          this.Dg18.DesignTimeLayout = Dg18_DesignTimeLayout;
          this.Dg18.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
          this.Dg18.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
          this.Dg18.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
          this.Dg18.Font = new System.Drawing.Font("Tahoma", 8.25F);
          this.Dg18.GroupByBoxVisible = false;
          this.Dg18.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
          this.Dg18.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near;
          this.Dg18.Location = new System.Drawing.Point(5, 0);
          this.Dg18.Name = "Dg18";
          this.Dg18.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
          this.Dg18.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
          this.Dg18.ScrollBarWidth = 17;
          this.Dg18.Size = new System.Drawing.Size(1011, 372);
          this.Dg18.TabIndex = 209;
          this.Dg18.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
          // 
          // tabControl20
          // 
          this.tabControl20.BackColor = System.Drawing.Color.Transparent;
          this.tabControl20.CanReorderTabs = true;
          this.tabControl20.Controls.Add(this.tabControlPanel38);
          this.tabControl20.Dock = System.Windows.Forms.DockStyle.Bottom;
          this.tabControl20.Location = new System.Drawing.Point(1, 378);
          this.tabControl20.Name = "tabControl20";
          this.tabControl20.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
          this.tabControl20.SelectedTabIndex = 0;
          this.tabControl20.Size = new System.Drawing.Size(1018, 220);
          this.tabControl20.TabIndex = 194;
          this.tabControl20.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.SingleLineFit;
          this.tabControl20.Tabs.Add(this.tabItem38);
          this.tabControl20.TabsVisible = false;
          this.tabControl20.Text = "مشخصات مکان خصوصی";
          // 
          // tabControlPanel38
          // 
          this.tabControlPanel38.Controls.Add(this.labelX329);
          this.tabControlPanel38.Controls.Add(this.comboTakhfif18);
          this.tabControlPanel38.Controls.Add(this.labelX201);
          this.tabControlPanel38.Controls.Add(this.labelX106);
          this.tabControlPanel38.Controls.Add(this.Arzesh_Karshenasi);
          this.tabControlPanel38.Controls.Add(this.TId18);
          this.tabControlPanel38.Controls.Add(this.TShSabti18);
          this.tabControlPanel38.Controls.Add(this.TNameShakhash18);
          this.tabControlPanel38.Controls.Add(this.labelX283);
          this.tabControlPanel38.Controls.Add(this.TMasahatArse);
          this.tabControlPanel38.Controls.Add(this.labelX282);
          this.tabControlPanel38.Controls.Add(this.labelX250);
          this.tabControlPanel38.Controls.Add(this.Co1_18);
          this.tabControlPanel38.Controls.Add(this.labelX268);
          this.tabControlPanel38.Controls.Add(this.labelX276);
          this.tabControlPanel38.Controls.Add(this.TMT18);
          this.tabControlPanel38.Controls.Add(this.TDT18);
          this.tabControlPanel38.Controls.Add(this.labelX277);
          this.tabControlPanel38.Controls.Add(this.TMabkol18);
          this.tabControlPanel38.Controls.Add(this.labelX278);
          this.tabControlPanel38.Controls.Add(this.TMabAvarez18);
          this.tabControlPanel38.Controls.Add(this.labelX279);
          this.tabControlPanel38.Controls.Add(this.labelX280);
          this.tabControlPanel38.Controls.Add(this.TSharh18);
          this.tabControlPanel38.Controls.Add(this.labelX281);
          this.tabControlPanel38.Controls.Add(this.MohatPay18);
          this.tabControlPanel38.Controls.Add(this.ChSaken18);
          this.tabControlPanel38.Controls.Add(this.TDate18);
          this.tabControlPanel38.Controls.Add(this.BtnDel18);
          this.tabControlPanel38.Controls.Add(this.BtnMohasebe18);
          this.tabControlPanel38.Dock = System.Windows.Forms.DockStyle.Fill;
          this.tabControlPanel38.Location = new System.Drawing.Point(0, 26);
          this.tabControlPanel38.Name = "tabControlPanel38";
          this.tabControlPanel38.Padding = new System.Windows.Forms.Padding(1);
          this.tabControlPanel38.Size = new System.Drawing.Size(1018, 194);
          this.tabControlPanel38.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
          this.tabControlPanel38.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
          this.tabControlPanel38.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
          this.tabControlPanel38.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
          this.tabControlPanel38.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                      | DevComponents.DotNetBar.eBorderSide.Bottom)));
          this.tabControlPanel38.Style.GradientAngle = 90;
          this.tabControlPanel38.TabIndex = 1;
          this.tabControlPanel38.TabItem = this.tabItem38;
          // 
          // labelX329
          // 
          this.labelX329.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX329.AutoSize = true;
          this.labelX329.BackColor = System.Drawing.Color.Transparent;
          this.labelX329.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
          this.labelX329.ForeColor = System.Drawing.Color.Red;
          this.labelX329.Location = new System.Drawing.Point(397, 62);
          this.labelX329.Name = "labelX329";
          this.labelX329.Size = new System.Drawing.Size(10, 19);
          this.labelX329.TabIndex = 10000141;
          this.labelX329.Text = "*";
          // 
          // comboTakhfif18
          // 
          this.comboTakhfif18.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.comboTakhfif18.DisplayMember = "Text";
          this.comboTakhfif18.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
          this.comboTakhfif18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
          this.comboTakhfif18.FormattingEnabled = true;
          this.comboTakhfif18.ItemHeight = 14;
          this.comboTakhfif18.Items.AddRange(new object[] {
            this.comboItem174,
            this.comboItem175,
            this.comboItem176,
            this.comboItem177});
          this.comboTakhfif18.Location = new System.Drawing.Point(580, 114);
          this.comboTakhfif18.Name = "comboTakhfif18";
          this.comboTakhfif18.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
          this.comboTakhfif18.Size = new System.Drawing.Size(125, 20);
          this.comboTakhfif18.TabIndex = 11;
          this.comboTakhfif18.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif18_SelectedIndexChanged);
          // 
          // comboItem174
          // 
          this.comboItem174.Text = "افراد بهزیستی";
          this.comboItem174.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem174.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem175
          // 
          this.comboItem175.Text = "کمیته امداد";
          this.comboItem175.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem175.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem176
          // 
          this.comboItem176.Text = "مجوز شورا";
          this.comboItem176.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem176.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem177
          // 
          this.comboItem177.Text = "ندارد";
          this.comboItem177.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem177.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // labelX201
          // 
          this.labelX201.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX201.AutoSize = true;
          this.labelX201.BackColor = System.Drawing.Color.Transparent;
          this.labelX201.Location = new System.Drawing.Point(706, 117);
          this.labelX201.Name = "labelX201";
          this.labelX201.Size = new System.Drawing.Size(63, 15);
          this.labelX201.TabIndex = 10000140;
          this.labelX201.Text = "شرایط تخفیف";
          // 
          // labelX106
          // 
          this.labelX106.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX106.AutoSize = true;
          this.labelX106.BackColor = System.Drawing.Color.Transparent;
          this.labelX106.Location = new System.Drawing.Point(891, 90);
          this.labelX106.Name = "labelX106";
          this.labelX106.Size = new System.Drawing.Size(80, 15);
          this.labelX106.TabIndex = 672;
          this.labelX106.Text = "ارزش کارشناسی";
          this.labelX106.Visible = false;
          // 
          // Arzesh_Karshenasi
          // 
          this.Arzesh_Karshenasi.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.Arzesh_Karshenasi.BackColor = System.Drawing.Color.LemonChiffon;
          this.Arzesh_Karshenasi.Border.Class = "TextBoxBorder";
          this.Arzesh_Karshenasi.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.Arzesh_Karshenasi.Location = new System.Drawing.Point(775, 88);
          this.Arzesh_Karshenasi.MaxLength = 15;
          this.Arzesh_Karshenasi.Name = "Arzesh_Karshenasi";
          this.Arzesh_Karshenasi.NoeEjbariAll = fensaro.NoeEjbariAll.تاریخ_و_زمان;
          this.Arzesh_Karshenasi.Size = new System.Drawing.Size(110, 20);
          this.Arzesh_Karshenasi.TabIndex = 7;
          this.Arzesh_Karshenasi.TypeAll = fensaro.TypeAll.رقم;
          this.Arzesh_Karshenasi.Visible = false;
          this.Arzesh_Karshenasi.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          // 
          // TId18
          // 
          this.TId18.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TId18.BackColor = System.Drawing.Color.White;
          this.TId18.Border.Class = "TextBoxBorder";
          this.TId18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TId18.Location = new System.Drawing.Point(28, 54);
          this.TId18.MaxLength = 9;
          this.TId18.Name = "TId18";
          this.TId18.NoeEjbariAll = fensaro.NoeEjbariAll.لاتین_بزرگ_و_کوچک;
          this.TId18.ShortcutsEnabled = false;
          this.TId18.Size = new System.Drawing.Size(30, 20);
          this.TId18.TabIndex = 670;
          this.TId18.TypeAll = fensaro.TypeAll.عدد;
          this.TId18.Visible = false;
          this.TId18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          this.TId18.TextChanged += new System.EventHandler(this.TId18_TextChanged);
          // 
          // TShSabti18
          // 
          this.TShSabti18.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TShSabti18.BackColor = System.Drawing.Color.LemonChiffon;
          this.TShSabti18.Border.Class = "TextBoxBorder";
          this.TShSabti18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TShSabti18.Location = new System.Drawing.Point(580, 34);
          this.TShSabti18.MaxLength = 150;
          this.TShSabti18.Name = "TShSabti18";
          this.TShSabti18.NoeEjbariAll = fensaro.NoeEjbariAll.تاریخ_و_زمان;
          this.TShSabti18.ReadOnly = true;
          this.TShSabti18.Size = new System.Drawing.Size(305, 20);
          this.TShSabti18.TabIndex = 1;
          this.TShSabti18.TypeAll = fensaro.TypeAll.انگلیسی_و_فارسی_با_فاصله;
          this.TShSabti18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          this.TShSabti18.WatermarkText = "انتخاب با F1";
          // 
          // TNameShakhash18
          // 
          this.TNameShakhash18.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TNameShakhash18.BackColor = System.Drawing.Color.LemonChiffon;
          this.TNameShakhash18.Border.Class = "TextBoxBorder";
          this.TNameShakhash18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TNameShakhash18.Location = new System.Drawing.Point(84, 35);
          this.TNameShakhash18.MaxLength = 150;
          this.TNameShakhash18.Name = "TNameShakhash18";
          this.TNameShakhash18.NoeEjbariAll = fensaro.NoeEjbariAll.تاریخ_و_زمان;
          this.TNameShakhash18.ReadOnly = true;
          this.TNameShakhash18.Size = new System.Drawing.Size(313, 20);
          this.TNameShakhash18.TabIndex = 2;
          this.TNameShakhash18.TypeAll = fensaro.TypeAll.انگلیسی_و_فارسی_با_فاصله;
          this.TNameShakhash18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          this.TNameShakhash18.WatermarkText = "انتخاب با F1";
          // 
          // labelX283
          // 
          this.labelX283.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX283.AutoSize = true;
          this.labelX283.BackColor = System.Drawing.Color.Transparent;
          this.labelX283.Location = new System.Drawing.Point(179, 63);
          this.labelX283.Name = "labelX283";
          this.labelX283.Size = new System.Drawing.Size(68, 15);
          this.labelX283.TabIndex = 667;
          this.labelX283.Text = "مساحت عرصه";
          // 
          // TMasahatArse
          // 
          this.TMasahatArse.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TMasahatArse.BackColor = System.Drawing.Color.LemonChiffon;
          this.TMasahatArse.Border.Class = "TextBoxBorder";
          this.TMasahatArse.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TMasahatArse.Location = new System.Drawing.Point(84, 61);
          this.TMasahatArse.MaxLength = 10;
          this.TMasahatArse.Name = "TMasahatArse";
          this.TMasahatArse.NoeEjbariAll = fensaro.NoeEjbariAll.تاریخ_و_زمان;
          this.TMasahatArse.Size = new System.Drawing.Size(89, 20);
          this.TMasahatArse.TabIndex = 6;
          this.TMasahatArse.TypeAll = fensaro.TypeAll.انگلیسی_و_فارسی_با_فاصله;
          this.TMasahatArse.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonMatchingText;
          this.TMasahatArse.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMasahatArse_KeyPress);
          // 
          // labelX282
          // 
          this.labelX282.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX282.AutoSize = true;
          this.labelX282.BackColor = System.Drawing.Color.Transparent;
          this.labelX282.Location = new System.Drawing.Point(405, 38);
          this.labelX282.Name = "labelX282";
          this.labelX282.Size = new System.Drawing.Size(33, 15);
          this.labelX282.TabIndex = 665;
          this.labelX282.Text = "شخص";
          // 
          // labelX250
          // 
          this.labelX250.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX250.AutoSize = true;
          this.labelX250.BackColor = System.Drawing.Color.Transparent;
          this.labelX250.Location = new System.Drawing.Point(407, 62);
          this.labelX250.Name = "labelX250";
          this.labelX250.Size = new System.Drawing.Size(31, 15);
          this.labelX250.TabIndex = 663;
          this.labelX250.Text = "کاربری";
          // 
          // Co1_18
          // 
          this.Co1_18.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.Co1_18.DisplayMember = "Text";
          this.Co1_18.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
          this.Co1_18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
          this.Co1_18.FormattingEnabled = true;
          this.Co1_18.ItemHeight = 14;
          this.Co1_18.Items.AddRange(new object[] {
            this.comboItem1,
            this.comboItem2});
          this.Co1_18.Location = new System.Drawing.Point(253, 62);
          this.Co1_18.Name = "Co1_18";
          this.Co1_18.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
          this.Co1_18.Size = new System.Drawing.Size(144, 20);
          this.Co1_18.TabIndex = 5;
          this.Co1_18.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co1_18_KeyDown);
          // 
          // comboItem1
          // 
          this.comboItem1.Text = "کاربری مسکونی";
          this.comboItem1.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem1.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // comboItem2
          // 
          this.comboItem2.Text = "کاربری تجاری صنعتی";
          this.comboItem2.TextAlignment = System.Drawing.StringAlignment.Far;
          this.comboItem2.TextLineAlignment = System.Drawing.StringAlignment.Far;
          // 
          // labelX268
          // 
          this.labelX268.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX268.AutoSize = true;
          this.labelX268.BackColor = System.Drawing.Color.Transparent;
          this.labelX268.Location = new System.Drawing.Point(909, 62);
          this.labelX268.Name = "labelX268";
          this.labelX268.Size = new System.Drawing.Size(62, 15);
          this.labelX268.TabIndex = 645;
          this.labelX268.Text = "تاریخ محاسبه";
          // 
          // labelX276
          // 
          this.labelX276.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.labelX276.AutoSize = true;
          this.labelX276.BackColor = System.Drawing.Color.Transparent;
          this.labelX276.Location = new System.Drawing.Point(924, 37);
          this.labelX276.Name = "labelX276";
          this.labelX276.Size = new System.Drawing.Size(47, 15);
          this.labelX276.TabIndex = 648;
          this.labelX276.Text = "پلاک ثبتی";
          // 
          // TMT18
          // 
          this.TMT18.Anchor = System.Windows.Forms.AnchorStyles.None;
          this.TMT18.BackColor = System.Drawing.Color.White;
          this.TMT18.Border.Class = "TextBoxBorder";
          this.TMT18.Enabled = false;
          this.TMT18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
          this.TMT18.Location = new System.Drawing.Point(365, 114);
          this.TMT18.MaxLength = 15;
        }
   }
}
