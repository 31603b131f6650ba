namespace Bravara
{
    partial class Frm_AR_M_Avarez_Formol
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_M_Avarez_Formol));
            Janus.Windows.GridEX.GridEXLayout DgP_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout DgForm_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.tabControlPanel3 = new DevComponents.DotNetBar.TabControlPanel();
            this.TId = new fensaro.TextboxX_chekadAll();
            this.button1 = new System.Windows.Forms.Button();
            this.listFa = new System.Windows.Forms.ListBox();
            this.listEn = new System.Windows.Forms.ListBox();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.textboxX_chekad1 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad2 = new fensaro.TextboxX_chekadAll();
            this.GroupPanel6 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.BBozog = new DevComponents.DotNetBar.ButtonX();
            this.BOR = new DevComponents.DotNetBar.ButtonX();
            this.BNot = new DevComponents.DotNetBar.ButtonX();
            this.BAnd = new DevComponents.DotNetBar.ButtonX();
            this.BDot = new DevComponents.DotNetBar.ButtonX();
            this.BbozogMosavi = new DevComponents.DotNetBar.ButtonX();
            this.BKuckMosavi = new DevComponents.DotNetBar.ButtonX();
            this.BNamosavi = new DevComponents.DotNetBar.ButtonX();
            this.Bsefr = new DevComponents.DotNetBar.ButtonX();
            this.B2 = new DevComponents.DotNetBar.ButtonX();
            this.B3 = new DevComponents.DotNetBar.ButtonX();
            this.BKuch = new DevComponents.DotNetBar.ButtonX();
            this.BBack = new DevComponents.DotNetBar.ButtonX();
            this.B1 = new DevComponents.DotNetBar.ButtonX();
            this.B5 = new DevComponents.DotNetBar.ButtonX();
            this.B6 = new DevComponents.DotNetBar.ButtonX();
            this.BPBaz = new DevComponents.DotNetBar.ButtonX();
            this.BPBaste = new DevComponents.DotNetBar.ButtonX();
            this.B4 = new DevComponents.DotNetBar.ButtonX();
            this.B8 = new DevComponents.DotNetBar.ButtonX();
            this.B9 = new DevComponents.DotNetBar.ButtonX();
            this.BMosavi = new DevComponents.DotNetBar.ButtonX();
            this.B7 = new DevComponents.DotNetBar.ButtonX();
            this.BStar = new DevComponents.DotNetBar.ButtonX();
            this.Bplus = new DevComponents.DotNetBar.ButtonX();
            this.BMenha = new DevComponents.DotNetBar.ButtonX();
            this.BTagsim = new DevComponents.DotNetBar.ButtonX();
            this.groupBox6 = new System.Windows.Forms.GroupBox();
            this.TMohasebeFa = new fensaro.TextboxX_chekadAll();
            this.TMohasebeEn = new fensaro.TextboxX_chekadAll();
            this.groupBox5 = new System.Windows.Forms.GroupBox();
            this.checkBoxX2 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.checkBoxX1 = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.DgP = new Janus.Windows.GridEX.GridEX();
            this.DgForm = new Janus.Windows.GridEX.GridEX();
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.SaveButton = new System.Windows.Forms.ToolStripButton();
            this.EditButton = new System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
            this.tabControlPanel3.SuspendLayout();
            this.groupBox1.SuspendLayout();
            this.GroupPanel6.SuspendLayout();
            this.groupBox6.SuspendLayout();
            this.groupBox5.SuspendLayout();
            this.groupBox4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgP)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.DgForm)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            this.SuspendLayout();
            // 
            // tabControlPanel3
            // 
            this.tabControlPanel3.Controls.Add(this.TId);
            this.tabControlPanel3.Controls.Add(this.button1);
            this.tabControlPanel3.Controls.Add(this.listFa);
            this.tabControlPanel3.Controls.Add(this.listEn);
            this.tabControlPanel3.Controls.Add(this.groupBox1);
            this.tabControlPanel3.Controls.Add(this.GroupPanel6);
            this.tabControlPanel3.Controls.Add(this.groupBox6);
            this.tabControlPanel3.Controls.Add(this.groupBox5);
            this.tabControlPanel3.Controls.Add(this.groupBox4);
            this.tabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel3.Location = new System.Drawing.Point(0, 0);
            this.tabControlPanel3.Name = "tabControlPanel3";
            this.tabControlPanel3.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel3.Size = new System.Drawing.Size(1040, 644);
            // 
            // 
            // 
            this.tabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel3.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel3.Style.GradientAngle = 90;
            this.tabControlPanel3.TabIndex = 4;
            // 
            // TId
            // 
            this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.Enabled = false;
            this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId.Location = new System.Drawing.Point(270, 422);
            this.TId.MaxLength = 15;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TId.Size = new System.Drawing.Size(62, 20);
            this.TId.TabIndex = 223;
            this.TId.TypeAll = fensaro.TypeAll.Int;
            this.TId.Visible = false;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // button1
            // 
            this.button1.Location = new System.Drawing.Point(158, 431);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(75, 23);
            this.button1.TabIndex = 221;
            this.button1.Text = "button1";
            this.button1.UseVisualStyleBackColor = true;
            this.button1.Visible = false;
            // 
            // listFa
            // 
            this.listFa.FormattingEnabled = true;
            this.listFa.Location = new System.Drawing.Point(362, 411);
            this.listFa.Name = "listFa";
            this.listFa.Size = new System.Drawing.Size(120, 17);
            this.listFa.TabIndex = 220;
            this.listFa.Visible = false;
            // 
            // listEn
            // 
            this.listEn.FormattingEnabled = true;
            this.listEn.Location = new System.Drawing.Point(32, 417);
            this.listEn.Name = "listEn";
            this.listEn.Size = new System.Drawing.Size(120, 17);
            this.listEn.TabIndex = 219;
            this.listEn.Visible = false;
            this.listEn.SelectedIndexChanged += new System.EventHandler(this.listEn_SelectedIndexChanged);
            // 
            // groupBox1
            // 
            this.groupBox1.BackColor = System.Drawing.Color.Transparent;
            this.groupBox1.Controls.Add(this.textboxX_chekad1);
            this.groupBox1.Controls.Add(this.textboxX_chekad2);
            this.groupBox1.Location = new System.Drawing.Point(5, 365);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(553, 39);
            this.groupBox1.TabIndex = 218;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "عبارت شرطی";
            this.groupBox1.Visible = false;
            // 
            // textboxX_chekad1
            // 
            this.textboxX_chekad1.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.textboxX_chekad1.Border.Class = "TextBoxBorder";
            this.textboxX_chekad1.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad1.Location = new System.Drawing.Point(6, 112);
            this.textboxX_chekad1.MaxLength = 150;
            this.textboxX_chekad1.Multiline = true;
            this.textboxX_chekad1.Name = "textboxX_chekad1";
            this.textboxX_chekad1.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.textboxX_chekad1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.textboxX_chekad1.Size = new System.Drawing.Size(614, 89);
            this.textboxX_chekad1.TabIndex = 189;
            this.textboxX_chekad1.TypeAll = fensaro.TypeAll.Str;
            this.textboxX_chekad1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // textboxX_chekad2
            // 
            this.textboxX_chekad2.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.textboxX_chekad2.Border.Class = "TextBoxBorder";
            this.textboxX_chekad2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad2.Location = new System.Drawing.Point(6, 36);
            this.textboxX_chekad2.MaxLength = 150;
            this.textboxX_chekad2.Multiline = true;
            this.textboxX_chekad2.Name = "textboxX_chekad2";
            this.textboxX_chekad2.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.textboxX_chekad2.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.textboxX_chekad2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.textboxX_chekad2.Size = new System.Drawing.Size(614, 10);
            this.textboxX_chekad2.TabIndex = 188;
            this.textboxX_chekad2.TypeAll = fensaro.TypeAll.Str;
            this.textboxX_chekad2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // GroupPanel6
            // 
            this.GroupPanel6.BackColor = System.Drawing.Color.Transparent;
            this.GroupPanel6.CanvasColor = System.Drawing.SystemColors.Control;
            this.GroupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.GroupPanel6.Controls.Add(this.BBozog);
            this.GroupPanel6.Controls.Add(this.BOR);
            this.GroupPanel6.Controls.Add(this.BNot);
            this.GroupPanel6.Controls.Add(this.BAnd);
            this.GroupPanel6.Controls.Add(this.BDot);
            this.GroupPanel6.Controls.Add(this.BbozogMosavi);
            this.GroupPanel6.Controls.Add(this.BKuckMosavi);
            this.GroupPanel6.Controls.Add(this.BNamosavi);
            this.GroupPanel6.Controls.Add(this.Bsefr);
            this.GroupPanel6.Controls.Add(this.B2);
            this.GroupPanel6.Controls.Add(this.B3);
            this.GroupPanel6.Controls.Add(this.BKuch);
            this.GroupPanel6.Controls.Add(this.BBack);
            this.GroupPanel6.Controls.Add(this.B1);
            this.GroupPanel6.Controls.Add(this.B5);
            this.GroupPanel6.Controls.Add(this.B6);
            this.GroupPanel6.Controls.Add(this.BPBaz);
            this.GroupPanel6.Controls.Add(this.BPBaste);
            this.GroupPanel6.Controls.Add(this.B4);
            this.GroupPanel6.Controls.Add(this.B8);
            this.GroupPanel6.Controls.Add(this.B9);
            this.GroupPanel6.Controls.Add(this.BMosavi);
            this.GroupPanel6.Controls.Add(this.B7);
            this.GroupPanel6.Controls.Add(this.BStar);
            this.GroupPanel6.Controls.Add(this.Bplus);
            this.GroupPanel6.Controls.Add(this.BMenha);
            this.GroupPanel6.Controls.Add(this.BTagsim);
            this.GroupPanel6.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.GroupPanel6.Location = new System.Drawing.Point(11, 447);
            this.GroupPanel6.Name = "GroupPanel6";
            this.GroupPanel6.Size = new System.Drawing.Size(537, 146);
            // 
            // 
            // 
            this.GroupPanel6.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2;
            this.GroupPanel6.Style.BackColorGradientAngle = 90;
            this.GroupPanel6.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground;
            this.GroupPanel6.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.GroupPanel6.Style.BorderBottomWidth = 1;
            this.GroupPanel6.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder;
            this.GroupPanel6.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.GroupPanel6.Style.BorderLeftWidth = 1;
            this.GroupPanel6.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.GroupPanel6.Style.BorderRightWidth = 1;
            this.GroupPanel6.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.GroupPanel6.Style.BorderTopWidth = 1;
            this.GroupPanel6.Style.CornerDiameter = 4;
            this.GroupPanel6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
            this.GroupPanel6.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
            this.GroupPanel6.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.GroupPanel6.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
            this.GroupPanel6.TabIndex = 217;
            // 
            // BBozog
            // 
            this.BBozog.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BBozog.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BBozog.Enabled = false;
            this.BBozog.Location = new System.Drawing.Point(374, 61);
            this.BBozog.Name = "BBozog";
            this.BBozog.Size = new System.Drawing.Size(29, 23);
            this.BBozog.TabIndex = 30;
            this.BBozog.Text = "<";
            // 
            // BOR
            // 
            this.BOR.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BOR.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BOR.Enabled = false;
            this.BOR.Font = new System.Drawing.Font("Microsoft Sans Serif", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.BOR.Location = new System.Drawing.Point(256, 32);
            this.BOR.Name = "BOR";
            this.BOR.Size = new System.Drawing.Size(52, 23);
            this.BOR.TabIndex = 29;
            this.BOR.Text = "OR";
            // 
            // BNot
            // 
            this.BNot.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BNot.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BNot.Enabled = false;
            this.BNot.Font = new System.Drawing.Font("Microsoft Sans Serif", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.BNot.ForeColor = System.Drawing.Color.Red;
            this.BNot.Location = new System.Drawing.Point(314, 32);
            this.BNot.Name = "BNot";
            this.BNot.Size = new System.Drawing.Size(52, 23);
            this.BNot.TabIndex = 28;
            this.BNot.Text = "NOT";
            // 
            // BAnd
            // 
            this.BAnd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BAnd.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BAnd.Enabled = false;
            this.BAnd.Font = new System.Drawing.Font("Microsoft Sans Serif", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.BAnd.Location = new System.Drawing.Point(198, 32);
            this.BAnd.Name = "BAnd";
            this.BAnd.Size = new System.Drawing.Size(52, 23);
            this.BAnd.TabIndex = 25;
            this.BAnd.Text = "AND";
            // 
            // BDot
            // 
            this.BDot.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BDot.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BDot.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.BDot.Location = new System.Drawing.Point(93, 32);
            this.BDot.Name = "BDot";
            this.BDot.Size = new System.Drawing.Size(29, 23);
            this.BDot.TabIndex = 24;
            this.BDot.Text = ".";
            this.BDot.Click += new System.EventHandler(this.BDot_Click);
            // 
            // BbozogMosavi
            // 
            this.BbozogMosavi.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BbozogMosavi.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BbozogMosavi.Enabled = false;
            this.BbozogMosavi.Location = new System.Drawing.Point(303, 61);
            this.BbozogMosavi.Name = "BbozogMosavi";
            this.BbozogMosavi.Size = new System.Drawing.Size(29, 23);
            this.BbozogMosavi.TabIndex = 23;
            this.BbozogMosavi.Text = "<=";
            // 
            // BKuckMosavi
            // 
            this.BKuckMosavi.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BKuckMosavi.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BKuckMosavi.Enabled = false;
            this.BKuckMosavi.Location = new System.Drawing.Point(268, 61);
            this.BKuckMosavi.Name = "BKuckMosavi";
            this.BKuckMosavi.Size = new System.Drawing.Size(29, 23);
            this.BKuckMosavi.TabIndex = 22;
            this.BKuckMosavi.Text = "=>";
            // 
            // BNamosavi
            // 
            this.BNamosavi.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BNamosavi.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BNamosavi.Enabled = false;
            this.BNamosavi.Location = new System.Drawing.Point(408, 61);
            this.BNamosavi.Name = "BNamosavi";
            this.BNamosavi.Size = new System.Drawing.Size(29, 23);
            this.BNamosavi.TabIndex = 21;
            this.BNamosavi.Text = "<>";
            // 
            // Bsefr
            // 
            this.Bsefr.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.Bsefr.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.Bsefr.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Bsefr.Location = new System.Drawing.Point(93, 90);
            this.Bsefr.Name = "Bsefr";
            this.Bsefr.Size = new System.Drawing.Size(29, 23);
            this.Bsefr.TabIndex = 20;
            this.Bsefr.Text = "O";
            this.Bsefr.Click += new System.EventHandler(this.Bsefr_Click);
            // 
            // B2
            // 
            this.B2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.B2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.B2.Location = new System.Drawing.Point(163, 90);
            this.B2.Name = "B2";
            this.B2.Size = new System.Drawing.Size(29, 23);
            this.B2.TabIndex = 19;
            this.B2.Text = "2";
            this.B2.Click += new System.EventHandler(this.B2_Click);
            // 
            // B3
            // 
            this.B3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.B3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.B3.Location = new System.Drawing.Point(198, 90);
            this.B3.Name = "B3";
            this.B3.Size = new System.Drawing.Size(29, 23);
            this.B3.TabIndex = 18;
            this.B3.Text = "3";
            this.B3.Click += new System.EventHandler(this.B3_Click);
            // 
            // BKuch
            // 
            this.BKuch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BKuch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BKuch.Enabled = false;
            this.BKuch.Location = new System.Drawing.Point(338, 61);
            this.BKuch.Name = "BKuch";
            this.BKuch.Size = new System.Drawing.Size(29, 23);
            this.BKuch.TabIndex = 17;
            this.BKuch.Text = ">";
            // 
            // BBack
            // 
            this.BBack.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BBack.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BBack.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.BBack.Image = ((System.Drawing.Image)(resources.GetObject("BBack.Image")));
            this.BBack.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.BBack.Location = new System.Drawing.Point(374, 32);
            this.BBack.Name = "BBack";
            this.BBack.Size = new System.Drawing.Size(63, 23);
            this.BBack.TabIndex = 1;
            this.BBack.Text = "Back";
            this.BBack.Click += new System.EventHandler(this.BBack_Click);
            // 
            // B1
            // 
            this.B1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.B1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.B1.Location = new System.Drawing.Point(128, 90);
            this.B1.Name = "B1";
            this.B1.Size = new System.Drawing.Size(29, 23);
            this.B1.TabIndex = 15;
            this.B1.Text = "1";
            this.B1.Click += new System.EventHandler(this.B1_Click);
            // 
            // B5
            // 
            this.B5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.B5.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.B5.Location = new System.Drawing.Point(268, 90);
            this.B5.Name = "B5";
            this.B5.Size = new System.Drawing.Size(29, 23);
            this.B5.TabIndex = 14;
            this.B5.Text = "5";
            this.B5.Click += new System.EventHandler(this.B5_Click);
            // 
            // B6
            // 
            this.B6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.B6.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.B6.Location = new System.Drawing.Point(303, 90);
            this.B6.Name = "B6";
            this.B6.Size = new System.Drawing.Size(29, 23);
            this.B6.TabIndex = 13;
            this.B6.Text = "6";
            this.B6.Click += new System.EventHandler(this.B6_Click);
            // 
            // BPBaz
            // 
            this.BPBaz.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BPBaz.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BPBaz.Location = new System.Drawing.Point(128, 32);
            this.BPBaz.Name = "BPBaz";
            this.BPBaz.Size = new System.Drawing.Size(29, 23);
            this.BPBaz.TabIndex = 12;
            this.BPBaz.Text = ")";
            this.BPBaz.Click += new System.EventHandler(this.BPBaz_Click);
            // 
            // BPBaste
            // 
            this.BPBaste.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BPBaste.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BPBaste.Location = new System.Drawing.Point(162, 32);
            this.BPBaste.Name = "BPBaste";
            this.BPBaste.Size = new System.Drawing.Size(29, 23);
            this.BPBaste.TabIndex = 11;
            this.BPBaste.Text = "(";
            this.BPBaste.Click += new System.EventHandler(this.BPBaste_Click);
            // 
            // B4
            // 
            this.B4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.B4.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.B4.Location = new System.Drawing.Point(233, 90);
            this.B4.Name = "B4";
            this.B4.Size = new System.Drawing.Size(29, 23);
            this.B4.TabIndex = 10;
            this.B4.Text = "4";
            this.B4.Click += new System.EventHandler(this.B4_Click);
            // 
            // B8
            // 
            this.B8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.B8.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.B8.Location = new System.Drawing.Point(373, 90);
            this.B8.Name = "B8";
            this.B8.Size = new System.Drawing.Size(29, 23);
            this.B8.TabIndex = 9;
            this.B8.Text = "8";
            this.B8.Click += new System.EventHandler(this.B8_Click);
            // 
            // B9
            // 
            this.B9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.B9.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.B9.Location = new System.Drawing.Point(408, 90);
            this.B9.Name = "B9";
            this.B9.Size = new System.Drawing.Size(29, 23);
            this.B9.TabIndex = 8;
            this.B9.Text = "9";
            this.B9.Click += new System.EventHandler(this.B9_Click);
            // 
            // BMosavi
            // 
            this.BMosavi.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BMosavi.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BMosavi.Enabled = false;
            this.BMosavi.Location = new System.Drawing.Point(233, 61);
            this.BMosavi.Name = "BMosavi";
            this.BMosavi.Size = new System.Drawing.Size(29, 23);
            this.BMosavi.TabIndex = 7;
            this.BMosavi.Text = "=";
            // 
            // B7
            // 
            this.B7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.B7.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.B7.Location = new System.Drawing.Point(338, 90);
            this.B7.Name = "B7";
            this.B7.Size = new System.Drawing.Size(29, 23);
            this.B7.TabIndex = 5;
            this.B7.Text = "7";
            this.B7.Click += new System.EventHandler(this.B7_Click);
            // 
            // BStar
            // 
            this.BStar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BStar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BStar.Location = new System.Drawing.Point(93, 61);
            this.BStar.Name = "BStar";
            this.BStar.Size = new System.Drawing.Size(29, 23);
            this.BStar.TabIndex = 4;
            this.BStar.Text = "*";
            this.BStar.Click += new System.EventHandler(this.BStar_Click);
            // 
            // Bplus
            // 
            this.Bplus.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.Bplus.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.Bplus.Location = new System.Drawing.Point(163, 61);
            this.Bplus.Name = "Bplus";
            this.Bplus.Size = new System.Drawing.Size(29, 23);
            this.Bplus.TabIndex = 3;
            this.Bplus.Text = "+";
            this.Bplus.Click += new System.EventHandler(this.Bplus_Click);
            // 
            // BMenha
            // 
            this.BMenha.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BMenha.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BMenha.Location = new System.Drawing.Point(198, 61);
            this.BMenha.Name = "BMenha";
            this.BMenha.Size = new System.Drawing.Size(29, 23);
            this.BMenha.TabIndex = 2;
            this.BMenha.Text = "-";
            this.BMenha.Click += new System.EventHandler(this.BMenha_Click);
            // 
            // BTagsim
            // 
            this.BTagsim.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BTagsim.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BTagsim.Location = new System.Drawing.Point(128, 61);
            this.BTagsim.Name = "BTagsim";
            this.BTagsim.Size = new System.Drawing.Size(29, 23);
            this.BTagsim.TabIndex = 0;
            this.BTagsim.Text = "/";
            this.BTagsim.Click += new System.EventHandler(this.BTagsim_Click);
            // 
            // groupBox6
            // 
            this.groupBox6.BackColor = System.Drawing.Color.Transparent;
            this.groupBox6.Controls.Add(this.TMohasebeFa);
            this.groupBox6.Controls.Add(this.TMohasebeEn);
            this.groupBox6.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.groupBox6.Location = new System.Drawing.Point(5, 79);
            this.groupBox6.Name = "groupBox6";
            this.groupBox6.Size = new System.Drawing.Size(553, 280);
            this.groupBox6.TabIndex = 199;
            this.groupBox6.TabStop = false;
            this.groupBox6.Text = "عبارت محاسباتی";
            // 
            // TMohasebeFa
            // 
            this.TMohasebeFa.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMohasebeFa.Border.Class = "TextBoxBorder";
            this.TMohasebeFa.Enabled = false;
            this.TMohasebeFa.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMohasebeFa.Location = new System.Drawing.Point(9, 144);
            this.TMohasebeFa.MaxLength = 150;
            this.TMohasebeFa.Multiline = true;
            this.TMohasebeFa.Name = "TMohasebeFa";
            this.TMohasebeFa.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TMohasebeFa.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.TMohasebeFa.Size = new System.Drawing.Size(534, 126);
            this.TMohasebeFa.TabIndex = 189;
            this.TMohasebeFa.TypeAll = fensaro.TypeAll.Str;
            this.TMohasebeFa.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // TMohasebeEn
            // 
            this.TMohasebeEn.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMohasebeEn.Border.Class = "TextBoxBorder";
            this.TMohasebeEn.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMohasebeEn.Location = new System.Drawing.Point(9, 19);
            this.TMohasebeEn.MaxLength = 150;
            this.TMohasebeEn.Multiline = true;
            this.TMohasebeEn.Name = "TMohasebeEn";
            this.TMohasebeEn.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TMohasebeEn.ReadOnly = true;
            this.TMohasebeEn.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.TMohasebeEn.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.TMohasebeEn.Size = new System.Drawing.Size(534, 119);
            this.TMohasebeEn.TabIndex = 188;
            this.TMohasebeEn.TypeAll = fensaro.TypeAll.Str;
            this.TMohasebeEn.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TMohasebeEn.MouseDown += new System.Windows.Forms.MouseEventHandler(this.TMohasebeEn_MouseDown);
            this.TMohasebeEn.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMohasebeEn_KeyUp);
            // 
            // groupBox5
            // 
            this.groupBox5.BackColor = System.Drawing.Color.Transparent;
            this.groupBox5.Controls.Add(this.checkBoxX2);
            this.groupBox5.Controls.Add(this.checkBoxX1);
            this.groupBox5.Location = new System.Drawing.Point(5, 31);
            this.groupBox5.Name = "groupBox5";
            this.groupBox5.Size = new System.Drawing.Size(553, 41);
            this.groupBox5.TabIndex = 198;
            this.groupBox5.TabStop = false;
            this.groupBox5.Text = "نوع عبارت";
            // 
            // checkBoxX2
            // 
            this.checkBoxX2.AutoSize = true;
            this.checkBoxX2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton;
            this.checkBoxX2.Location = new System.Drawing.Point(90, 13);
            this.checkBoxX2.Name = "checkBoxX2";
            this.checkBoxX2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX2.Size = new System.Drawing.Size(72, 15);
            this.checkBoxX2.TabIndex = 50;
            this.checkBoxX2.Text = "عبارت شرطی";
            this.checkBoxX2.Visible = false;
            // 
            // checkBoxX1
            // 
            this.checkBoxX1.AutoSize = true;
            this.checkBoxX1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton;
            this.checkBoxX1.Checked = true;
            this.checkBoxX1.CheckState = System.Windows.Forms.CheckState.Checked;
            this.checkBoxX1.CheckValue = "Y";
            this.checkBoxX1.Location = new System.Drawing.Point(381, 13);
            this.checkBoxX1.Name = "checkBoxX1";
            this.checkBoxX1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX1.Size = new System.Drawing.Size(81, 15);
            this.checkBoxX1.TabIndex = 49;
            this.checkBoxX1.Text = "عبارت محاسباتی";
            // 
            // groupBox4
            // 
            this.groupBox4.BackColor = System.Drawing.Color.Transparent;
            this.groupBox4.Controls.Add(this.DgP);
            this.groupBox4.Controls.Add(this.DgForm);
            this.groupBox4.Location = new System.Drawing.Point(564, 28);
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.Size = new System.Drawing.Size(472, 581);
            this.groupBox4.TabIndex = 197;
            this.groupBox4.TabStop = false;
            this.groupBox4.Text = "عوامل";
            // 
            // DgP
            // 
            this.DgP.AlternatingColors = true;
            this.DgP.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.DgP.BackColor = System.Drawing.Color.WhiteSmoke;
            DgP_DesignTimeLayout.LayoutString = resources.GetString("DgP_DesignTimeLayout.LayoutString");
            this.DgP.DesignTimeLayout = DgP_DesignTimeLayout;
            this.DgP.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgP.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgP.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.DgP.GroupByBoxVisible = false;
            this.DgP.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgP.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgP.Location = new System.Drawing.Point(0, 14);
            this.DgP.Name = "DgP";
            this.DgP.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgP.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgP.ScrollBarWidth = 17;
            this.DgP.Size = new System.Drawing.Size(321, 559);
            this.DgP.TabIndex = 195;
            this.DgP.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgP.DoubleClick += new System.EventHandler(this.DgP_DoubleClick);
            // 
            // DgForm
            // 
            this.DgForm.AlternatingColors = true;
            this.DgForm.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.DgForm.BackColor = System.Drawing.Color.WhiteSmoke;
            DgForm_DesignTimeLayout.LayoutString = resources.GetString("DgForm_DesignTimeLayout.LayoutString");
            this.DgForm.DesignTimeLayout = DgForm_DesignTimeLayout;
            this.DgForm.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgForm.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgForm.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.DgForm.GroupByBoxVisible = false;
            this.DgForm.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgForm.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgForm.Location = new System.Drawing.Point(225, 14);
            this.DgForm.Name = "DgForm";
            this.DgForm.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgForm.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgForm.ScrollBarWidth = 17;
            this.DgForm.Size = new System.Drawing.Size(243, 559);
            this.DgForm.TabIndex = 194;
            this.DgForm.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgForm.Click += new System.EventHandler(this.DgForm_Click);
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
            this.BindingNavigator1.Size = new System.Drawing.Size(1040, 25);
            this.BindingNavigator1.TabIndex = 35;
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
            // PrintToolStripButton
            // 
            this.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.PrintToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("PrintToolStripButton.Image")));
            this.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.PrintToolStripButton.Name = "PrintToolStripButton";
            this.PrintToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.PrintToolStripButton.Text = "&چاپ - F6";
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
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                               " +
    " نحوه محاسبه عوارض              ";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // Frm_AR_M_Avarez_Formol
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1040, 644);
            this.Controls.Add(this.BindingNavigator1);
            this.Controls.Add(this.tabControlPanel3);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "Frm_AR_M_Avarez_Formol";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "نحوه محاسبه عوارض";
            this.Shown += new System.EventHandler(this.Frm_AR_M_Avarez_Formol_Shown);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Frm_AR_M_Avarez_Formol_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Frm_AR_M_Avarez_Formol_KeyDown);
            this.tabControlPanel3.ResumeLayout(false);
            this.groupBox1.ResumeLayout(false);
            this.GroupPanel6.ResumeLayout(false);
            this.groupBox6.ResumeLayout(false);
            this.groupBox5.ResumeLayout(false);
            this.groupBox5.PerformLayout();
            this.groupBox4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DgP)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.DgForm)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel3;
        internal DevComponents.DotNetBar.Controls.GroupPanel GroupPanel6;
        internal DevComponents.DotNetBar.ButtonX BBozog;
        internal DevComponents.DotNetBar.ButtonX BOR;
        internal DevComponents.DotNetBar.ButtonX BNot;
        internal DevComponents.DotNetBar.ButtonX BAnd;
        internal DevComponents.DotNetBar.ButtonX BDot;
        internal DevComponents.DotNetBar.ButtonX BbozogMosavi;
        internal DevComponents.DotNetBar.ButtonX BKuckMosavi;
        internal DevComponents.DotNetBar.ButtonX BNamosavi;
        internal DevComponents.DotNetBar.ButtonX Bsefr;
        internal DevComponents.DotNetBar.ButtonX B2;
        internal DevComponents.DotNetBar.ButtonX B3;
        internal DevComponents.DotNetBar.ButtonX BKuch;
        internal DevComponents.DotNetBar.ButtonX BBack;
        internal DevComponents.DotNetBar.ButtonX B1;
        internal DevComponents.DotNetBar.ButtonX B5;
        internal DevComponents.DotNetBar.ButtonX B6;
        internal DevComponents.DotNetBar.ButtonX BPBaz;
        internal DevComponents.DotNetBar.ButtonX BPBaste;
        internal DevComponents.DotNetBar.ButtonX B4;
        internal DevComponents.DotNetBar.ButtonX B8;
        internal DevComponents.DotNetBar.ButtonX B9;
        internal DevComponents.DotNetBar.ButtonX BMosavi;
        internal DevComponents.DotNetBar.ButtonX B7;
        internal DevComponents.DotNetBar.ButtonX BStar;
        internal DevComponents.DotNetBar.ButtonX Bplus;
        internal DevComponents.DotNetBar.ButtonX BMenha;
        internal DevComponents.DotNetBar.ButtonX BTagsim;
        private System.Windows.Forms.GroupBox groupBox6;
        internal fensaro.TextboxX_chekadAll TMohasebeFa;
        internal fensaro.TextboxX_chekadAll TMohasebeEn;
        private System.Windows.Forms.GroupBox groupBox5;
        internal DevComponents.DotNetBar.Controls.CheckBoxX checkBoxX2;
        internal DevComponents.DotNetBar.Controls.CheckBoxX checkBoxX1;
        private System.Windows.Forms.GroupBox groupBox4;
        internal Janus.Windows.GridEX.GridEX DgP;
        internal Janus.Windows.GridEX.GridEX DgForm;
        private System.Windows.Forms.GroupBox groupBox1;
        internal fensaro.TextboxX_chekadAll textboxX_chekad1;
        internal fensaro.TextboxX_chekadAll textboxX_chekad2;
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal System.Windows.Forms.ToolStripButton SaveButton;
        internal System.Windows.Forms.ToolStripButton EditButton;
        internal System.Windows.Forms.ToolStripButton DeleteButton;
        internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        private System.Windows.Forms.ListBox listFa;
        private System.Windows.Forms.ListBox listEn;
        private System.Windows.Forms.Button button1;
        internal fensaro.TextboxX_chekadAll TId;
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
    }
}
