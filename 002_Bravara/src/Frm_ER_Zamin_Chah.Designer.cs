namespace Bravara
{
partial class Frm_ER_Zamin_Chah
{
/// <summary>
/// Required designer variable.
/// </summary>
private System.ComponentModel.IContainer components = null;

internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
internal DevComponents.DotNetBar.PanelEx PanelEx1;
internal System.Windows.Forms.BindingNavigator BindingNavigator1;
internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
internal System.Windows.Forms.ToolStripButton SaveButton;
internal System.Windows.Forms.ToolStripButton EditButton;
internal System.Windows.Forms.ToolStripButton DeleteButton;
internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
internal DevComponents.DotNetBar.Controls.GroupPanel GroupPanel2;
internal fensaro.TextboxX_fensaroAll TOmg;
internal fensaro.TextboxX_fensaroAll TSharh;
internal DevComponents.DotNetBar.LabelX labelX16;
internal DevComponents.DotNetBar.Controls.CheckBoxX ChParvane;
internal DevComponents.DotNetBar.Controls.CheckBoxX ChGheyrefaal;
internal fensaro.TextboxX_fensaroAll TMakan;
internal DevComponents.DotNetBar.LabelX labelX3;
internal DevComponents.DotNetBar.LabelX LabelX2;
internal DevComponents.DotNetBar.LabelX LabelX1;
internal fensaro.TextboxX_fensaroAll TDateHafr;
internal DevComponents.DotNetBar.Controls.GroupPanel groupPanel1;
internal fensaro.TextboxX_fensaroAll TOmgP;
internal DevComponents.DotNetBar.LabelX labelX4;
internal DevComponents.DotNetBar.Controls.CheckBoxX ChPayankar;
internal fensaro.TextboxX_fensaroAll TSharhP;
internal DevComponents.DotNetBar.LabelX labelX5;
internal DevComponents.DotNetBar.LabelX labelX7;
internal fensaro.TextboxX_fensaroAll TShParvane;
internal DevComponents.DotNetBar.LabelX labelX8;
internal fensaro.TextboxX_fensaroAll TDateHafrP;
internal System.Windows.Forms.ToolStripButton toolStripButton1;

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
    System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_ER_Zamin_Chah));
    this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
    this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
    this.groupPanel1 = new DevComponents.DotNetBar.Controls.GroupPanel();
    this.labelX8 = new DevComponents.DotNetBar.LabelX();
    this.TDateHafrP = new fensaro.TextboxX_fensaroAll();
    this.TOmgP = new fensaro.TextboxX_fensaroAll();
    this.labelX4 = new DevComponents.DotNetBar.LabelX();
    this.ChPayankar = new DevComponents.DotNetBar.Controls.CheckBoxX();
    this.TSharhP = new fensaro.TextboxX_fensaroAll();
    this.labelX5 = new DevComponents.DotNetBar.LabelX();
    this.labelX7 = new DevComponents.DotNetBar.LabelX();
    this.TShParvane = new fensaro.TextboxX_fensaroAll();
    this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
    this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
    this.SaveButton = new System.Windows.Forms.ToolStripButton();
    this.EditButton = new System.Windows.Forms.ToolStripButton();
    this.DeleteButton = new System.Windows.Forms.ToolStripButton();
    this.toolStripButton1 = new System.Windows.Forms.ToolStripButton();
    this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
    this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
    this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
    this.GroupPanel2 = new DevComponents.DotNetBar.Controls.GroupPanel();
    this.TOmg = new fensaro.TextboxX_fensaroAll();
    this.TSharh = new fensaro.TextboxX_fensaroAll();
    this.labelX16 = new DevComponents.DotNetBar.LabelX();
    this.ChParvane = new DevComponents.DotNetBar.Controls.CheckBoxX();
    this.ChGheyrefaal = new DevComponents.DotNetBar.Controls.CheckBoxX();
    this.TMakan = new fensaro.TextboxX_fensaroAll();
    this.labelX3 = new DevComponents.DotNetBar.LabelX();
    this.LabelX2 = new DevComponents.DotNetBar.LabelX();
    this.LabelX1 = new DevComponents.DotNetBar.LabelX();
    this.TDateHafr = new fensaro.TextboxX_fensaroAll();
    ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
    this.PanelEx1.SuspendLayout();
    this.groupPanel1.SuspendLayout();
    ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
    this.BindingNavigator1.SuspendLayout();
    this.GroupPanel2.SuspendLayout();
    this.SuspendLayout();
    // 
    // OfficeFormAdorner1
    // 
    this.OfficeFormAdorner1.DocumentName = "                                                                                 مشخصات چاه";
    this.OfficeFormAdorner1.Form = this;
    this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Silver;
    this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
    // 
    // PanelEx1
    // 
    this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
    this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
    this.PanelEx1.Controls.Add(this.groupPanel1);
    this.PanelEx1.Controls.Add(this.BindingNavigator1);
    this.PanelEx1.Controls.Add(this.GroupPanel2);
    this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
    this.PanelEx1.Location = new System.Drawing.Point(0, 0);
    this.PanelEx1.Name = "PanelEx1";
    this.PanelEx1.Size = new System.Drawing.Size(839, 434);
    this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
    this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
    this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
    this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
    this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
    this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
    this.PanelEx1.Style.GradientAngle = 90;
    this.PanelEx1.TabIndex = 6;
    // 
    // groupPanel1
    // 
    this.groupPanel1.CanvasColor = System.Drawing.SystemColors.Control;
    this.groupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
    this.groupPanel1.Controls.Add(this.labelX8);
    this.groupPanel1.Controls.Add(this.TDateHafrP);
    this.groupPanel1.Controls.Add(this.TOmgP);
    this.groupPanel1.Controls.Add(this.labelX4);
    this.groupPanel1.Controls.Add(this.ChPayankar);
    this.groupPanel1.Controls.Add(this.TSharhP);
    this.groupPanel1.Controls.Add(this.labelX5);
    this.groupPanel1.Controls.Add(this.labelX7);
    this.groupPanel1.Controls.Add(this.TShParvane);
    this.groupPanel1.Enabled = false;
    this.groupPanel1.Location = new System.Drawing.Point(16, 199);
    this.groupPanel1.Name = "groupPanel1";
    this.groupPanel1.Size = new System.Drawing.Size(807, 165);
    // 
    // 
    // 
    this.groupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
    this.groupPanel1.Style.BackColorGradientAngle = 90;
    this.groupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
    this.groupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
    this.groupPanel1.Style.BorderBottomWidth = 1;
    this.groupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
    this.groupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
    this.groupPanel1.Style.BorderLeftWidth = 1;
    this.groupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
    this.groupPanel1.Style.BorderRightWidth = 1;
    this.groupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
    this.groupPanel1.Style.BorderTopWidth = 1;
    this.groupPanel1.Style.CornerDiameter = 4;
    this.groupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
    this.groupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
    this.groupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
    this.groupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
    this.groupPanel1.TabIndex = 35;
    this.groupPanel1.Text = "مشخصات پروانه چاه";
    // 
    // labelX8
    // 
    this.labelX8.AutoSize = true;
    this.labelX8.BackColor = System.Drawing.Color.Transparent;
    this.labelX8.Location = new System.Drawing.Point(440, 14);
    this.labelX8.Name = "labelX8";
    this.labelX8.Size = new System.Drawing.Size(43, 15);
    this.labelX8.TabIndex = 70;
    this.labelX8.Text = "تاریخ حفر";
    // 
    // TDateHafrP
    // 
    this.TDateHafrP.BackColor = System.Drawing.Color.White;
    // 
    // 
    // 
    this.TDateHafrP.Border.Class = "TextBoxBorder";
    this.TDateHafrP.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
    this.TDateHafrP.Location = new System.Drawing.Point(299, 13);
    this.TDateHafrP.MaxLength = 10;
    this.TDateHafrP.Name = "TDateHafrP";
    this.TDateHafrP.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxX;
    this.TDateHafrP.Size = new System.Drawing.Size(135, 20);
    this.TDateHafrP.TabIndex = 8;
    this.TDateHafrP.TypeAll = fensaro.TypeAll.Eqamat_ححص;
    this.TDateHafrP.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
    // 
    // TOmgP
    // 
    this.TOmgP.BackColor = System.Drawing.Color.White;
    // 
    // 
    // 
    this.TOmgP.Border.Class = "TextBoxBorder";
    this.TOmgP.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
    this.TOmgP.Location = new System.Drawing.Point(47, 13);
    this.TOmgP.MaxLength = 3;
    this.TOmgP.Name = "TOmgP";
    this.TOmgP.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxX;
    this.TOmgP.ShortcutsEnabled = false;
    this.TOmgP.Size = new System.Drawing.Size(135, 20);
    this.TOmgP.TabIndex = 9;
    this.TOmgP.TypeAll = fensaro.TypeAll.عدد;
    this.TOmgP.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
    this.TOmgP.WatermarkText = "متر";
    // 
    // labelX4
    // 
    this.labelX4.AutoSize = true;
    this.labelX4.BackColor = System.Drawing.Color.Transparent;
    this.labelX4.Location = new System.Drawing.Point(730, 40);
    this.labelX4.Name = "labelX4";
    this.labelX4.Size = new System.Drawing.Size(24, 15);
    this.labelX4.TabIndex = 52;
    this.labelX4.Text = "شرح";
    // 
    // ChPayankar
    // 
    this.ChPayankar.AutoSize = true;
    this.ChPayankar.Location = new System.Drawing.Point(605, 65);
    this.ChPayankar.Name = "ChPayankar";
    this.ChPayankar.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
    this.ChPayankar.Size = new System.Drawing.Size(76, 15);
    this.ChPayankar.TabIndex = 11;
    this.ChPayankar.Text = "پایان کار دارد";
    this.ChPayankar.KeyDown += new System.Windows.Forms.KeyEventHandler(this.ChPayankar_KeyDown);
    // 
    // TSharhP
    // 
    this.TSharhP.BackColor = System.Drawing.Color.White;
    // 
    // 
    // 
    this.TSharhP.Border.Class = "TextBoxBorder";
    this.TSharhP.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
    this.TSharhP.Location = new System.Drawing.Point(47, 39);
    this.TSharhP.MaxLength = 200;
    this.TSharhP.Name = "TSharhP";
    this.TSharhP.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxX;
    this.TSharhP.Size = new System.Drawing.Size(634, 20);
    this.TSharhP.TabIndex = 10;
    this.TSharhP.TypeAll = fensaro.TypeAll.All;
    this.TSharhP.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
    // 
    // labelX5
    // 
    this.labelX5.AutoSize = true;
    this.labelX5.BackColor = System.Drawing.Color.Transparent;
    this.labelX5.Location = new System.Drawing.Point(188, 14);
    this.labelX5.Name = "labelX5";
    this.labelX5.Size = new System.Drawing.Size(43, 15);
    this.labelX5.TabIndex = 12;
    this.labelX5.Text = "عمق چاه";
    // 
    // labelX7
    // 
    this.labelX7.AutoSize = true;
    this.labelX7.BackColor = System.Drawing.Color.Transparent;
    this.labelX7.Location = new System.Drawing.Point(696, 14);
    this.labelX7.Name = "labelX7";
    this.labelX7.Size = new System.Drawing.Size(58, 15);
    this.labelX7.TabIndex = 8;
    this.labelX7.Text = "شماره پروانه";
    // 
    // TShParvane
    // 
    this.TShParvane.BackColor = System.Drawing.Color.White;
    // 
    // 
    // 
    this.TShParvane.Border.Class = "TextBoxBorder";
    this.TShParvane.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
    this.TShParvane.Location = new System.Drawing.Point(546, 13);
    this.TShParvane.MaxLength = 100;
    this.TShParvane.Name = "TShParvane";
    this.TShParvane.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxX;
    this.TShParvane.Size = new System.Drawing.Size(135, 20);
    this.TShParvane.TabIndex = 7;
    this.TShParvane.TypeAll = fensaro.TypeAll.All;
    this.TShParvane.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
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
    this.toolStripButton1,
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
    this.BindingNavigator1.Size = new System.Drawing.Size(839, 25);
    this.BindingNavigator1.TabIndex = 34;
    this.BindingNavigator1.Text = "BindingNavigator1";
    this.BindingNavigator1.Click += new System.EventHandler(this.BindingNavigator1_Click);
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
    this.DeleteButton.Enabled = false;
    this.DeleteButton.Image = ((System.Drawing.Image)(resources.GetObject("DeleteButton.Image")));
    this.DeleteButton.ImageTransparentColor = System.Drawing.Color.Magenta;
    this.DeleteButton.Name = "DeleteButton";
    this.DeleteButton.Size = new System.Drawing.Size(23, 22);
    this.DeleteButton.Text = "&حذف - F5";
    this.DeleteButton.Click += new System.EventHandler(this.DeleteButton_Click);
    // 
    // toolStripButton1
    // 
    this.toolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
    this.toolStripButton1.Image = global::Bravara.Properties.Resources.ToolStripButton102;
    this.toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
    this.toolStripButton1.Name = "toolStripButton1";
    this.toolStripButton1.Size = new System.Drawing.Size(23, 22);
    this.toolStripButton1.Text = "پیوست مدارک";
    this.toolStripButton1.Click += new System.EventHandler(this.toolStripButton1_Click);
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
    // GroupPanel2
    // 
    this.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control;
    this.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
    this.GroupPanel2.Controls.Add(this.TOmg);
    this.GroupPanel2.Controls.Add(this.TSharh);
    this.GroupPanel2.Controls.Add(this.labelX16);
    this.GroupPanel2.Controls.Add(this.ChParvane);
    this.GroupPanel2.Controls.Add(this.ChGheyrefaal);
    this.GroupPanel2.Controls.Add(this.TMakan);
    this.GroupPanel2.Controls.Add(this.labelX3);
    this.GroupPanel2.Controls.Add(this.LabelX2);
    this.GroupPanel2.Controls.Add(this.LabelX1);
    this.GroupPanel2.Controls.Add(this.TDateHafr);
    this.GroupPanel2.Location = new System.Drawing.Point(16, 28);
    this.GroupPanel2.Name = "GroupPanel2";
    this.GroupPanel2.Size = new System.Drawing.Size(807, 165);
    // 
    // 
    // 
    this.GroupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
    this.GroupPanel2.Style.BackColorGradientAngle = 90;
    this.GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
    this.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
    this.GroupPanel2.Style.BorderBottomWidth = 1;
    this.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
    this.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
    this.GroupPanel2.Style.BorderLeftWidth = 1;
    this.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
    this.GroupPanel2.Style.BorderRightWidth = 1;
    this.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
    this.GroupPanel2.Style.BorderTopWidth = 1;
    this.GroupPanel2.Style.CornerDiameter = 4;
    this.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
    this.GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
    this.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
    this.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
    this.GroupPanel2.TabIndex = 33;
    this.GroupPanel2.Text = "مشخصات چاه";
    // 
    // TOmg
    // 
    this.TOmg.BackColor = System.Drawing.Color.White;
    // 
    // 
    // 
    this.TOmg.Border.Class = "TextBoxBorder";
    this.TOmg.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
    this.TOmg.Location = new System.Drawing.Point(47, 13);
    this.TOmg.MaxLength = 3;
    this.TOmg.Name = "TOmg";
    this.TOmg.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxX;
    this.TOmg.ShortcutsEnabled = false;
    this.TOmg.Size = new System.Drawing.Size(135, 20);
    this.TOmg.TabIndex = 2;
    this.TOmg.TypeAll = fensaro.TypeAll.عدد;
    this.TOmg.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
    this.TOmg.WatermarkText = "متر";
    // 
    // TSharh
    // 
    this.TSharh.BackColor = System.Drawing.Color.White;
    // 
    // 
    // 
    this.TSharh.Border.Class = "TextBoxBorder";
    this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
    this.TSharh.Location = new System.Drawing.Point(47, 65);
    this.TSharh.MaxLength = 200;
    this.TSharh.Name = "TSharh";
    this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxX;
    this.TSharh.Size = new System.Drawing.Size(634, 20);
    this.TSharh.TabIndex = 4;
    this.TSharh.TypeAll = fensaro.TypeAll.All;
    this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
    // 
    // labelX16
    // 
    this.labelX16.AutoSize = true;
    this.labelX16.BackColor = System.Drawing.Color.Transparent;
    this.labelX16.Location = new System.Drawing.Point(730, 66);
    this.labelX16.Name = "labelX16";
    this.labelX16.Size = new System.Drawing.Size(24, 15);
    this.labelX16.TabIndex = 52;
    this.labelX16.Text = "شرح";
    // 
    // ChParvane
    // 
    this.ChParvane.AutoSize = true;
    this.ChParvane.Location = new System.Drawing.Point(47, 91);
    this.ChParvane.Name = "ChParvane";
    this.ChParvane.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
    this.ChParvane.Size = new System.Drawing.Size(65, 15);
    this.ChParvane.TabIndex = 6;
    this.ChParvane.Text = "پروانه دارد";
    this.ChParvane.CheckedChanged += new System.EventHandler(this.ChParvane_CheckedChanged);
    // 
    // ChGheyrefaal
    // 
    this.ChGheyrefaal.AutoSize = true;
    this.ChGheyrefaal.Location = new System.Drawing.Point(609, 91);
    this.ChGheyrefaal.Name = "ChGheyrefaal";
    this.ChGheyrefaal.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
    this.ChGheyrefaal.Size = new System.Drawing.Size(72, 15);
    this.ChGheyrefaal.TabIndex = 5;
    this.ChGheyrefaal.Text = "فعال نیست";
    this.ChGheyrefaal.KeyDown += new System.Windows.Forms.KeyEventHandler(this.ChGheyrefaal_KeyDown);
    // 
    // TMakan
    // 
    this.TMakan.BackColor = System.Drawing.Color.White;
    // 
    // 
    // 
    this.TMakan.Border.Class = "TextBoxBorder";
    this.TMakan.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
    this.TMakan.Location = new System.Drawing.Point(47, 39);
    this.TMakan.MaxLength = 200;
    this.TMakan.Name = "TMakan";
    this.TMakan.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxX;
    this.TMakan.Size = new System.Drawing.Size(634, 20);
    this.TMakan.TabIndex = 3;
    this.TMakan.TypeAll = fensaro.TypeAll.All;
    this.TMakan.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
    // 
    // labelX3
    // 
    this.labelX3.AutoSize = true;
    this.labelX3.BackColor = System.Drawing.Color.Transparent;
    this.labelX3.Location = new System.Drawing.Point(188, 14);
    this.labelX3.Name = "labelX3";
    this.labelX3.Size = new System.Drawing.Size(43, 15);
    this.labelX3.TabIndex = 12;
    this.labelX3.Text = "عمق چاه";
    // 
    // LabelX2
    // 
    this.LabelX2.AutoSize = true;
    this.LabelX2.BackColor = System.Drawing.Color.Transparent;
    this.LabelX2.Location = new System.Drawing.Point(687, 40);
    this.LabelX2.Name = "LabelX2";
    this.LabelX2.Size = new System.Drawing.Size(67, 15);
    this.LabelX2.TabIndex = 10;
    this.LabelX2.Text = "موقعیت مکانی";
    // 
    // LabelX1
    // 
    this.LabelX1.AutoSize = true;
    this.LabelX1.BackColor = System.Drawing.Color.Transparent;
    this.LabelX1.Location = new System.Drawing.Point(711, 14);
    this.LabelX1.Name = "LabelX1";
    this.LabelX1.Size = new System.Drawing.Size(43, 15);
    this.LabelX1.TabIndex = 8;
    this.LabelX1.Text = "تاریخ حفر";
    // 
    // TDateHafr
    // 
    this.TDateHafr.BackColor = System.Drawing.Color.White;
    // 
    // 
    // 
    this.TDateHafr.Border.Class = "TextBoxBorder";
    this.TDateHafr.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
    this.TDateHafr.Location = new System.Drawing.Point(546, 13);
    this.TDateHafr.MaxLength = 10;
    this.TDateHafr.Name = "TDateHafr";
    this.TDateHafr.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxX;
    this.TDateHafr.Size = new System.Drawing.Size(135, 20);
    this.TDateHafr.TabIndex = 1;
    this.TDateHafr.TypeAll = fensaro.TypeAll.Eqamat_ححص;
    this.TDateHafr.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
    // 
    // Frm_ER_Zamin_Chah
    // 
    this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
    this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
    this.ClientSize = new System.Drawing.Size(839, 434);
    this.Controls.Add(this.PanelEx1);
    this.Font = new System.Drawing.Font("Tahoma", 8F);
    this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
    this.KeyPreview = true;
    this.MaximizeBox = false;
    this.MaximumSize = new System.Drawing.Size(847, 468);
    this.MinimizeBox = false;
    this.MinimumSize = new System.Drawing.Size(847, 468);
    this.Name = "Frm_ER_Zamin_Chah";
    this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
    this.ShowIcon = false;
    this.ShowInTaskbar = false;
    this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
    this.Text = "مشخصات چاه";
    this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form_ER_Zamin_Chah_FormClosing);
    this.Shown += new System.EventHandler(this.Form_ER_Zamin_Chah_Shown);
    this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Form_ER_Zamin_Chah_KeyDown);
    ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
    this.PanelEx1.ResumeLayout(false);
    this.PanelEx1.PerformLayout();
    this.groupPanel1.ResumeLayout(false);
    this.groupPanel1.PerformLayout();
    ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
    this.BindingNavigator1.ResumeLayout(false);
    this.BindingNavigator1.PerformLayout();
    this.GroupPanel2.ResumeLayout(false);
    this.GroupPanel2.PerformLayout();
    this.ResumeLayout(false);

}

#endregion
}
}
