using System;
using System.Timers;
using System.Collections.Generic;
using System.Text;
using System.Net.NetworkInformation;
using System.Windows.Forms;
using System.Diagnostics;
using System.Media;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Security.Cryptography;
using System.Security.Principal;
using DevComponents.DotNetBar.Rendering;
using ZXing;
using ZXing.Common;
using ZXing.QrCode.Internal;
using System.Drawing.Drawing2D;
namespace Bravara
{
    partial class Frm_ER_Khanevar : System.Windows.Forms.Form
    {
        
        //Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null) {
                components.Dispose();
            }
            base. Dispose(disposing);
        }

        //Required by the Windows Form Designer
        private System.ComponentModel.IContainer components = null;

        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
			
			 this.components = new System.ComponentModel.Container();

            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_ER_Khanevar));
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
			
			this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
			this.buttonX1 = new DevComponents.DotNetBar.ButtonX();
            this.TDeh = new fensaro.TextboxX_chekadAll();
            this.LDeh = new DevComponents.DotNetBar.LabelX();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.SaveButton = new System.Windows.Forms.ToolStripButton();
            this.EditButton = new System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new System.Windows.Forms.ToolStripButton();
            this.NewButton = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripDropDownButton1 = new System.Windows.Forms.ToolStripDropDownButton();
            this.ارسالبهاکسلخانوارToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ارسالبهاکسلکلاعضایخانوارهاToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.ExportExcelButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripButton1 = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.Exel_Nemone = new System.Windows.Forms.ToolStripButton();
            this.toolStripButton2 = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.GroupPanel2 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.ButtonX5 = new DevComponents.DotNetBar.ButtonX();
            this.TAddress = new fensaro.TextboxX_chekadAll();
            this.labelX7 = new DevComponents.DotNetBar.LabelX();
            this.TCodePosti = new fensaro.TextboxX_chekadAll();
            this.ChSaken = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.TPelak = new fensaro.TextboxX_chekadAll();
            this.labelX6 = new DevComponents.DotNetBar.LabelX();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.LabelX2 = new DevComponents.DotNetBar.LabelX();
            this.TKhiaban = new fensaro.TextboxX_chekadAll();
            this.TPhone = new fensaro.TextboxX_chekadAll();
            this.labelX4 = new DevComponents.DotNetBar.LabelX();
            this.LabelX1 = new DevComponents.DotNetBar.LabelX();
            this.TId = new fensaro.TextboxX_chekadAll();
            this.TKuche = new fensaro.TextboxX_chekadAll();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
			this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(components);
			this.OpenFileDialog1 = new System.Windows.Forms.OpenFileDialog();
			
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            this.GroupPanel2.SuspendLayout();
			  ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            this.SuspendLayout();
			
            #region (خانوار)تعريف خصوصيت هاي اوليه فراخواني برنامه
            //
            // PanelEx1
            //
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.buttonX1);
            this.PanelEx1.Controls.Add(this.TDeh);
            this.PanelEx1.Controls.Add(this.LDeh);
            this.PanelEx1.Controls.Add(this.Dg);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Controls.Add(this.GroupPanel2);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1020, 650);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 1;
            // 
            // buttonX1
            // 
			this.buttonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.buttonX1.Anchor = (System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right);
            this.buttonX1.BackColor = System.Drawing.Color.Transparent;
            this.buttonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX1.Image = ((System.Drawing.Image)(resources.GetObject("buttonX1.Image")));
            this.buttonX1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top;
            this.buttonX1.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.buttonX1.Location = new System.Drawing.Point(531, 3);
            this.buttonX1.Name = "buttonX1";
            this.buttonX1.Size = new System.Drawing.Size(22, 19);
            this.buttonX1.TabIndex = 257;
            this.buttonX1.Tooltip = "انتخاب دهیاری";
            this.buttonX1.Click += new System.EventHandler(this.buttonX1_Click);

            // 
            // TDeh
            // 
            this.TDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.TDeh.BackColor = System.Drawing.Color.White;
            this.TDeh.Border.Class = "TextBoxBorder";
            this.TDeh.Location = new System.Drawing.Point(557, 3);
            this.TDeh.MaxLength = 200;
            this.TDeh.Name = "TDeh";
            this.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.SadayeAdadi_FaqatMosbat_BaMamiz;
            this.TDeh.ReadOnly = true;
            this.TDeh.ShortcutsEnabled = false;
            this.TDeh.Size = new System.Drawing.Size(417, 20);
            this.TDeh.TabIndex = 256;
            this.TDeh.TypeAll = fensaro.TypeAll.Nothing;
            this.TDeh.WatermarkText = "انتخاب با F1";
            this.TDeh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TDeh_KeyDown);
            // 
            // LDeh
            // 
            this.LDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.LDeh.AutoSize = true;
            this.LDeh.BackColor = System.Drawing.Color.Transparent;
            this.LDeh.Location = new System.Drawing.Point(980, 4);
            this.LDeh.Name = "LDeh";
            this.LDeh.Size = new System.Drawing.Size(35, 15);
            this.LDeh.TabIndex = 255;
            this.LDeh.Text = "دهیاری";
            // 
            // Dg
            // 
			this.Dg.AlternatingColors = true;
			this.Dg.BackColor = System.Drawing.Color.WhiteSmoke;
			this.Dg.DefaultFilterRowComparison = Janus.Windows.GridEX.FilterConditionOperator.Contains;
			Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
			this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
			this.Dg.Dock = System.Windows.Forms.DockStyle.Fill;
			this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
			this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
			this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
			this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
			this.Dg.GroupByBoxVisible = false;
			this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
			this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
			this.Dg.Location = new System.Drawing.Point(0, 25);
			this.Dg.Name = "Dg";
			this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
			this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
			this.Dg.ScrollBarWidth = 17;
			this.Dg.Size = new System.Drawing.Size(1020, 511);
			this.Dg.TabIndex = 175;
			this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
			this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
			this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
			this.Dg.FormattingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.Dg_FormattingRow);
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
            this.toolStripDropDownButton1,
            this.ExportExcelButton,
            this.toolStripButton1,
            this.BindingNavigatorSeparator1,
            this.Exel_Nemone,
            this.toolStripButton2,
            this.toolStripSeparator,
            this.HelpToolStripButton});
			this.BindingNavigator1.Location = new System.Drawing.Point(0, 0);
			this.BindingNavigator1.MoveFirstItem = null;
			this.BindingNavigator1.MoveLastItem = null;
			this.BindingNavigator1.MoveNextItem = null;
			this.BindingNavigator1.MovePreviousItem = null;
			this.BindingNavigator1.Name = "BindingNavigator1";
			this.BindingNavigator1.PositionItem = null;
			this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this.BindingNavigator1.Size = new System.Drawing.Size(1020, 25);
			this.BindingNavigator1.TabIndex = 34;
			this.BindingNavigator1.Tag = "معرفی خانوارها";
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
            this.PrintToolStripButton.Click += new System.EventHandler(this.PrintToolStripButton_Click);
            // 
            // toolStripDropDownButton1
            // 
            this.toolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripDropDownButton1.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.ارسالبهاکسلخانوارToolStripMenuItem,
            this.ارسالبهاکسلکلاعضایخانوارهاToolStripMenuItem});
            this.toolStripDropDownButton1.Image = global::Bravara.Properties.Resources.Export_Excel32;
            this.toolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripDropDownButton1.Name = "toolStripDropDownButton1";
            this.toolStripDropDownButton1.Size = new System.Drawing.Size(29, 22);
            this.toolStripDropDownButton1.Text = "ارسال به اکسل";
            // 
            // ارسالبهاکسلخانوارToolStripMenuItem
            // 
            this.ارسالبهاکسلخانوارToolStripMenuItem.Name = "ارسالبهاکسلخانوارToolStripMenuItem";
            this.ارسالبهاکسلخانوارToolStripMenuItem.Size = new System.Drawing.Size(240, 22);
            this.ارسالبهاکسلخانوارToolStripMenuItem.Text = "ارسال به اکسل خانوار";
            this.ارسالبهاکسلخانوارToolStripMenuItem.Click += new System.EventHandler(this.ارسالبهاکسلخانوارToolStripMenuItem_Click);
            // 
            // ارسالبهاکسلکلاعضایخانوارهاToolStripMenuItem
            // 
            this.ارسالبهاکسلکلاعضایخانوارهاToolStripMenuItem.Name = "ارسالبهاکسلکلاعضایخانوارهاToolStripMenuItem";
            this.ارسالبهاکسلکلاعضایخانوارهاToolStripMenuItem.Size = new System.Drawing.Size(240, 22);
            this.ارسالبهاکسلکلاعضایخانوارهاToolStripMenuItem.Text = "ارسال به اکسل کل اعضای خانوارها";
            this.ارسالبهاکسلکلاعضایخانوارهاToolStripMenuItem.Click += new System.EventHandler(this.ارسالبهاکسلکلاعضایخانوارهاToolStripMenuItem_Click);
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
            // toolStripButton1
            // 
			this.toolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.toolStripButton1.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButton1.Image")));
			this.toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.toolStripButton1.Name = "toolStripButton1";
			this.toolStripButton1.Size = new System.Drawing.Size(23, 22);
			this.toolStripButton1.Text = "دریافت از اکسل";
            this.toolStripButton1.Click += new System.EventHandler(this.toolStripButton1_Click);
            // 
            // BindingNavigatorSeparator1
            // 
            this.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1";
            this.BindingNavigatorSeparator1.Size = new System.Drawing.Size(6, 25);
            // 
            // Exel_Nemone
            // 
			this.Exel_Nemone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.Exel_Nemone.Image = ((System.Drawing.Image)(resources.GetObject("Exel_Nemone.Image")));
			this.Exel_Nemone.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.Exel_Nemone.Name = "Exel_Nemone";
			this.Exel_Nemone.Size = new System.Drawing.Size(23, 22);
			this.Exel_Nemone.Text = "دریافت اکسل نمونه";
            this.Exel_Nemone.Click += new System.EventHandler(this.Exel_Nemone_Click);
            // 
            // toolStripButton2
            // 
			this.toolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.toolStripButton2.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButton2.Image")));
			this.toolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.toolStripButton2.Name = "toolStripButton2";
			this.toolStripButton2.Size = new System.Drawing.Size(23, 22);
			this.toolStripButton2.Text = "دریافت اکسل راهنما";
            this.toolStripButton2.Click += new System.EventHandler(this.toolStripButton2_Click);
            // 
            // toolStripSeparator
            // 
            this.toolStripSeparator.Name = "toolStripSeparator";
            this.toolStripSeparator.Size = new System.Drawing.Size(6, 25);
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
            //GroupPanel2
            // 
            this.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control;
            this.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.GroupPanel2.Controls.Add(ButtonX5);
            this.GroupPanel2.Controls.Add(this.TAddress);
            this.GroupPanel2.Controls.Add(this.labelX7);
            this.GroupPanel2.Controls.Add(this.TCodePosti);
            this.GroupPanel2.Controls.Add(this.ChSaken);
            this.GroupPanel2.Controls.Add(this.TPelak);
            this.GroupPanel2.Controls.Add(this.labelX6);
            this.GroupPanel2.Controls.Add(this.labelX3);
            this.GroupPanel2.Controls.Add(this.LabelX2);
            this.GroupPanel2.Controls.Add(this.TKhiaban);
            this.GroupPanel2.Controls.Add(this.TPhone);
            this.GroupPanel2.Controls.Add(this.labelX4);
            this.GroupPanel2.Controls.Add(this.LabelX1);
            this.GroupPanel2.Controls.Add(this.TId);
            this.GroupPanel2.Controls.Add(this.TKuche);
            this.GroupPanel2.Controls.Add(this.labelX5);
            this.GroupPanel2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.GroupPanel2.Location = new System.Drawing.Point(0, 536);
            this.GroupPanel2.Margin = new Padding(0);
            this.GroupPanel2.Name = "GroupPanel2";
            this.GroupPanel2.Size = new System.Drawing.Size(1020, 114);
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
            // 
            //ButtonX5
            // 
            this.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.ButtonX5.Anchor = (System.Windows.Forms.AnchorStyles.None);
            this.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.ButtonX5.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.ButtonX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.ButtonX5.Location = new System.Drawing.Point(39, 18);
            this.ButtonX5.Name = "ButtonX5";
            this.ButtonX5.Size = new System.Drawing.Size(102, 72);
            this.ButtonX5.TabIndex = 176;
            this.ButtonX5.Text = "افراد خانواده";
            this.ButtonX5.Click += new System.EventHandler(this.ButtonX5_Click);
            // 
            // TAddress
            // 
            this.TAddress.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.TAddress.BackColor = System.Drawing.Color.White;
            this.TAddress.Border.Class = "TextBoxBorder";
            this.TAddress.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TAddress.Location = new System.Drawing.Point(161, 70);
            this.TAddress.MaxLength = 400;
            this.TAddress.Name = "TAddress";
            this.TAddress.NoeEjbariAll = fensaro.NoeEjbariAll.SadayeAdadi_FaqatMosbat_BaMamiz;
            this.TAddress.Size = new System.Drawing.Size(756, 20);
            this.TAddress.TabIndex = 8;
            this.TAddress.TypeAll = fensaro.TypeAll.Nothing;
            this.TAddress.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TAddress.TextChanged += new System.EventHandler(this.TAddress_TextChanged);
            // 
            // labelX7
            // 
            this.labelX7.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(923, 71);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(52, 15);
            this.labelX7.TabIndex = 41;
            this.labelX7.Text = "آدرس کامل";
            // 
            // TCodePosti
            // 
            this.TCodePosti.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.TCodePosti.BackColor = System.Drawing.Color.White;
            this.TCodePosti.Border.Class = "TextBoxBorder";
            this.TCodePosti.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TCodePosti.Location = new System.Drawing.Point(161, 44);
            this.TCodePosti.MaxLength = 10;
            this.TCodePosti.Name = "TCodePosti";
            this.TCodePosti.NoeEjbariAll = fensaro.NoeEjbariAll.SadayeAdadi_FaqatMosbat_BaMamiz;
            this.TCodePosti.ShortcutsEnabled = false;
            this.TCodePosti.Size = new System.Drawing.Size(201, 20);
            this.TCodePosti.TabIndex = 7;
            this.TCodePosti.TypeAll = fensaro.TypeAll.Adadi_FaqatMosbat;
            this.TCodePosti.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TCodePosti.Leave += new System.EventHandler(this.TCodePosti_Leave);
            this.TCodePosti.TextChanged += new System.EventHandler(this.TCodePosti_TextChanged);
            // 
            // ChSaken
            // 
            this.ChSaken.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.ChSaken.AutoSize = true;
            this.ChSaken.Location = new System.Drawing.Point(706, 21);
            this.ChSaken.Name = "ChSaken";
            this.ChSaken.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.ChSaken.Size = new System.Drawing.Size(89, 15);

            this.ChSaken.TabIndex = 2;
            this.ChSaken.Text = "ساکن در روستا";
            this.ChSaken.KeyDown += new System.Windows.Forms.KeyEventHandler(this.ChSaken_KeyDown);
            // 
            // TPelak
            // 
            this.TPelak.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.TPelak.BackColor = System.Drawing.Color.White;
            this.TPelak.Border.Class = "TextBoxBorder";
            this.TPelak.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TPelak.Location = new System.Drawing.Point(483, 44);
            this.TPelak.MaxLength = 100;
            this.TPelak.Name = "TPelak";
            this.TPelak.NoeEjbariAll = fensaro.NoeEjbariAll.SadayeAdadi_FaqatMosbat_BaMamiz;
            this.TPelak.Size = new System.Drawing.Size(114, 20);
            this.TPelak.TabIndex = 6;
            this.TPelak.TypeAll = fensaro.TypeAll.Nothing;
            this.TPelak.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TPelak.Leave += new System.EventHandler(this.TPelak_Leave);
            this.TPelak.TextChanged += new System.EventHandler(this.TPelak_TextChanged);
            // 
            // labelX6
            // 
            this.labelX6.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(368, 45);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(45, 15);
            this.labelX6.TabIndex = 18;
            this.labelX6.Text = "کد پستی";
            // 
            // labelX3
            // 
            this.labelX3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(383, 19);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(30, 15);
            this.labelX3.TabIndex = 12;
            this.labelX3.Text = "خیابان";
            // 
            // LabelX2
            // 
            this.LabelX2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.LabelX2.AutoSize = true;
            this.LabelX2.BackColor = System.Drawing.Color.Transparent;
            this.LabelX2.Location = new System.Drawing.Point(603, 19);
            this.LabelX2.Name = "LabelX2";
            this.LabelX2.Size = new System.Drawing.Size(45, 15);
            this.LabelX2.TabIndex = 10;
            this.LabelX2.Text = "تلفن ثابت";
            // 
            // TKhiaban
            // 
            this.TKhiaban.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.TKhiaban.BackColor = System.Drawing.Color.White;
            this.TKhiaban.Border.Class = "TextBoxBorder";
            this.TKhiaban.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TKhiaban.Location = new System.Drawing.Point(161, 18);
            this.TKhiaban.MaxLength = 150;
            this.TKhiaban.Name = "TKhiaban";
            this.TKhiaban.NoeEjbariAll = fensaro.NoeEjbariAll.SadayeAdadi_FaqatMosbat_BaMamiz;
            this.TKhiaban.Size = new System.Drawing.Size(201, 20);
            this.TKhiaban.TabIndex = 4;
            this.TKhiaban.TypeAll = fensaro.TypeAll.Nothing;
            this.TKhiaban.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TKhiaban.Leave += new System.EventHandler(this.TKhiaban_Leave);
            this.TKhiaban.TextChanged += new System.EventHandler(this.TKhiaban_TextChanged);
            // 
            // TPhone
            // 
            this.TPhone.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.TPhone.BackColor = System.Drawing.Color.White;
            this.TPhone.Border.Class = "TextBoxBorder";
            this.TPhone.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TPhone.Location = new System.Drawing.Point(483, 18);
            this.TPhone.MaxLength = 8;
            this.TPhone.Name = "TPhone";
            this.TPhone.NoeEjbariAll = fensaro.NoeEjbariAll.SadayeAdadi_FaqatMosbat_BaMamiz;
            this.TPhone.ShortcutsEnabled = false;
            this.TPhone.Size = new System.Drawing.Size(114, 20);
            this.TPhone.TabIndex = 3;
            this.TPhone.TypeAll = fensaro.TypeAll.Address;
            this.TPhone.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TPhone.TextChanged += new System.EventHandler(this.TPhone_TextChanged);
            // 
            // labelX4
            // 
            this.labelX4.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(949, 45);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(26, 15);
            this.labelX4.TabIndex = 14;
            this.labelX4.Text = "کوچه";
            // 
            // LabelX1
            // 
            this.LabelX1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.LabelX1.AutoSize = true;
            this.LabelX1.BackColor = System.Drawing.Color.Transparent;
            this.LabelX1.Location = new System.Drawing.Point(962, 21);
            this.LabelX1.Name = "LabelX1";
            this.LabelX1.Size = new System.Drawing.Size(13, 15);
            this.LabelX1.TabIndex = 8;
            this.LabelX1.Text = "کد";
            // 
            // TId
            // 
            this.TId.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.TId.BackColor = System.Drawing.Color.White;
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId.Location = new System.Drawing.Point(811, 18);
            this.TId.MaxLength = 15;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.SadayeAdadi_FaqatMosbat_BaMamiz;
            this.TId.ShortcutsEnabled = false;
            this.TId.Size = new System.Drawing.Size(106, 20);
            this.TId.TabIndex = 1;
            this.TId.TypeAll = fensaro.TypeAll.Adadi_FaqatMosbat;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
            // 
            // TKuche
            // 
            this.TKuche.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.TKuche.BackColor = System.Drawing.Color.White;
            this.TKuche.Border.Class = "TextBoxBorder";
            this.TKuche.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TKuche.Location = new System.Drawing.Point(706, 44);
            this.TKuche.MaxLength = 150;
            this.TKuche.Name = "TKuche";
            this.TKuche.NoeEjbariAll = fensaro.NoeEjbariAll.SadayeAdadi_FaqatMosbat_BaMamiz;
            this.TKuche.Size = new System.Drawing.Size(211, 20);
            this.TKuche.TabIndex = 5;
            this.TKuche.TypeAll = fensaro.TypeAll.Nothing;
            this.TKuche.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TKuche.Leave += new System.EventHandler(this.TKuche_Leave);
            this.TKuche.TextChanged += new System.EventHandler(this.TKuche_TextChanged);
            // 
            // labelX5
            // 
            this.labelX5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.None)));
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(625, 45);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(23, 15);
            this.labelX5.TabIndex = 16;
            this.labelX5.Text = "پلاک";
            // 
            // OfficeFormAdorner1 
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                                معرفی خانوارها";
			this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Silver;
			this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;

            // OpenFileDialog1
            // 
            this.OpenFileDialog1.FileName = "OpenFileDialog1";
            // Frm_ER_Khanevar
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.ClientSize = new System.Drawing.Size(1020, 650);
            this.Controls.Add(PanelEx1);
			this.Font = new System.Drawing.Font("Tahoma", 8F);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.KeyPreview = true;
			this.MaximizeBox = false;
			this.MaximumSize = new System.Drawing.Size(1020, 650);
			this.MinimizeBox = false;
			this.MinimumSize = new System.Drawing.Size(1020, 650);
			this.Name = "Frm_ER_Khanevar";
			this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
			this.ShowIcon = false;
			this.ShowInTaskbar = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Tag = "";
			this.Text = "معرفی خانوارها";
			this.Load += new System.EventHandler(this.Form_ER_Khanevar_Load);
			this.Shown += new System.EventHandler(this.Form_ER_Khanevar_Shown);
			this.VisibleChanged += new System.EventHandler(this.Form_ER_Khanevar_VisibleChanged);
			this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form_ER_Khanevar_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Form_ER_Khanevar_KeyDown);
			this.PanelEx1.ResumeLayout(false);
			this.PanelEx1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
			this.BindingNavigator1.ResumeLayout(false);
			this.BindingNavigator1.PerformLayout();
			this.GroupPanel2.ResumeLayout(false);
			this.GroupPanel2.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
			this.ResumeLayout(false);
			#endregion

        }
		internal DevComponents.DotNetBar.PanelEx PanelEx1;
		internal System.Windows.Forms.BindingNavigator BindingNavigator1;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
		internal System.Windows.Forms.ToolStripButton SaveButton;
		internal System.Windows.Forms.ToolStripButton DeleteButton;
		internal System.Windows.Forms.ToolStripButton NewButton;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
		internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
		internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        internal DevComponents.DotNetBar.Controls.GroupPanel GroupPanel2;

        internal DevComponents.DotNetBar.LabelX LabelX1;
        internal fensaro.TextboxX_chekadAll TPhone;
        internal DevComponents.DotNetBar.LabelX LabelX2;
        internal fensaro.TextboxX_chekadAll TId;
        internal Janus.Windows.GridEX.GridEX Dg;
        internal DevComponents.DotNetBar.LabelX labelX3;

        internal DevComponents.DotNetBar.Controls.CheckBoxX ChSaken;

        internal fensaro.TextboxX_chekadAll TCodePosti;
        internal DevComponents.DotNetBar.LabelX labelX6;
        internal fensaro.TextboxX_chekadAll TPelak;
        internal DevComponents.DotNetBar.LabelX labelX5;
        internal fensaro.TextboxX_chekadAll TKuche;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal fensaro.TextboxX_chekadAll TKhiaban;
		internal fensaro.TextboxX_chekadAll TAddress;
        internal DevComponents.DotNetBar.LabelX labelX7;
        internal DevComponents.DotNetBar.ButtonX ButtonX5;
		internal System.Windows.Forms.ToolStripButton EditButton;
		internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
		internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
        private ToolStripButton ExportExcelButton;
        internal fensaro.TextboxX_chekadAll TDeh;
        internal DevComponents.DotNetBar.LabelX LDeh;
        internal DevComponents.DotNetBar.ButtonX buttonX1;
        private ToolStripButton toolStripButton1;
        internal OpenFileDialog OpenFileDialog1;
        private ToolStripButton Exel_Nemone;
        private ToolStripButton toolStripButton2;
        private ToolStripDropDownButton toolStripDropDownButton1;
        private ToolStripMenuItem ارسالبهاکسلخانوارToolStripMenuItem;
        private ToolStripMenuItem ارسالبهاکسلکلاعضایخانوارهاToolStripMenuItem;
        public string Id;
    }
}
