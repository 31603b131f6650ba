/*
 * Sets the layout, styles and event handlers for the form's grids, tabs and input fields.
 */
namespace Bravara
{
    partial class Frm_AR_MohasebeFardi : System.Windows.Forms.Form
    {
        /// <summary>
        /// Configures controls without creating them, so they must already exist.
        /// </summary>
        private void InitializeComponentPart5()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
            Janus.Windows.GridEX.GridEXLayout Dg3_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle5 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle7 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle8 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle9 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle10 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle11 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle12 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle13 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle14 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle15 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle16 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle17 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle18 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle19 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle20 = new System.Windows.Forms.DataGridViewCellStyle();
            // 
            // buttonX3
            // 
            this.buttonX3.Size = new System.Drawing.Size(100, 24);
            this.buttonX3.TabIndex = 449;
            this.buttonX3.Text = "حذف محاسبه";
            this.buttonX3.Click += new System.EventHandler(this.buttonX3_Click);
            // 
            // BtnMohasebe3
            // 
            this.BtnMohasebe3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BtnMohasebe3.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe3.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe3.Image")));
            this.BtnMohasebe3.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe3.Location = new System.Drawing.Point(9, 217);
            this.BtnMohasebe3.Name = "BtnMohasebe3";
            this.BtnMohasebe3.Size = new System.Drawing.Size(112, 24);
            this.BtnMohasebe3.TabIndex = 448;
            this.BtnMohasebe3.Text = "محاسبه";
            this.BtnMohasebe3.Click += new System.EventHandler(this.BtnMohasebe3_Click);
            // 
            // labelX41
            // 
            this.labelX41.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX41.BackColor = System.Drawing.Color.Transparent;
            this.labelX41.Image = ((System.Drawing.Image)(resources.GetObject("labelX41.Image")));
            this.labelX41.Location = new System.Drawing.Point(826, 342);
            this.labelX41.Name = "labelX41";
            this.labelX41.Size = new System.Drawing.Size(19, 21);
            this.labelX41.TabIndex = 445;
            // 
            // tabItem7
            // 
            this.tabItem7.AttachedControl = this.tabControlPanel7;
            this.tabItem7.Name = "tabItem7";
            this.tabItem7.Text = "مشخصات ";
            // 
            // Dg3
            // 
            this.Dg3.AlternatingColors = true;
            this.Dg3.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
            | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.Dg3.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg3_DesignTimeLayout.LayoutString = resources.GetString("Dg3_DesignTimeLayout.LayoutString");
            this.Dg3.DesignTimeLayout = Dg3_DesignTimeLayout;
            this.Dg3.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg3.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg3.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg3.GroupByBoxVisible = false;
            this.Dg3.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg3.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg3.Location = new System.Drawing.Point(1, 0);
            this.Dg3.Name = "Dg3";
            this.Dg3.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg3.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg3.ScrollBarWidth = 17;
            this.Dg3.Size = new System.Drawing.Size(1018, 195);
            this.Dg3.TabIndex = 190;
            this.Dg3.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            // 
            // tabItem5
            // 
            this.tabItem5.AttachedControl = this.tabControlPanel5;
            this.tabItem5.Name = "tabItem5";
            this.tabItem5.Text = "عوارض تاخیر در تمدید پروانه";
            // 
            // tabControlPanel6
            // 
            this.tabControlPanel6.Controls.Add(this.tabControl5);
            this.tabControlPanel6.Controls.Add(this.Dg4);
            this.tabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel6.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel6.Name = "tabControlPanel6";
            this.tabControlPanel6.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel6.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel6.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel6.Style.GradientAngle = 90;
            this.tabControlPanel6.TabIndex = 4;
            this.tabControlPanel6.TabItem = this.tabItem6;
            // 
            // tabControl5
            // 
            this.tabControl5.BackColor = System.Drawing.Color.Transparent;
            this.tabControl5.CanReorderTabs = true;
            this.tabControl5.Controls.Add(this.tabControlPanel8);
            this.tabControl5.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl5.Location = new System.Drawing.Point(1, 221);
            this.tabControl5.Name = "tabControl5";
            this.tabControl5.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl5.SelectedTabIndex = 0;
            this.tabControl5.Size = new System.Drawing.Size(1018, 377);
            this.tabControl5.TabIndex = 191;
            this.tabControl5.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl5.Tabs.Add(this.tabItem8);
            this.tabControl5.TabsVisible = false;
            this.tabControl5.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel8
            // 
            this.tabControlPanel8.Controls.Add(this.labelX325);
            this.tabControlPanel8.Controls.Add(this.labelX324);
            this.tabControlPanel8.Controls.Add(this.labelX288);
            this.tabControlPanel8.Controls.Add(this.comboTakhfif4);
            this.tabControlPanel8.Controls.Add(this.labelX195);
            this.tabControlPanel8.Controls.Add(this.dataGridView3);
            this.tabControlPanel8.Controls.Add(this.labelX114);
            this.tabControlPanel8.Controls.Add(this.labelX115);
            this.tabControlPanel8.Controls.Add(this.TMabTajdid);
            this.tabControlPanel8.Controls.Add(this.TzaribTazdid);
            this.tabControlPanel8.Controls.Add(this.TAvarezKarshenasi3);
            this.tabControlPanel8.Controls.Add(this.labelX113);
            this.tabControlPanel8.Controls.Add(this.MohatPay3);
            this.tabControlPanel8.Controls.Add(this.labelX85);
            this.tabControlPanel8.Controls.Add(this.TNameShakhash4);
            this.tabControlPanel8.Controls.Add(this.TArzeMabar3);
            this.tabControlPanel8.Controls.Add(this.labelX86);
            this.tabControlPanel8.Controls.Add(this.TMasahatK3);
            this.tabControlPanel8.Controls.Add(this.labelX87);
            this.tabControlPanel8.Controls.Add(this.TSumAvarez3);
            this.tabControlPanel8.Controls.Add(this.labelX88);
            this.tabControlPanel8.Controls.Add(this.TDT4);
            this.tabControlPanel8.Controls.Add(this.labelX90);
            this.tabControlPanel8.Controls.Add(this.TMabkol4);
            this.tabControlPanel8.Controls.Add(this.labelX91);
            this.tabControlPanel8.Controls.Add(this.TMT4);
            this.tabControlPanel8.Controls.Add(this.ChSaken4);
            this.tabControlPanel8.Controls.Add(this.labelX92);
            this.tabControlPanel8.Controls.Add(this.TMabAvarez4);
            this.tabControlPanel8.Controls.Add(this.textboxX_Fensaro80);
            this.tabControlPanel8.Controls.Add(this.labelX93);
            this.tabControlPanel8.Controls.Add(this.TAvarezAtash3);
            this.tabControlPanel8.Controls.Add(this.labelX94);
            this.tabControlPanel8.Controls.Add(this.TAvarezFazayeSabz3);
            this.tabControlPanel8.Controls.Add(this.labelX68);
            this.tabControlPanel8.Controls.Add(this.CoZavabet3);
            this.tabControlPanel8.Controls.Add(this.labelX105);
            this.tabControlPanel8.Controls.Add(this.Co1_4);
            this.tabControlPanel8.Controls.Add(this.TSharh4);
            this.tabControlPanel8.Controls.Add(this.labelX107);
            this.tabControlPanel8.Controls.Add(this.labelX110);
            this.tabControlPanel8.Controls.Add(this.labelX111);
            this.tabControlPanel8.Controls.Add(this.TDate4);
            this.tabControlPanel8.Controls.Add(this.labelX112);
            this.tabControlPanel8.Controls.Add(this.TShSabti2);
            this.tabControlPanel8.Controls.Add(this.TId4);
            this.tabControlPanel8.Controls.Add(this.buttonX6);
            this.tabControlPanel8.Controls.Add(this.BtnMohasebe4);
            this.tabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel8.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel8.Name = "tabControlPanel8";
            this.tabControlPanel8.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel8.Size = new System.Drawing.Size(1018, 351);
            this.tabControlPanel8.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel8.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel8.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel8.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel8.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel8.Style.GradientAngle = 90;
            this.tabControlPanel8.TabIndex = 1;
            this.tabControlPanel8.TabItem = this.tabItem8;
            // 
            // labelX325
            // 
            this.labelX325.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX325.AutoSize = true;
            this.labelX325.BackColor = System.Drawing.Color.Transparent;
            this.labelX325.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX325.ForeColor = System.Drawing.Color.Red;
            this.labelX325.Location = new System.Drawing.Point(316, 68);
            this.labelX325.Name = "labelX325";
            this.labelX325.Size = new System.Drawing.Size(10, 19);
            this.labelX325.TabIndex = 10000143;
            this.labelX325.Text = "*";
            // 
            // labelX324
            // 
            this.labelX324.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX324.AutoSize = true;
            this.labelX324.BackColor = System.Drawing.Color.Transparent;
            this.labelX324.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX324.ForeColor = System.Drawing.Color.Red;
            this.labelX324.Location = new System.Drawing.Point(965, 43);
            this.labelX324.Name = "labelX324";
            this.labelX324.Size = new System.Drawing.Size(10, 19);
            this.labelX324.TabIndex = 10000142;
            this.labelX324.Text = "*";
            // 
            // labelX288
            // 
            this.labelX288.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX288.AutoSize = true;
            this.labelX288.BackColor = System.Drawing.Color.Transparent;
            this.labelX288.Location = new System.Drawing.Point(985, 332);
            this.labelX288.Name = "labelX288";
            this.labelX288.Size = new System.Drawing.Size(24, 15);
            this.labelX288.TabIndex = 10000141;
            this.labelX288.Text = "شرح";
            // 
            // comboTakhfif4
            // 
            this.comboTakhfif4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboTakhfif4.DisplayMember = "Text";
            this.comboTakhfif4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboTakhfif4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTakhfif4.FormattingEnabled = true;
            this.comboTakhfif4.ItemHeight = 14;
            this.comboTakhfif4.Items.AddRange(new object[] {
            this.comboItem150,
            this.comboItem151,
            this.comboItem152,
            this.comboItem153});
            this.comboTakhfif4.Location = new System.Drawing.Point(572, 296);
            this.comboTakhfif4.Name = "comboTakhfif4";
            this.comboTakhfif4.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboTakhfif4.Size = new System.Drawing.Size(125, 20);
            this.comboTakhfif4.TabIndex = 30;
            this.comboTakhfif4.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif4_SelectedIndexChanged);
            // 
            // comboItem150
            // 
            this.comboItem150.Text = "افراد بهزیستی";
            this.comboItem150.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem150.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem151
            // 
            this.comboItem151.Text = "کمیته امداد";
            this.comboItem151.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem151.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem152
            // 
            this.comboItem152.Text = "مجوز شورا";
            this.comboItem152.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem152.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem153
            // 
            this.comboItem153.Text = "ندارد";
            this.comboItem153.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem153.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX195
            // 
            this.labelX195.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX195.AutoSize = true;
            this.labelX195.BackColor = System.Drawing.Color.Transparent;
            this.labelX195.Location = new System.Drawing.Point(702, 299);
            this.labelX195.Name = "labelX195";
            this.labelX195.Size = new System.Drawing.Size(63, 15);
            this.labelX195.TabIndex = 10000140;
            this.labelX195.Text = "شرایط تخفیف";
            // 
            // dataGridView3
            // 
            this.dataGridView3.AllowUserToAddRows = false;
            this.dataGridView3.AllowUserToDeleteRows = false;
            this.dataGridView3.AllowUserToResizeColumns = false;
            this.dataGridView3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.dataGridView3.BackgroundColor = System.Drawing.Color.WhiteSmoke;
            dataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter;
            dataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro;
            dataGridViewCellStyle5.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            dataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText;
            dataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Control;
            dataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridView3.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle5;
            this.dataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView3.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
            this.dataGridViewTextBoxColumn14,
            this.dataGridViewTextBoxColumn15,
            this.dataGridViewTextBoxColumn16,
            this.dataGridViewTextBoxColumn17,
            this.dataGridViewTextBoxColumn18,
            this.dataGridViewTextBoxColumn19,
            this.dataGridViewTextBoxColumn20,
            this.dataGridViewTextBoxColumn21,
            this.dataGridViewTextBoxColumn22,
            this.dataGridViewTextBoxColumn23,
            this.dataGridViewTextBoxColumn24,
            this.dataGridViewTextBoxColumn25,
            this.dataGridViewTextBoxColumn26});
            dataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle7.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            dataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText;
            dataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.dataGridView3.DefaultCellStyle = dataGridViewCellStyle7;
            this.dataGridView3.EnableHeadersVisualStyles = false;
            this.dataGridView3.GridColor = System.Drawing.SystemColors.AppWorkspace;
            this.dataGridView3.Location = new System.Drawing.Point(11, 92);
            this.dataGridView3.Name = "dataGridView3";
            dataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.ControlLight;
            dataGridViewCellStyle8.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            dataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText;
            dataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridView3.RowHeadersDefaultCellStyle = dataGridViewCellStyle8;
            this.dataGridView3.RowHeadersVisible = false;
            dataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black;
            dataGridViewCellStyle9.Padding = new System.Windows.Forms.Padding(1);
            dataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.LightSkyBlue;
            dataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black;
            dataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridView3.RowsDefaultCellStyle = dataGridViewCellStyle9;
            this.dataGridView3.ShowCellToolTips = false;
            this.dataGridView3.Size = new System.Drawing.Size(1001, 98);
            this.dataGridView3.TabIndex = 10000133;
            this.dataGridView3.CellEndEdit += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView3_CellEndEdit);
            // 
            // dataGridViewTextBoxColumn14
            // 
            this.dataGridViewTextBoxColumn14.Frozen = true;
            this.dataGridViewTextBoxColumn14.HeaderText = "R";
            this.dataGridViewTextBoxColumn14.Name = "dataGridViewTextBoxColumn14";
            this.dataGridViewTextBoxColumn14.Visible = false;
            // 
            // dataGridViewTextBoxColumn15
            // 
            this.dataGridViewTextBoxColumn15.Frozen = true;
            this.dataGridViewTextBoxColumn15.HeaderText = "طبقه";
            this.dataGridViewTextBoxColumn15.Name = "dataGridViewTextBoxColumn15";
            this.dataGridViewTextBoxColumn15.ReadOnly = true;
            this.dataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn15.Width = 150;
            // 
            // dataGridViewTextBoxColumn16
            // 
            dataGridViewCellStyle10.Format = "N2";
            dataGridViewCellStyle10.NullValue = "0";
            this.dataGridViewTextBoxColumn16.DefaultCellStyle = dataGridViewCellStyle10;
            this.dataGridViewTextBoxColumn16.HeaderText = "مساحت";
            this.dataGridViewTextBoxColumn16.Name = "dataGridViewTextBoxColumn16";
            this.dataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            // 
            // dataGridViewTextBoxColumn17
            // 
            dataGridViewCellStyle11.Format = "N2";
            dataGridViewCellStyle11.NullValue = "0";
            this.dataGridViewTextBoxColumn17.DefaultCellStyle = dataGridViewCellStyle11;
            this.dataGridViewTextBoxColumn17.HeaderText = "پیش آمدگی به شارع روباز";
            this.dataGridViewTextBoxColumn17.Name = "dataGridViewTextBoxColumn17";
            this.dataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn17.Width = 150;
            // 
            // dataGridViewTextBoxColumn18
            // 
            dataGridViewCellStyle12.Format = "N2";
            dataGridViewCellStyle12.NullValue = "0";
            this.dataGridViewTextBoxColumn18.DefaultCellStyle = dataGridViewCellStyle12;
            this.dataGridViewTextBoxColumn18.HeaderText = "پیش آمدگی به شارع سرپوشیده";
            this.dataGridViewTextBoxColumn18.Name = "dataGridViewTextBoxColumn18";
            this.dataGridViewTextBoxColumn18.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn18.Width = 170;
            // 
            // dataGridViewTextBoxColumn19
            // 
            dataGridViewCellStyle13.Format = "N2";
            dataGridViewCellStyle13.NullValue = "0";
            this.dataGridViewTextBoxColumn19.DefaultCellStyle = dataGridViewCellStyle13;
            this.dataGridViewTextBoxColumn19.HeaderText = "پیش آمدگی به حیاط روباز";
            this.dataGridViewTextBoxColumn19.Name = "dataGridViewTextBoxColumn19";
            this.dataGridViewTextBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn19.Width = 150;
            // 
            // dataGridViewTextBoxColumn20
            // 
            dataGridViewCellStyle14.Format = "N2";
            dataGridViewCellStyle14.NullValue = "0";
            this.dataGridViewTextBoxColumn20.DefaultCellStyle = dataGridViewCellStyle14;
            this.dataGridViewTextBoxColumn20.HeaderText = "پیش آمدگی به حیاط  سرپوشیده";
            this.dataGridViewTextBoxColumn20.Name = "dataGridViewTextBoxColumn20";
            this.dataGridViewTextBoxColumn20.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn20.Width = 180;
            // 
            // dataGridViewTextBoxColumn21
            // 
            dataGridViewCellStyle15.Format = "N0";
            dataGridViewCellStyle15.NullValue = "0";
            this.dataGridViewTextBoxColumn21.DefaultCellStyle = dataGridViewCellStyle15;
            this.dataGridViewTextBoxColumn21.HeaderText = "جمع عوارض";
            this.dataGridViewTextBoxColumn21.Name = "dataGridViewTextBoxColumn21";
            this.dataGridViewTextBoxColumn21.ReadOnly = true;
            this.dataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn21.Width = 120;
            // 
            // dataGridViewTextBoxColumn22
            // 
            dataGridViewCellStyle16.Format = "N0";
            dataGridViewCellStyle16.NullValue = "0";
            this.dataGridViewTextBoxColumn22.DefaultCellStyle = dataGridViewCellStyle16;
            this.dataGridViewTextBoxColumn22.HeaderText = "مبلغ عوارض";
            this.dataGridViewTextBoxColumn22.Name = "dataGridViewTextBoxColumn22";
            this.dataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn22.Width = 120;
            // 
            // dataGridViewTextBoxColumn23
            // 
            dataGridViewCellStyle17.Format = "N0";
            dataGridViewCellStyle17.NullValue = "0";
            this.dataGridViewTextBoxColumn23.DefaultCellStyle = dataGridViewCellStyle17;
            this.dataGridViewTextBoxColumn23.HeaderText = "مبلغ پیش آمدگی به شارع روباز";
            this.dataGridViewTextBoxColumn23.Name = "dataGridViewTextBoxColumn23";
            this.dataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn23.Width = 200;
            // 
            // dataGridViewTextBoxColumn24
            // 
            dataGridViewCellStyle18.Format = "N0";
            dataGridViewCellStyle18.NullValue = "0";
            this.dataGridViewTextBoxColumn24.DefaultCellStyle = dataGridViewCellStyle18;
            this.dataGridViewTextBoxColumn24.HeaderText = "مبلغ پیش آمدگی به شارع سرپوشیده";
            this.dataGridViewTextBoxColumn24.Name = "dataGridViewTextBoxColumn24";
            this.dataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn24.Width = 220;
            // 
            // dataGridViewTextBoxColumn25
            // 
            dataGridViewCellStyle19.Format = "N0";
            dataGridViewCellStyle19.NullValue = "0";
            this.dataGridViewTextBoxColumn25.DefaultCellStyle = dataGridViewCellStyle19;
            this.dataGridViewTextBoxColumn25.HeaderText = "مبلغ پیش آمدگی به حیاط روباز";
            this.dataGridViewTextBoxColumn25.Name = "dataGridViewTextBoxColumn25";
            this.dataGridViewTextBoxColumn25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn25.Width = 200;
            // 
            // dataGridViewTextBoxColumn26
            // 
            dataGridViewCellStyle20.Format = "N0";
            dataGridViewCellStyle20.NullValue = "0";
            this.dataGridViewTextBoxColumn26.DefaultCellStyle = dataGridViewCellStyle20;
            this.dataGridViewTextBoxColumn26.HeaderText = "مبلغ پیش آمدگی به حیاط  سرپوشیده";
            this.dataGridViewTextBoxColumn26.Name = "dataGridViewTextBoxColumn26";
            this.dataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn26.Width = 220;
            // 
            // labelX114
            // 
            this.labelX114.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX114.AutoSize = true;
            this.labelX114.BackColor = System.Drawing.Color.Transparent;
            this.labelX114.Location = new System.Drawing.Point(893, 274);
            this.labelX114.Name = "labelX114";
            this.labelX114.Size = new System.Drawing.Size(116, 15);
            this.labelX114.TabIndex = 440;
            this.labelX114.Text = "ضریب عوارض تجدید پروانه";
            // 
            // labelX115
            // 
            this.labelX115.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX115.AutoSize = true;
            this.labelX115.BackColor = System.Drawing.Color.Transparent;
            this.labelX115.Location = new System.Drawing.Point(490, 275);
            this.labelX115.Name = "labelX115";
            this.labelX115.Size = new System.Drawing.Size(77, 15);
            this.labelX115.TabIndex = 439;
            this.labelX115.Text = "مبلغ تجدید پروانه";
            // 
            // TMabTajdid
            // 
            this.TMabTajdid.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabTajdid.BackColor = System.Drawing.Color.White;
            this.TMabTajdid.Border.Class = "TextBoxBorder";
            this.TMabTajdid.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabTajdid.Location = new System.Drawing.Point(379, 273);
            this.TMabTajdid.MaxLength = 15;
            this.TMabTajdid.Name = "TMabTajdid";
            this.TMabTajdid.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TMabTajdid.Size = new System.Drawing.Size(105, 20);
            this.TMabTajdid.TabIndex = 27;
            this.TMabTajdid.TypeAll = fensaro.TypeAll.Price;
            this.TMabTajdid.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMabTajdid.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMabTajdid_KeyUp);
            // 
            // TzaribTazdid
            // 
            this.TzaribTazdid.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TzaribTazdid.BackColor = System.Drawing.Color.White;
            this.TzaribTazdid.Border.Class = "TextBoxBorder";
            this.TzaribTazdid.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TzaribTazdid.Location = new System.Drawing.Point(784, 273);
            this.TzaribTazdid.MaxLength = 3;
            this.TzaribTazdid.Name = "TzaribTazdid";
            this.TzaribTazdid.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TzaribTazdid.Size = new System.Drawing.Size(105, 20);
            this.TzaribTazdid.TabIndex = 26;
            this.TzaribTazdid.Text = "10";
            this.TzaribTazdid.TypeAll = fensaro.TypeAll.number;
            this.TzaribTazdid.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TzaribTazdid.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TzaribTazdid_KeyPress);
            this.TzaribTazdid.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TzaribTazdid_KeyUp);
            // 
            // TAvarezKarshenasi3
            // 
            this.TAvarezKarshenasi3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAvarezKarshenasi3.BackColor = System.Drawing.Color.White;
            this.TAvarezKarshenasi3.Border.Class = "TextBoxBorder";
            this.TAvarezKarshenasi3.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TAvarezKarshenasi3.Location = new System.Drawing.Point(11, 274);
            this.TAvarezKarshenasi3.MaxLength = 15;
            this.TAvarezKarshenasi3.Name = "TAvarezKarshenasi3";
            this.TAvarezKarshenasi3.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TAvarezKarshenasi3.Size = new System.Drawing.Size(219, 20);
            this.TAvarezKarshenasi3.TabIndex = 28;
            this.TAvarezKarshenasi3.TypeAll = fensaro.TypeAll.Price;
            this.TAvarezKarshenasi3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX113
            // 
            this.labelX113.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX113.AutoSize = true;
            this.labelX113.BackColor = System.Drawing.Color.Transparent;
            this.labelX113.Location = new System.Drawing.Point(262, 275);
            this.labelX113.Name = "labelX113";
            this.labelX113.Size = new System.Drawing.Size(106, 15);
            this.labelX113.TabIndex = 435;
            this.labelX113.Text = "عوارض حق کارشناسی";
            // 
            // MohatPay3
            // 
            this.MohatPay3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay3.BackColor = System.Drawing.Color.LemonChiffon;
            this.MohatPay3.Border.Class = "TextBoxBorder";
            this.MohatPay3.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.MohatPay3.Location = new System.Drawing.Point(11, 39);
            this.MohatPay3.MaxLength = 10;
            this.MohatPay3.Name = "MohatPay3";
            this.MohatPay3.NoeEjbariAll = fensaro.NoeEjbariAll.Required;
            this.MohatPay3.Size = new System.Drawing.Size(81, 20);
            this.MohatPay3.TabIndex = 5;
            this.MohatPay3.TypeAll = fensaro.TypeAll.Date;
            this.MohatPay3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX85
            // 
            this.labelX85.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX85.AutoSize = true;
            this.labelX85.BackColor = System.Drawing.Color.Transparent;
            this.labelX85.Location = new System.Drawing.Point(327, 19);
            this.labelX85.Name = "labelX85";
            this.labelX85.Size = new System.Drawing.Size(33, 15);
            this.labelX85.TabIndex = 433;
            this.labelX85.Text = "شخص";
            // 
            // TNameShakhash4
            // 
            this.TNameShakhash4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash4.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNameShakhash4.Border.Class = "TextBoxBorder";
            this.TNameShakhash4.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNameShakhash4.Location = new System.Drawing.Point(11, 13);
            this.TNameShakhash4.MaxLength = 150;
            this.TNameShakhash4.Name = "TNameShakhash4";
            this.TNameShakhash4.NoeEjbariAll = fensaro.NoeEjbariAll.Required;
            this.TNameShakhash4.ReadOnly = true;
            this.TNameShakhash4.Size = new System.Drawing.Size(246, 20);
            this.TNameShakhash4.TabIndex = 2;
            this.TNameShakhash4.TypeAll = fensaro.TypeAll.Text;
            this.TNameShakhash4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNameShakhash4.WatermarkText = "انتخاب با F1";
            this.TNameShakhash4.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TNameShakhash4_KeyDown);
            // 
            // TArzeMabar3
            // 
            this.TArzeMabar3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TArzeMabar3.BackColor = System.Drawing.Color.LemonChiffon;
            this.TArzeMabar3.Border.Class = "TextBoxBorder";
            this.TArzeMabar3.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TArzeMabar3.Location = new System.Drawing.Point(478, 65);
            this.TArzeMabar3.MaxLength = 9;
            this.TArzeMabar3.Name = "TArzeMabar3";
            this.TArzeMabar3.NoeEjbariAll = fensaro.NoeEjbariAll.Required;
            this.TArzeMabar3.Size = new System.Drawing.Size(109, 20);
            this.TArzeMabar3.TabIndex = 7;
            this.TArzeMabar3.TypeAll = fensaro.TypeAll.Text;
            this.TArzeMabar3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TArzeMabar3.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TArzeMabar3_KeyPress);
            // 
            // labelX86
            // 
            this.labelX86.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX86.AutoSize = true;
            this.labelX86.BackColor = System.Drawing.Color.Transparent;
            this.labelX86.Location = new System.Drawing.Point(616, 71);
            this.labelX86.Name = "labelX86";
            this.labelX86.Size = new System.Drawing.Size(48, 15);
            this.labelX86.TabIndex = 430;
            this.labelX86.Text = "عرض معبر";
            // 
            // TMasahatK3
            // 
            this.TMasahatK3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMasahatK3.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMasahatK3.Border.Class = "TextBoxBorder";
            this.TMasahatK3.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMasahatK3.Location = new System.Drawing.Point(765, 65);
            this.TMasahatK3.MaxLength = 9;
            this.TMasahatK3.Name = "TMasahatK3";
            this.TMasahatK3.NoeEjbariAll = fensaro.NoeEjbariAll.Required;
            this.TMasahatK3.Size = new System.Drawing.Size(115, 20);
            this.TMasahatK3.TabIndex = 6;
            this.TMasahatK3.TypeAll = fensaro.TypeAll.Text;
            this.TMasahatK3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMasahatK3.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMasahatK3_KeyPress);
            // 
            // labelX87
            // 
            this.labelX87.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX87.AutoSize = true;
            this.labelX87.BackColor = System.Drawing.Color.Transparent;
            this.labelX87.Location = new System.Drawing.Point(943, 70);
            this.labelX87.Name = "labelX87";
            this.labelX87.Size = new System.Drawing.Size(67, 15);
            this.labelX87.TabIndex = 428;
            this.labelX87.Text = "متراژ کل زیر بنا";
            // 
            // TSumAvarez3
            // 
            this.TSumAvarez3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSumAvarez3.BackColor = System.Drawing.Color.White;
            this.TSumAvarez3.Border.Class = "TextBoxBorder";
            this.TSumAvarez3.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSumAvarez3.Location = new System.Drawing.Point(11, 222);
            this.TSumAvarez3.MaxLength = 15;
            this.TSumAvarez3.Name = "TSumAvarez3";
            this.TSumAvarez3.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TSumAvarez3.Size = new System.Drawing.Size(219, 20);
            this.TSumAvarez3.TabIndex = 20;
            this.TSumAvarez3.TypeAll = fensaro.TypeAll.Price;
            this.TSumAvarez3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSumAvarez3.TextChanged += new System.EventHandler(this.TSumAvarez3_TextChanged);
            // 
            // labelX88
            // 
            this.labelX88.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX88.AutoSize = true;
            this.labelX88.BackColor = System.Drawing.Color.Transparent;
            this.labelX88.Location = new System.Drawing.Point(238, 223);
            this.labelX88.Name = "labelX88";
            this.labelX88.Size = new System.Drawing.Size(130, 15);
            this.labelX88.TabIndex = 426;
            this.labelX88.Text = "جمع مبلغ عوارض صدور پروانه";
            // 
            // TDT4
            // 
            this.TDT4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT4.BackColor = System.Drawing.Color.White;
            this.TDT4.Border.Class = "TextBoxBorder";
            this.TDT4.Enabled = false;
            this.TDT4.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDT4.Location = new System.Drawing.Point(483, 299);
            this.TDT4.MaxLength = 5;
            this.TDT4.Name = "TDT4";
            this.TDT4.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TDT4.Size = new System.Drawing.Size(42, 20);
            this.TDT4.TabIndex = 31;
            this.TDT4.TypeAll = fensaro.TypeAll.Text;
            this.TDT4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDT4.WatermarkText = "درصد";
            this.TDT4.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TDT4_KeyPress);
            this.TDT4.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TDT4_KeyUp);
            // 
            // labelX90
            // 
            this.labelX90.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX90.AutoSize = true;
            this.labelX90.BackColor = System.Drawing.Color.Transparent;
            this.labelX90.Location = new System.Drawing.Point(284, 300);
            this.labelX90.Name = "labelX90";
            this.labelX90.Size = new System.Drawing.Size(84, 15);
            this.labelX90.TabIndex = 423;
            this.labelX90.Text = "مبلغ پس از تخفیف";
            // 
            // TMabkol4
            // 
            this.TMabkol4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol4.BackColor = System.Drawing.Color.White;
            this.TMabkol4.Border.Class = "TextBoxBorder";
            this.TMabkol4.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabkol4.Location = new System.Drawing.Point(11, 300);
            this.TMabkol4.MaxLength = 15;
            this.TMabkol4.Name = "TMabkol4";
            this.TMabkol4.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TMabkol4.Size = new System.Drawing.Size(219, 20);
            this.TMabkol4.TabIndex = 33;
            this.TMabkol4.TypeAll = fensaro.TypeAll.Price;
            this.TMabkol4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX91
            // 
            this.labelX91.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX91.AutoSize = true;
            this.labelX91.BackColor = System.Drawing.Color.Transparent;
            this.labelX91.Location = new System.Drawing.Point(535, 299);
            this.labelX91.Name = "labelX91";
            this.labelX91.Size = new System.Drawing.Size(32, 15);
            this.labelX91.TabIndex = 421;
            this.labelX91.Text = "تخفیف";
            // 
            // TMT4
            // 
            this.TMT4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT4.BackColor = System.Drawing.Color.White;
            this.TMT4.Border.Class = "TextBoxBorder";
            this.TMT4.Enabled = false;
            this.TMT4.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMT4.Location = new System.Drawing.Point(379, 299);
            this.TMT4.MaxLength = 15;
            this.TMT4.Name = "TMT4";
            this.TMT4.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TMT4.Size = new System.Drawing.Size(105, 20);
            this.TMT4.TabIndex = 32;
            this.TMT4.TypeAll = fensaro.TypeAll.Price;
            this.TMT4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMT4.WatermarkText = "مبلغ";
            this.TMT4.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMT4_KeyPress);
            this.TMT4.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMT4_KeyUp);
            // 
            // ChSaken4
            // 
            this.ChSaken4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken4.AutoSize = true;
            this.ChSaken4.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken4.Location = new System.Drawing.Point(917, 202);
            this.ChSaken4.Name = "ChSaken4";
            this.ChSaken4.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken4.Size = new System.Drawing.Size(97, 17);
            this.ChSaken4.TabIndex = 419;
            this.ChSaken4.Text = "محاسبه دستی";
            this.ChSaken4.UseVisualStyleBackColor = false;
            // 
            // labelX92
            // 
            this.labelX92.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX92.AutoSize = true;
            this.labelX92.BackColor = System.Drawing.Color.Transparent;
            this.labelX92.Location = new System.Drawing.Point(931, 300);
            this.labelX92.Name = "labelX92";
            this.labelX92.Size = new System.Drawing.Size(78, 15);
            this.labelX92.TabIndex = 418;
            this.labelX92.Text = "جمع مبلغ عوارض";
            // 
            // TMabAvarez4
            // 
            this.TMabAvarez4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez4.BackColor = System.Drawing.Color.White;
            this.TMabAvarez4.Border.Class = "TextBoxBorder";
            this.TMabAvarez4.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabAvarez4.Location = new System.Drawing.Point(784, 300);
            this.TMabAvarez4.MaxLength = 15;
            this.TMabAvarez4.Name = "TMabAvarez4";
            this.TMabAvarez4.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TMabAvarez4.Size = new System.Drawing.Size(105, 20);
            this.TMabAvarez4.TabIndex = 29;
            this.TMabAvarez4.TypeAll = fensaro.TypeAll.Price;
            this.TMabAvarez4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_Fensaro80
            // 
            this.textboxX_Fensaro80.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_Fensaro80.BackColor = System.Drawing.Color.White;
            this.textboxX_Fensaro80.Border.Class = "TextBoxBorder";
            this.textboxX_Fensaro80.Enabled = false;
            this.textboxX_Fensaro80.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_Fensaro80.Location = new System.Drawing.Point(11, 248);
            this.textboxX_Fensaro80.MaxLength = 15;
            this.textboxX_Fensaro80.Name = "textboxX_Fensaro80";
            this.textboxX_Fensaro80.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.textboxX_Fensaro80.Size = new System.Drawing.Size(219, 20);
            this.textboxX_Fensaro80.TabIndex = 23;
            this.textboxX_Fensaro80.TypeAll = fensaro.TypeAll.Price;
            this.textboxX_Fensaro80.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX93
            // 
            this.labelX93.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX93.AutoSize = true;
            this.labelX93.BackColor = System.Drawing.Color.Transparent;
            this.labelX93.Location = new System.Drawing.Point(296, 249);
            this.labelX93.Name = "labelX93";
            this.labelX93.Size = new System.Drawing.Size(72, 15);
            this.labelX93.TabIndex = 415;
            this.labelX93.Text = "جمع کل عوارض";
            // 
            // TAvarezAtash3
            // 
            this.TAvarezAtash3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAvarezAtash3.BackColor = System.Drawing.Color.White;
            this.TAvarezAtash3.Border.Class = "TextBoxBorder";
            this.TAvarezAtash3.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TAvarezAtash3.Location = new System.Drawing.Point(379, 247);
            this.TAvarezAtash3.MaxLength = 15;
            this.TAvarezAtash3.Name = "TAvarezAtash3";
            this.TAvarezAtash3.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TAvarezAtash3.Size = new System.Drawing.Size(105, 20);
            this.TAvarezAtash3.TabIndex = 25;
            this.TAvarezAtash3.TypeAll = fensaro.TypeAll.Price;
            this.TAvarezAtash3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TAvarezAtash3.TextChanged += new System.EventHandler(this.TAvarezAtash3_TextChanged);
            // 
            // labelX94
            // 
            this.labelX94.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX94.AutoSize = true;
            this.labelX94.BackColor = System.Drawing.Color.Transparent;
            this.labelX94.Location = new System.Drawing.Point(483, 247);
            this.labelX94.Name = "labelX94";
            this.labelX94.Size = new System.Drawing.Size(147, 15);
            this.labelX94.TabIndex = 413;
            this.labelX94.Text = "عوارض امور ایمنی و آتش نشانی";
            // 
            // TAvarezFazayeSabz3
            // 
            this.TAvarezFazayeSabz3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAvarezFazayeSabz3.BackColor = System.Drawing.Color.White;
            this.TAvarezFazayeSabz3.Border.Class = "TextBoxBorder";
            this.TAvarezFazayeSabz3.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TAvarezFazayeSabz3.Location = new System.Drawing.Point(784, 244);
            this.TAvarezFazayeSabz3.MaxLength = 15;
            this.TAvarezFazayeSabz3.Name = "TAvarezFazayeSabz3";
            this.TAvarezFazayeSabz3.NoeEjbariAll = fensaro.NoeEjbariAll.NotRequired;
            this.TAvarezFazayeSabz3.Size = new System.Drawing.Size(105, 20);
            this.TAvarezFazayeSabz3.TabIndex = 21;
            this.TAvarezFazayeSabz3.TypeAll = fensaro.TypeAll.Price;
            this.TAvarezFazayeSabz3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TAvarezFazayeSabz3.TextChanged += new System.EventHandler(this.TAvarezFazayeSabz3_TextChanged);
            // 
            // labelX68
            // 
            this.labelX68.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX68.AutoSize = true;
            this.labelX68.BackColor = System.Drawing.Color.Transparent;
        }
    }
}
