/*
 * Designer half of the main window. It builds the ribbon's tabs, groups and buttons, the uiTab1
 * page strip, the status bar and Timer1, and subscribes the handlers written in the other half.
 * Several buttons are wired to handlers whose names carry another number, for example
 * buttonCommand48 to buttonCommand9_Click and buttonCommand28 to buttonCommand49_Click_1. So the
 * subscription, not the name, tells which code a button runs. Some tabs and groups start hidden
 * here, and Form_main1_Load hides more at run time according to the user codes.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using Janus.Windows.Ribbon;
using System.Data.SqlClient;
using System.Collections.Generic;
using DevComponents.DotNetBar;
using Janus.Windows.UI.Tab;
using Fensaro;
using FarsiMessageBox;

namespace Bravara
{
    partial class Frm_main1
    {
        /// <summary>
        /// Holds Timer1, the only component created with this container, so Dispose releases it.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Disposes the container's components only on an explicit dispose; the base call releases
        /// the controls.
        /// </summary>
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_main1));
            this.ribbon1 = new Janus.Windows.Ribbon.Ribbon();
            this.ribbonTab1 = new Janus.Windows.Ribbon.RibbonTab();
            this.ribbonGroup1 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand1 = new Janus.Windows.Ribbon.ButtonCommand();
            this.buttonCommand2 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup39 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand19 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup38 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand15 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup40 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand13 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup36 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand17 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup2 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand14 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup37 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand16 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup7 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand12 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup35 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand18 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup41 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand3 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup42 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand47 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup48 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand58 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup58 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand68 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonTab3 = new Janus.Windows.Ribbon.RibbonTab();
            this.ribbonGroup9 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand20 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup10 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand24 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup11 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand23 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup12 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand21 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup13 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand25 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup14 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand26 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonTab4 = new Janus.Windows.Ribbon.RibbonTab();
            this.ribbonGroup16 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand30 = new Janus.Windows.Ribbon.ButtonCommand();
            this.buttonCommand57 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup19 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand31 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup34 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand46 = new Janus.Windows.Ribbon.ButtonCommand();
            this.buttonCommand53 = new Janus.Windows.Ribbon.ButtonCommand();
            this.buttonCommand54 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup45 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand50 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup8 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand4 = new Janus.Windows.Ribbon.ButtonCommand();
            this.buttonCommand22 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonTab7 = new Janus.Windows.Ribbon.RibbonTab();
            this.ribbonGroup43 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand49 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup49 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand59 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup56 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand64 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup57 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand65 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup50 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand60 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup51 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand61 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonTab10 = new Janus.Windows.Ribbon.RibbonTab();
            this.ribbonGroup53 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand63 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup54 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand66 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup55 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand67 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonTab9 = new Janus.Windows.Ribbon.RibbonTab();
            this.ribbonGroup52 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand62 = new Janus.Windows.Ribbon.ButtonCommand();
            this.پیام = new Janus.Windows.Ribbon.RibbonTab();
            this.ribbonGroup47 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand55 = new Janus.Windows.Ribbon.ButtonCommand();
            this.buttonCommand56 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonTab5 = new Janus.Windows.Ribbon.RibbonTab();
            this.ribbonGroup20 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand33 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup21 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand32 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup22 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand34 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup23 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand35 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup24 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand36 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonTab6 = new Janus.Windows.Ribbon.RibbonTab();
            this.ribbonGroup25 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand37 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup26 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand38 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonTab2 = new Janus.Windows.Ribbon.RibbonTab();
            this.ribbonGroup27 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand40 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup28 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand39 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup30 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand42 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup31 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand43 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup32 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand44 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup33 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand45 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup29 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand41 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonTab8 = new Janus.Windows.Ribbon.RibbonTab();
            this.ribbonGroup4 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand7 = new Janus.Windows.Ribbon.ButtonCommand();
            this.buttonCommand8 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup3 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand5 = new Janus.Windows.Ribbon.ButtonCommand();
            this.buttonCommand6 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup5 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand9 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup6 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand10 = new Janus.Windows.Ribbon.ButtonCommand();
            this.buttonCommand11 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup18 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand48 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup15 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand28 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup17 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand29 = new Janus.Windows.Ribbon.ButtonCommand();
            this.ribbonGroup59 = new Janus.Windows.Ribbon.RibbonGroup();
            this.buttonCommand69 = new Janus.Windows.Ribbon.ButtonCommand();
            this.uiTab1 = new Janus.Windows.UI.Tab.UITab();
            this.buttonCommand52 = new Janus.Windows.Ribbon.ButtonCommand();
            this.buttonCommand27 = new Janus.Windows.Ribbon.ButtonCommand();
            this.buttonCommand51 = new Janus.Windows.Ribbon.ButtonCommand();
            this.Timer1 = new System.Windows.Forms.Timer(this.components);
            this.ribbonStatusBar1 = new Janus.Windows.Ribbon.RibbonStatusBar();
            this.labelCommand8 = new Janus.Windows.Ribbon.LabelCommand();
            this.labelCommand7 = new Janus.Windows.Ribbon.LabelCommand();
            this.labelCommand5 = new Janus.Windows.Ribbon.LabelCommand();
            this.labelCommand2 = new Janus.Windows.Ribbon.LabelCommand();
            this.labelCommand1 = new Janus.Windows.Ribbon.LabelCommand();
            this.ToolStripStatusLabel3 = new Janus.Windows.Ribbon.LabelCommand();
            this.labelCommand3 = new Janus.Windows.Ribbon.LabelCommand();
            this.ToolStripStatusLabel2 = new Janus.Windows.Ribbon.LabelCommand();
            this.labelCommand6 = new Janus.Windows.Ribbon.LabelCommand();
            this.ToolStripStatusLabel1 = new Janus.Windows.Ribbon.LabelCommand();
            this.labelCommand4 = new Janus.Windows.Ribbon.LabelCommand();
            this.ribbonGroup44 = new Janus.Windows.Ribbon.RibbonGroup();
            this.ribbonGroup46 = new Janus.Windows.Ribbon.RibbonGroup();
            ((System.ComponentModel.ISupportInitialize)(this.ribbon1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.uiTab1)).BeginInit();
            this.SuspendLayout();
            this.ribbon1.ControlBoxDoubleClickAction = Janus.Windows.Ribbon.ControlBoxDoubleClickAction.CloseTab;
            this.ribbon1.Location = new System.Drawing.Point(0, 0);
            this.ribbon1.Name = "ribbon1";
            this.ribbon1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ribbon1.ShowCustomizeButton = false;
            this.ribbon1.ShowQuickCustomizeMenu = false;
            this.ribbon1.Size = new System.Drawing.Size(903, 146);
            this.ribbon1.SuperTipComponent.AutoPopDelay = 2000;
            this.ribbon1.SuperTipComponent.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.ribbon1.SuperTipComponent.ImageList = null;
            this.ribbon1.TabIndex = 0;
            this.ribbon1.Tabs.AddRange(new Janus.Windows.Ribbon.RibbonTab[] {
            this.ribbonTab1,
            this.ribbonTab3,
            this.ribbonTab4,
            this.ribbonTab7,
            this.ribbonTab10,
            this.ribbonTab9,
            this.پیام,
            this.ribbonTab5,
            this.ribbonTab6,
            this.ribbonTab2,
            this.ribbonTab8});
            this.ribbon1.CommandClick += new Janus.Windows.Ribbon.CommandEventHandler(this.ribbon1_CommandClick);

            this.ribbonTab1.Groups.AddRange(new Janus.Windows.Ribbon.RibbonGroup[] {
            this.ribbonGroup1,
            this.ribbonGroup39,
            this.ribbonGroup38,
            this.ribbonGroup40,
            this.ribbonGroup36,
            this.ribbonGroup2,
            this.ribbonGroup37,
            this.ribbonGroup7,
            this.ribbonGroup35,
            this.ribbonGroup41,
            this.ribbonGroup42,
            this.ribbonGroup48,
             this.ribbonGroup58});
            this.ribbonTab1.Key = "ribbonTab1";
            this.ribbonTab1.Name = "ribbonTab1";
            this.ribbonTab1.Text = "اطلاعات پایه";
            this.ribbonGroup1.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand1,
            this.buttonCommand2});
            this.ribbonGroup1.Key = "ribbonGroup1";
            this.ribbonGroup1.Name = "ribbonGroup1";
            this.ribbonGroup1.Text = "مدیریت";
            this.buttonCommand1.Key = "buttonCommand1";
            this.buttonCommand1.Name = "buttonCommand1";
            this.buttonCommand1.Shortcut = System.Windows.Forms.Shortcut.Ins;
            this.buttonCommand1.Text = "  سال مالی  ";
            this.buttonCommand1.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand1_Click);
            this.buttonCommand2.Key = "buttonCommand2";
            this.buttonCommand2.Name = "buttonCommand2";
            this.buttonCommand2.Text = "  دهیاری  ";
            this.buttonCommand2.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand2_Click);
            this.ribbonGroup39.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand19});
            this.ribbonGroup39.Key = "ribbonGroup39";
            this.ribbonGroup39.Name = "ribbonGroup39";
            this.buttonCommand19.Key = "buttonCommand19";
            this.buttonCommand19.Name = "buttonCommand19";
            this.buttonCommand19.Text = " نسبت خانوادگی";
            this.buttonCommand19.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand19_Click);
            this.ribbonGroup38.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand15});
            this.ribbonGroup38.Key = "ribbonGroup38";
            this.ribbonGroup38.Name = "ribbonGroup38";
            this.buttonCommand15.Key = "buttonCommand15";
            this.buttonCommand15.Name = "buttonCommand15";
            this.buttonCommand15.Text = "  مدارک تحصیلی";
            this.buttonCommand15.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand15_Click);
            this.ribbonGroup40.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand13});
            this.ribbonGroup40.Key = "ribbonGroup40";
            this.ribbonGroup40.Name = "ribbonGroup40";
            this.buttonCommand13.Key = "buttonCommand13";
            this.buttonCommand13.Name = "buttonCommand13";
            this.buttonCommand13.Text = " انواع شغل";
            this.buttonCommand13.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand13_Click);
            this.ribbonGroup36.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand17});
            this.ribbonGroup36.Key = "ribbonGroup36";
            this.ribbonGroup36.Name = "ribbonGroup36";
            this.buttonCommand17.Key = "buttonCommand17";
            this.buttonCommand17.Name = "buttonCommand17";
            this.buttonCommand17.Text = " انواع زمین";
            this.buttonCommand17.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand17_Click);
            this.ribbonGroup2.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand14});
            this.ribbonGroup2.Key = "ribbonGroup2";
            this.ribbonGroup2.Name = "ribbonGroup2";
            this.buttonCommand14.Key = "buttonCommand14";
            this.buttonCommand14.Name = "buttonCommand14";
            this.buttonCommand14.Text = " انواع کاربری";
            this.buttonCommand14.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand14_Click);
            this.ribbonGroup37.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand16});
            this.ribbonGroup37.Key = "ribbonGroup37";
            this.ribbonGroup37.Name = "ribbonGroup37";
            this.buttonCommand16.Key = "buttonCommand16";
            this.buttonCommand16.Name = "buttonCommand16";
            this.buttonCommand16.Text = " انواع اماکن";
            this.buttonCommand16.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand16_Click);
            this.ribbonGroup7.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand12});
            this.ribbonGroup7.Key = "ribbonGroup7";
            this.ribbonGroup7.Name = "ribbonGroup7";
            this.buttonCommand12.Key = "buttonCommand12";
            this.buttonCommand12.Name = "buttonCommand12";
            this.buttonCommand12.Text = " انواع ادوات";
            this.buttonCommand12.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand12_Click);
            this.ribbonGroup35.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand18});
            this.ribbonGroup35.Key = "ribbonGroup35";
            this.ribbonGroup35.Name = "ribbonGroup35";
            this.buttonCommand18.Key = "buttonCommand18";
            this.buttonCommand18.Name = "buttonCommand18";
            this.buttonCommand18.Text = "  انواع صنف";
            this.buttonCommand18.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand18_Click);
            this.ribbonGroup41.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand3});
            this.ribbonGroup41.Key = "ribbonGroup41";
            this.ribbonGroup41.Name = "ribbonGroup41";
            this.buttonCommand3.Key = "buttonCommand3";
            this.buttonCommand3.Name = "buttonCommand3";
            this.buttonCommand3.Text = " نوع ساختمان";
            this.buttonCommand3.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand3_Click);
            this.ribbonGroup42.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand47});
            this.ribbonGroup42.Key = "ribbonGroup42";
            this.ribbonGroup42.Name = "ribbonGroup42";
            this.buttonCommand47.Key = "buttonCommand47";
            this.buttonCommand47.Name = "buttonCommand47";
            this.buttonCommand47.Text = " بلوک بندی ";
            this.buttonCommand47.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand47_Click);
            this.ribbonGroup48.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
             this.buttonCommand58});
            this.ribbonGroup48.Key = "ribbonGroup48";
            this.ribbonGroup48.Name = "ribbonGroup48";

            this.buttonCommand58.Key = "buttonCommand58";
            this.buttonCommand58.Name = "buttonCommand58";
            this.buttonCommand58.Text = "بانک";
            this.buttonCommand58.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand58_Click);
            this.ribbonGroup58.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
             this.buttonCommand68});
            this.ribbonGroup58.Key = "ribbonGroup58";
            this.ribbonGroup58.Name = "ribbonGroup58";
            this.buttonCommand68.Key = "buttonCommand68";
            this.buttonCommand68.Name = "buttonCommand68";
            this.buttonCommand68.Text = " ارزش افزوده";
            this.buttonCommand68.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand68_Click);
            this.ribbonTab3.Groups.AddRange(new Janus.Windows.Ribbon.RibbonGroup[] {
            this.ribbonGroup9,
            this.ribbonGroup10,
            this.ribbonGroup11,
            this.ribbonGroup12,
            this.ribbonGroup13,
            this.ribbonGroup14});
            this.ribbonTab3.Key = "ribbonTab3";
            this.ribbonTab3.Name = "ribbonTab3";
            this.ribbonTab3.Text = "اطلاعات روستا";
            this.ribbonGroup9.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand20});
            this.ribbonGroup9.Key = "ribbonGroup9";
            this.ribbonGroup9.Name = "ribbonGroup9";
            this.buttonCommand20.Key = "buttonCommand20";
            this.buttonCommand20.Name = "buttonCommand20";
            this.buttonCommand20.Text = " اطلاعات  خانوار  ";
            this.buttonCommand20.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand20_Click);
            this.ribbonGroup10.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand24});
            this.ribbonGroup10.Key = "ribbonGroup10";
            this.ribbonGroup10.Name = "ribbonGroup10";
            this.buttonCommand24.Key = "buttonCommand24";
            this.buttonCommand24.Name = "buttonCommand24";
            this.buttonCommand24.Text = "  زمین ها  ";
            this.buttonCommand24.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand24_Click);
            this.ribbonGroup11.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand23});
            this.ribbonGroup11.Key = "ribbonGroup11";
            this.ribbonGroup11.Name = "ribbonGroup11";
            this.buttonCommand23.Key = "buttonCommand23";
            this.buttonCommand23.Name = "buttonCommand23";
            this.buttonCommand23.Text = " اماکن عمومی";
            this.buttonCommand23.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand23_Click);
            this.ribbonGroup12.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand21});
            this.ribbonGroup12.Key = "ribbonGroup12";
            this.ribbonGroup12.Name = "ribbonGroup12";
            this.buttonCommand21.Key = "buttonCommand21";
            this.buttonCommand21.Name = "buttonCommand21";
            this.buttonCommand21.Text = " اماکن خصوصی";
            this.buttonCommand21.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand21_Click);
            this.ribbonGroup13.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand25});
            this.ribbonGroup13.Key = "ribbonGroup13";
            this.ribbonGroup13.Name = "ribbonGroup13";
            this.buttonCommand25.Key = "buttonCommand25";
            this.buttonCommand25.Name = "buttonCommand25";
            this.buttonCommand25.Text = "   ادوات   ";
            this.buttonCommand25.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand25_Click);
            this.ribbonGroup14.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand26});
            this.ribbonGroup14.Key = "ribbonGroup14";
            this.ribbonGroup14.Name = "ribbonGroup14";
            this.buttonCommand26.Key = "buttonCommand26";
            this.buttonCommand26.Name = "buttonCommand26";
            this.buttonCommand26.Text = " پروانه کسب ";
            this.buttonCommand26.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand26_Click);
            this.ribbonTab4.Groups.AddRange(new Janus.Windows.Ribbon.RibbonGroup[] {
            this.ribbonGroup16,
            this.ribbonGroup19,
            this.ribbonGroup34,
            this.ribbonGroup45,
            this.ribbonGroup8});
            this.ribbonTab4.Key = "ribbonTab4";
            this.ribbonTab4.Name = "ribbonTab4";
            this.ribbonTab4.Text = "عوارض روستا";
            this.ribbonGroup16.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand30,
            this.buttonCommand57});
            this.ribbonGroup16.Key = "ribbonGroup16";
            this.ribbonGroup16.Name = "ribbonGroup16";
            this.ribbonGroup16.Text = "محاسبه عوارض";
            this.buttonCommand30.Key = "buttonCommand30";
            this.buttonCommand30.Name = "buttonCommand30";
            this.buttonCommand30.Text = " گروهی";
            this.buttonCommand30.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand30_Click);
            this.buttonCommand57.Key = "buttonCommand57";
            this.buttonCommand57.Name = "buttonCommand57";
            this.buttonCommand57.Text = " فردی";
            this.buttonCommand57.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand57_Click);
            this.ribbonGroup19.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand31});
            this.ribbonGroup19.Key = "ribbonGroup19";
            this.ribbonGroup19.Name = "ribbonGroup19";
            this.ribbonGroup19.Text = "مدیریت";
            this.buttonCommand31.Key = "buttonCommand31";
            this.buttonCommand31.Name = "buttonCommand31";
            this.buttonCommand31.Text = "عوارض";
            this.buttonCommand31.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand31_Click);
            this.ribbonGroup34.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand46,
            this.buttonCommand53,
            this.buttonCommand54});
            this.ribbonGroup34.Key = "ribbonGroup34";
            this.ribbonGroup34.Name = "ribbonGroup34";
            this.ribbonGroup34.Text = " ارزش معاملاتی";
            this.buttonCommand46.Key = "buttonCommand46";
            this.buttonCommand46.Name = "buttonCommand46";
            this.buttonCommand46.Text = "عرصه ";
            this.buttonCommand46.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand46_Click);
            this.buttonCommand53.Key = "buttonCommand53";
            this.buttonCommand53.Name = "buttonCommand53";
            this.buttonCommand53.Text = "  ضریب عوارض";
            this.buttonCommand53.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand53_Click);
            this.buttonCommand54.Key = "buttonCommand54";
            this.buttonCommand54.Name = "buttonCommand54";
            this.buttonCommand54.Text = "ساختمانها";
            this.buttonCommand54.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand54_Click);
            this.ribbonGroup45.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand50});
            this.ribbonGroup45.Key = "ribbonGroup45";
            this.ribbonGroup45.Name = "ribbonGroup45";
            this.buttonCommand50.Key = "buttonCommand50";
            this.buttonCommand50.Name = "buttonCommand50";
            this.buttonCommand50.Text = " مانده اول دوره";
            this.buttonCommand50.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand50_Click);
            this.ribbonGroup8.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand4,
            this.buttonCommand22});
            this.ribbonGroup8.Key = "ribbonGroup8";
            this.ribbonGroup8.Name = "ribbonGroup8";
            this.ribbonGroup8.Text = "گزارش";
            this.buttonCommand4.Key = "buttonCommand4";
            this.buttonCommand4.Name = "buttonCommand4";
            this.buttonCommand4.Text = " دفتر حساب";
            this.buttonCommand4.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand4_Click);
            this.buttonCommand22.Key = "buttonCommand22";
            this.buttonCommand22.Name = "buttonCommand22";
            this.buttonCommand22.Text = " مانده اشخاص";
            this.buttonCommand22.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand22_Click);
            this.ribbonTab7.Groups.AddRange(new Janus.Windows.Ribbon.RibbonGroup[] {
            this.ribbonGroup43,
            this.ribbonGroup49,
            this.ribbonGroup56,
            this.ribbonGroup57,
            this.ribbonGroup50,
            this.ribbonGroup51});
            this.ribbonTab7.Key = "ribbonTab7";
            this.ribbonTab7.Name = "ribbonTab7";
            this.ribbonTab7.Text = "پروانه";
            this.ribbonGroup43.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand49});
            this.ribbonGroup43.Key = "ribbonGroup43";
            this.ribbonGroup43.Name = "ribbonGroup43";
            this.buttonCommand49.Key = "buttonCommand49";
            this.buttonCommand49.Name = "buttonCommand49";
            this.buttonCommand49.Text = " پروانه ساختمان ";
            this.buttonCommand49.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand49_Click);
            this.ribbonGroup49.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand59});
            this.ribbonGroup49.Key = "ribbonGroup49";
            this.ribbonGroup49.Name = "ribbonGroup49";
            this.buttonCommand59.Key = "buttonCommand59";
            this.buttonCommand59.Name = "buttonCommand59";
            this.buttonCommand59.Text = " فرم های صدور پروانه";
            this.buttonCommand59.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand59_Click);
            this.ribbonGroup56.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand64});
            this.ribbonGroup56.Key = "ribbonGroup56";
            this.ribbonGroup56.Name = "ribbonGroup56";
            this.buttonCommand64.Key = "buttonCommand64";
            this.buttonCommand64.Name = "buttonCommand64";
            this.buttonCommand64.Text = " فرم های خارج از حریم";
            this.buttonCommand64.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand64_Click_1);
            this.ribbonGroup57.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand65});
            this.ribbonGroup57.Key = "ribbonGroup57";
            this.ribbonGroup57.Name = "ribbonGroup57";
            this.buttonCommand65.Key = "buttonCommand65";
            this.buttonCommand65.Name = "buttonCommand65";
            this.buttonCommand65.Text = " فرم های اخطاریه";
            this.buttonCommand65.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand65_Click_1);
            this.ribbonGroup50.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand60});
            this.ribbonGroup50.Key = "ribbonGroup50";
            this.ribbonGroup50.Name = "ribbonGroup50";
            this.ribbonGroup50.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.ribbonGroup50_Click);
            this.buttonCommand60.Key = "buttonCommand60";
            this.buttonCommand60.Name = "buttonCommand60";
            this.buttonCommand60.Text = " گزارش آماری پروانه ها";
            this.buttonCommand60.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand60_Click);
            this.ribbonGroup51.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand61});
            this.ribbonGroup51.Key = "ribbonGroup51";
            this.ribbonGroup51.Name = "ribbonGroup51";
            this.buttonCommand61.Key = "buttonCommand61";
            this.buttonCommand61.Name = "buttonCommand61";
            this.buttonCommand61.Text = " گزارش مرحله ای اشخاص";
            this.buttonCommand61.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand61_Click);

            this.ribbonTab10.Groups.AddRange(new Janus.Windows.Ribbon.RibbonGroup[] {
            this.ribbonGroup53,
            this.ribbonGroup54,
            this.ribbonGroup55});
            this.ribbonTab10.Key = "ribbonTab10";
            this.ribbonTab10.Name = "ribbonTab10";
            this.ribbonTab10.Text = "جلسات شورا";
            this.ribbonGroup53.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand63});
            this.ribbonGroup53.Key = "ribbonGroup53";
            this.ribbonGroup53.Name = "ribbonGroup53";
            this.buttonCommand63.Key = "buttonCommand63";
            this.buttonCommand63.Name = "buttonCommand63";
            this.buttonCommand63.Text = " لیست جلسات";
            this.buttonCommand63.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand63_Click);
            this.ribbonGroup54.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand66});
            this.ribbonGroup54.Key = "ribbonGroup54";
            this.ribbonGroup54.Name = "ribbonGroup54";
            this.buttonCommand66.Key = "buttonCommand66";
            this.buttonCommand66.Name = "buttonCommand66";
            this.buttonCommand66.Text = " جلسات جدید";
            this.buttonCommand66.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand64_Click);
            this.ribbonGroup55.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand67});
            this.ribbonGroup55.Key = "ribbonGroup55";
            this.ribbonGroup55.Name = "ribbonGroup55";
            this.buttonCommand67.Key = "buttonCommand67";
            this.buttonCommand67.Name = "buttonCommand67";
            this.buttonCommand67.Text = " تعریف اشخاص";
            this.buttonCommand67.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand65_Click);
            this.ribbonTab9.Groups.AddRange(new Janus.Windows.Ribbon.RibbonGroup[] {
            this.ribbonGroup52});
            this.ribbonTab9.Key = "ribbonTab9";
            this.ribbonTab9.Name = "ribbonTab9";
            this.ribbonTab9.Text = "پروژه های عمرانی";
            this.ribbonGroup52.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand62});
            this.ribbonGroup52.Key = "ribbonGroup52";
            this.ribbonGroup52.Name = "ribbonGroup52";
            this.buttonCommand62.Key = "buttonCommand62";
            this.buttonCommand62.Name = "buttonCommand62";
            this.buttonCommand62.Text = " پروژه های عمرانی";
            this.buttonCommand62.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand62_Click);

            this.پیام.Groups.AddRange(new Janus.Windows.Ribbon.RibbonGroup[] {
            this.ribbonGroup47});
            this.پیام.Key = "ribbonTab9";
            this.پیام.Name = "پیام";
            this.پیام.Text = "پیام";
            this.ribbonGroup47.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand55,
            this.buttonCommand56});
            this.ribbonGroup47.Key = "ribbonGroup47";
            this.ribbonGroup47.Name = "ribbonGroup47";
            this.buttonCommand55.Key = "buttonCommand55";
            this.buttonCommand55.Name = "buttonCommand55";
            this.buttonCommand55.Text = "ارسال";
            this.buttonCommand55.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand55_Click_2);
            this.buttonCommand56.Key = "buttonCommand56";
            this.buttonCommand56.Name = "buttonCommand56";
            this.buttonCommand56.Text = "  گزارش پیام های ارسالی";
            this.buttonCommand56.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand56_Click_2);

            this.ribbonTab5.Groups.AddRange(new Janus.Windows.Ribbon.RibbonGroup[] {
            this.ribbonGroup20,
            this.ribbonGroup21,
            this.ribbonGroup22,
            this.ribbonGroup23,
            this.ribbonGroup24});
            this.ribbonTab5.Key = "ribbonTab5";
            this.ribbonTab5.Name = "ribbonTab5";
            this.ribbonTab5.Text = "دبیرخانه";
            this.ribbonTab5.Visible = false;
            this.ribbonGroup20.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand33});
            this.ribbonGroup20.Key = "ribbonGroup20";
            this.ribbonGroup20.Name = "ribbonGroup20";
            this.buttonCommand33.Key = "buttonCommand33";
            this.buttonCommand33.Name = "buttonCommand33";
            this.buttonCommand33.Text = " نامه ارسالی";
            this.ribbonGroup21.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand32});
            this.ribbonGroup21.Key = "ribbonGroup21";
            this.ribbonGroup21.Name = "ribbonGroup21";
            this.buttonCommand32.Key = "buttonCommand32";
            this.buttonCommand32.Name = "buttonCommand32";
            this.buttonCommand32.Text = " لیست نامه های ارسالی";
            this.ribbonGroup22.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand34});
            this.ribbonGroup22.Key = "ribbonGroup22";
            this.ribbonGroup22.Name = "ribbonGroup22";
            this.buttonCommand34.Key = "buttonCommand34";
            this.buttonCommand34.Name = "buttonCommand34";
            this.buttonCommand34.Text = " نامه دریافتی";
            this.ribbonGroup23.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand35});
            this.ribbonGroup23.Key = "ribbonGroup23";
            this.ribbonGroup23.Name = "ribbonGroup23";
            this.buttonCommand35.Key = "buttonCommand35";
            this.buttonCommand35.Name = "buttonCommand35";
            this.buttonCommand35.Text = " لیست نامه های دریافتی";
            this.ribbonGroup24.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand36});
            this.ribbonGroup24.Key = "ribbonGroup24";
            this.ribbonGroup24.Name = "ribbonGroup24";
            this.buttonCommand36.Key = "buttonCommand36";
            this.buttonCommand36.Name = "buttonCommand36";
            this.buttonCommand36.Text = " الگوی نامه";
            this.ribbonTab6.Groups.AddRange(new Janus.Windows.Ribbon.RibbonGroup[] {
            this.ribbonGroup25,
            this.ribbonGroup26});
            this.ribbonTab6.Key = "ribbonTab6";
            this.ribbonTab6.Name = "ribbonTab6";
            this.ribbonTab6.Text = "مصوبات شورا";
            this.ribbonTab6.Visible = false;
            this.ribbonGroup25.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand37});
            this.ribbonGroup25.Key = "ribbonGroup25";
            this.ribbonGroup25.Name = "ribbonGroup25";
            this.buttonCommand37.Key = "buttonCommand37";
            this.buttonCommand37.Name = "buttonCommand37";
            this.buttonCommand37.Text = " مصوبات شورا";
            this.ribbonGroup26.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand38});
            this.ribbonGroup26.Key = "ribbonGroup26";
            this.ribbonGroup26.Name = "ribbonGroup26";
            this.buttonCommand38.Key = "buttonCommand38";
            this.buttonCommand38.Name = "buttonCommand38";
            this.buttonCommand38.Text = " لیست مصوبات شورا";
            this.ribbonTab2.Groups.AddRange(new Janus.Windows.Ribbon.RibbonGroup[] {
            this.ribbonGroup27,
            this.ribbonGroup28,
            this.ribbonGroup30,
            this.ribbonGroup31,
            this.ribbonGroup32,
            this.ribbonGroup33,
            this.ribbonGroup29});
            this.ribbonTab2.Key = "ribbonTab2";
            this.ribbonTab2.Name = "ribbonTab2";
            this.ribbonTab2.Text = "پیامک";
            this.ribbonTab2.Visible = false;
            this.ribbonGroup27.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand40});
            this.ribbonGroup27.Key = "ribbonGroup27";
            this.ribbonGroup27.Name = "ribbonGroup27";
            this.buttonCommand40.Key = "buttonCommand40";
            this.buttonCommand40.Name = "buttonCommand40";
            this.buttonCommand40.Text = " ارسال پیام";
            this.ribbonGroup28.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand39});
            this.ribbonGroup28.Key = "ribbonGroup28";
            this.ribbonGroup28.Name = "ribbonGroup28";
            this.buttonCommand39.Key = "buttonCommand39";
            this.buttonCommand39.Name = "buttonCommand39";
            this.buttonCommand39.Text = " دفترچه تلفن";
            this.ribbonGroup30.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand42});
            this.ribbonGroup30.Key = "ribbonGroup30";
            this.ribbonGroup30.Name = "ribbonGroup30";
            this.buttonCommand42.Key = "buttonCommand42";
            this.buttonCommand42.Name = "buttonCommand42";
            this.buttonCommand42.Text = " لیست پیام ارسالی";
            this.ribbonGroup31.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand43});
            this.ribbonGroup31.Key = "ribbonGroup31";
            this.ribbonGroup31.Name = "ribbonGroup31";
            this.buttonCommand43.Key = "buttonCommand43";
            this.buttonCommand43.Name = "buttonCommand43";
            this.buttonCommand43.Text = " لیست پیام دریافتی";
            this.ribbonGroup32.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand44});
            this.ribbonGroup32.Key = "ribbonGroup32";
            this.ribbonGroup32.Name = "ribbonGroup32";
            this.buttonCommand44.Key = "buttonCommand44";
            this.buttonCommand44.Name = "buttonCommand44";
            this.buttonCommand44.Text = " میزان اعتبار";
            this.ribbonGroup33.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand45});
            this.ribbonGroup33.Key = "ribbonGroup33";
            this.ribbonGroup33.Name = "ribbonGroup33";
            this.buttonCommand45.Key = "buttonCommand45";
            this.buttonCommand45.Name = "buttonCommand45";
            this.buttonCommand45.Text = " خرید اعتبار";
            this.ribbonGroup29.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand41});
            this.ribbonGroup29.Key = "ribbonGroup29";
            this.ribbonGroup29.Name = "ribbonGroup29";
            this.buttonCommand41.Key = "buttonCommand41";
            this.buttonCommand41.Name = "buttonCommand41";
            this.buttonCommand41.Text = " تنظیمات پیامک";
            this.ribbonTab8.Groups.AddRange(new Janus.Windows.Ribbon.RibbonGroup[] {
            this.ribbonGroup4,
            this.ribbonGroup3,
            this.ribbonGroup5,
            this.ribbonGroup6,
            this.ribbonGroup18,
            this.ribbonGroup15,
            this.ribbonGroup17,
            this.ribbonGroup59});
            this.ribbonTab8.Key = "ribbonTab8";
            this.ribbonTab8.Name = "ribbonTab8";
            this.ribbonTab8.Text = "امکانات";
            this.ribbonGroup4.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand7,
            this.buttonCommand8});
            this.ribbonGroup4.Key = "ribbonGroup4";
            this.ribbonGroup4.Name = "ribbonGroup4";
            this.ribbonGroup4.Text = "پشتیبان ";
            this.ribbonGroup4.Visible = false;
            this.buttonCommand7.Key = "buttonCommand7";
            this.buttonCommand7.Name = "buttonCommand7";
            this.buttonCommand7.Text = " تهیه نسخه پشتیبان";
            this.buttonCommand8.Key = "buttonCommand8";
            this.buttonCommand8.Name = "buttonCommand8";
            this.buttonCommand8.Text = " بازیابی نسخه پشتیبان";
            this.ribbonGroup3.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand5,
            this.buttonCommand6});
            this.ribbonGroup3.Key = "ribbonGroup3";
            this.ribbonGroup3.Name = "ribbonGroup3";
            this.ribbonGroup3.Text = "مدیریت کاربران";
            this.ribbonGroup3.Visible = false;
            this.buttonCommand5.Key = "buttonCommand5";
            this.buttonCommand5.LargeImage = ((System.Drawing.Image)(resources.GetObject("buttonCommand5.LargeImage")));
            this.buttonCommand5.Name = "buttonCommand5";
            this.buttonCommand5.Text = "  کاربران  ";
            this.buttonCommand6.Key = "buttonCommand6";
            this.buttonCommand6.LargeImage = ((System.Drawing.Image)(resources.GetObject("buttonCommand6.LargeImage")));
            this.buttonCommand6.Name = "buttonCommand6";
            this.buttonCommand6.Text = " تغییر رمز";
            this.ribbonGroup5.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand9});
            this.ribbonGroup5.Key = "ribbonGroup5";
            this.ribbonGroup5.Name = "ribbonGroup5";
            this.ribbonGroup5.Visible = false;
            this.buttonCommand9.Key = "buttonCommand9";
            this.buttonCommand9.Name = "buttonCommand9";
            this.buttonCommand9.Text = " حذف پایگاه داده";
            this.ribbonGroup6.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand10,
            this.buttonCommand11});
            this.ribbonGroup6.Key = "ribbonGroup6";
            this.ribbonGroup6.Name = "ribbonGroup6";
            this.ribbonGroup6.Text = "آریانوا";
            this.buttonCommand10.Key = "buttonCommand10";
            this.buttonCommand10.Name = "buttonCommand10";
            this.buttonCommand10.Text = "راهنما";
            this.buttonCommand10.Visible = false;
            this.buttonCommand11.Key = "buttonCommand11";
            this.buttonCommand11.Name = "buttonCommand11";
            this.buttonCommand11.Text = "  درباره ما  ";
            this.buttonCommand11.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand11_Click);
            this.ribbonGroup18.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand48});
            this.ribbonGroup18.Key = "ribbonGroup18";
            this.ribbonGroup18.Name = "ribbonGroup18";
            this.buttonCommand48.Key = "buttonCommand48";
            this.buttonCommand48.Name = "buttonCommand48";
            this.buttonCommand48.Text = " حذف اطلاعات";
            this.buttonCommand48.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand9_Click);
            this.ribbonGroup15.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand28});
            this.ribbonGroup15.Key = "ribbonGroup15";
            this.ribbonGroup15.Name = "ribbonGroup15";
            this.buttonCommand28.Key = "buttonCommand28";
            this.buttonCommand28.Name = "buttonCommand28";
            this.buttonCommand28.Text = " بازکردن قفل شبکه";
            this.buttonCommand28.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand49_Click_1);
            this.ribbonGroup17.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand29});
            this.ribbonGroup17.Key = "ribbonGroup17";
            this.ribbonGroup17.Name = "ribbonGroup17";
            this.buttonCommand29.Key = "buttonCommand29";
            this.buttonCommand29.Name = "buttonCommand29";
            this.buttonCommand29.Text = "امضاکنندگان";
            this.buttonCommand29.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand29_Click);
            this.ribbonGroup59.Commands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.buttonCommand69});
            this.ribbonGroup59.Key = "ribbonGroup59";
            this.ribbonGroup59.Name = "ribbonGroup59";
            this.buttonCommand69.Key = "buttonCommand69";
            this.buttonCommand69.Name = "buttonCommand69";
            this.buttonCommand69.Text = "تنظیمات";
            this.buttonCommand69.Click += new Janus.Windows.Ribbon.CommandEventHandler(this.buttonCommand69_Click);
            this.uiTab1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
            | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right));
            this.uiTab1.BackColor = System.Drawing.Color.LightBlue;
            this.uiTab1.FlatBorderColor = System.Drawing.SystemColors.ButtonFace;
            this.uiTab1.Location = new System.Drawing.Point(0, 146);
            this.uiTab1.Name = "uiTab1";
            this.uiTab1.ShowCloseButton = true;
            this.uiTab1.Size = new System.Drawing.Size(903, 109);
            this.uiTab1.TabIndex = 18;
            this.uiTab1.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2007;
            this.uiTab1.ClosingTab += new Janus.Windows.UI.Tab.TabCancelEventHandler(this.uiTab1_ClosingTab);
            this.uiTab1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.uiTab1_KeyDown);

            this.buttonCommand52.Key = "buttonCommand52";
            this.buttonCommand52.Name = "buttonCommand52";
            this.buttonCommand52.Text = " مدیریت عوارض";

            this.buttonCommand27.Key = "buttonCommand52";
            this.buttonCommand27.Name = "buttonCommand52";
            this.buttonCommand27.Text = " مدیریت عوارض";

            this.buttonCommand51.Key = "buttonCommand52";
            this.buttonCommand51.Name = "buttonCommand52";
            this.buttonCommand51.Text = " مدیریت عوارض";
            this.Timer1.Enabled = true;
            this.Timer1.Tick += new System.EventHandler(this.Timer1_Tick);

            this.ribbonStatusBar1.ImageSize = new System.Drawing.Size(16, 16);
            this.ribbonStatusBar1.Location = new System.Drawing.Point(0, 254);
            this.ribbonStatusBar1.Name = "ribbonStatusBar1";
            this.ribbonStatusBar1.Office2007CustomColor = System.Drawing.Color.Empty;
            this.ribbonStatusBar1.RightPanelCommands.AddRange(new Janus.Windows.Ribbon.CommandBase[] {
            this.labelCommand8,
            this.labelCommand7,
            this.labelCommand5,
            this.labelCommand2,
            this.labelCommand1,
            this.ToolStripStatusLabel3,
            this.labelCommand3,
            this.ToolStripStatusLabel2,
            this.labelCommand6,
            this.ToolStripStatusLabel1});
            this.ribbonStatusBar1.ShowToolTips = false;
            this.ribbonStatusBar1.Size = new System.Drawing.Size(903, 23);
            this.ribbonStatusBar1.SuperTipComponent.AutoPopDelay = 2000;
            this.ribbonStatusBar1.SuperTipComponent.ImageList = null;
            this.ribbonStatusBar1.TabIndex = 19;
            this.ribbonStatusBar1.UseCompatibleTextRendering = false;
            this.labelCommand8.Key = "labelCommand8";
            this.labelCommand8.Name = "labelCommand8";
            this.labelCommand8.Text = resources.GetString("labelCommand8.Text");
            this.labelCommand7.Key = "labelCommand7";
            this.labelCommand7.Name = "labelCommand7";
            this.labelCommand7.Text = "labelCommand7";
            this.labelCommand5.Key = "labelCommand5";
            this.labelCommand5.Name = "labelCommand5";
            this.labelCommand5.Text = "          ";
            this.labelCommand2.Key = "labelCommand2";
            this.labelCommand2.Name = "labelCommand2";
            this.labelCommand2.Text = "labelCommand2";
            this.labelCommand1.Key = "labelCommand1";
            this.labelCommand1.Name = "labelCommand1";
            this.labelCommand1.Text = "          ";
            this.ToolStripStatusLabel3.Key = "labelCommand2";
            this.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3";
            this.ToolStripStatusLabel3.Text = "ToolStripStatusLabel3";
            this.labelCommand3.Key = "labelCommand3";
            this.labelCommand3.Name = "labelCommand3";
            this.labelCommand3.Text = "          ";
            this.ToolStripStatusLabel2.Key = "labelCommand4";
            this.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2";
            this.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2";
            this.labelCommand6.Key = "labelCommand6";
            this.labelCommand6.Name = "labelCommand6";
            this.labelCommand6.Text = "          ";
            this.ToolStripStatusLabel1.Key = "labelCommand5";
            this.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1";
            this.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1";
            this.labelCommand4.Key = "labelCommand6";
            this.labelCommand4.Name = "labelCommand6";
            this.labelCommand4.Text = "          ";
            this.ribbonGroup44.Key = "ribbonGroup44";
            this.ribbonGroup44.Name = "ribbonGroup44";
            this.ribbonGroup44.Text = "گزارش";

            this.ribbonGroup46.Key = "ribbonGroup46";
            this.ribbonGroup46.Name = "ribbonGroup46";
            this.ribbonGroup46.Text = "پیامک";

            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.WhiteSmoke;
            this.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.ClientSize = new System.Drawing.Size(903, 277);
            this.Controls.Add(this.ribbonStatusBar1);
            this.Controls.Add(this.uiTab1);
            this.Controls.Add(this.ribbon1);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MinimumSize = new System.Drawing.Size(911, 279);
            this.Name = "Frm_main1";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "مدیریت اطلاعات دهیاری";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Load += new System.EventHandler(this.Form_main1_Load);
            this.Shown += new System.EventHandler(this.Frm_main1_Shown);
            this.VisibleChanged += new System.EventHandler(this.Frm_main1_VisibleChanged);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form_main1_FormClosing);
            ((System.ComponentModel.ISupportInitialize)(this.ribbon1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.uiTab1)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        /// <summary>
        /// Ribbon tabs appear in the order ribbonTab1, 3, 4, 7, 10, 9, پیام, 5, 6, 2, 8. Tabs 5, 6
        /// and 2 start hidden.
        /// </summary>
        private Janus.Windows.Ribbon.Ribbon ribbon1;
        private Janus.Windows.Ribbon.RibbonTab ribbonTab1;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup1;
        private Janus.Windows.Ribbon.RibbonTab ribbonTab3;
        private Janus.Windows.Ribbon.RibbonTab ribbonTab4;
        private Janus.Windows.Ribbon.RibbonTab ribbonTab5;
        private Janus.Windows.Ribbon.RibbonTab ribbonTab6;
        /// <summary>
        /// Also triggered by the Insert key shortcut.
        /// </summary>
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand1;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand2;
        private Janus.Windows.Ribbon.RibbonTab ribbonTab8;
        /// <summary>
        /// Groups 3, 4 and 5 start hidden, and their buttons 5 to 9 have no Click subscription.
        /// </summary>
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup3;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand5;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand6;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup4;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand7;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand8;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup5;
        /// <summary>
        /// Has no Click handler; buttonCommand9_Click is reached through buttonCommand48 instead.
        /// </summary>
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand9;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup7;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand12;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand13;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand14;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand15;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand16;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup6;
        /// <summary>
        /// Starts hidden and has no Click handler.
        /// </summary>
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand10;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand11;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand17;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand18;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand19;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand20;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup9;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup10;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand21;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup11;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand23;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup12;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand24;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup13;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand25;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup14;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand26;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup16;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand30;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup19;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand31;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup20;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand33;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup21;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand32;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup22;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand34;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup23;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup24;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand35;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand36;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup25;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand37;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup26;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand38;
        private Janus.Windows.Ribbon.RibbonTab ribbonTab2;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup27;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand40;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup28;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand39;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup30;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand42;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup31;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand43;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup29;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand41;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup32;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand44;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup33;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand45;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup34;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand46;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup2;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup35;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup36;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup37;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup38;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup39;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup40;
        /// <summary>
        /// Public host for the working forms. Its ClosingTab and KeyDown events go to the
        /// page-closing handlers, and ShowCloseButton gives the strip a close button.
        /// </summary>
        public Janus.Windows.UI.Tab.UITab uiTab1;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup41;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand3;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup42;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand47;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup45;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand50;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand52;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand27;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand51;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand53;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand54;
        /// <summary>
        /// Group of buttonCommand48; Form_main1_Load hides it unless calriro.set_data.code is
        /// "110".
        /// </summary>
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup18;
        /// <summary>
        /// Runs buttonCommand9_Click, the per-code_dy delete.
        /// </summary>
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand48;
        /// <summary>
        /// Enabled at design time with the default interval and registered in components; each tick
        /// runs Timer1_Tick.
        /// </summary>
        internal System.Windows.Forms.Timer Timer1;
        private Janus.Windows.Ribbon.RibbonStatusBar ribbonStatusBar1;
        private Janus.Windows.Ribbon.LabelCommand labelCommand1;
        /// <summary>
        /// At load, ToolStripStatusLabel1 gets the Getroz text and ToolStripStatusLabel3 the user
        /// name. ToolStripStatusLabel2 gets the clock on each tick.
        /// </summary>
        private Janus.Windows.Ribbon.LabelCommand ToolStripStatusLabel3;
        private Janus.Windows.Ribbon.LabelCommand labelCommand3;
        private Janus.Windows.Ribbon.LabelCommand ToolStripStatusLabel2;
        private Janus.Windows.Ribbon.LabelCommand ToolStripStatusLabel1;
        private Janus.Windows.Ribbon.LabelCommand labelCommand6;
        private Janus.Windows.Ribbon.LabelCommand labelCommand4;
        /// <summary>
        /// labelCommand2 and labelCommand7 show ClsFunction.Name_dy and NameSalmali and are
        /// refreshed on each timer tick.
        /// </summary>
        private Janus.Windows.Ribbon.LabelCommand labelCommand2;
        private Janus.Windows.Ribbon.LabelCommand labelCommand7;
        private Janus.Windows.Ribbon.LabelCommand labelCommand5;
        private Janus.Windows.Ribbon.LabelCommand labelCommand8;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup44;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup8;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand4;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand22;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup15;
        /// <summary>
        /// Runs buttonCommand49_Click_1, the Flag reset.
        /// </summary>
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand28;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup17;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand29;
        private Janus.Windows.Ribbon.RibbonTab ribbonTab7;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup43;
        /// <summary>
        /// Runs buttonCommand49_Click, the permit page with its connection check.
        /// </summary>
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand49;
        private Janus.Windows.Ribbon.RibbonTab پیام;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup46;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup47;
        /// <summary>
        /// buttonCommand55 and buttonCommand56 run the _Click_2 handlers.
        /// </summary>
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand55;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand56;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand57;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup48;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand58;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup49;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand59;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup50;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand60;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup51;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand61;
        private Janus.Windows.Ribbon.RibbonTab ribbonTab9;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup52;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand62;
        private Janus.Windows.Ribbon.RibbonTab ribbonTab10;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup53;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand63;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup54;
        /// <summary>
        /// Runs buttonCommand64_Click, which shows Form_MS_Mosavabe modally.
        /// </summary>
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand66;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup55;
        /// <summary>
        /// Runs buttonCommand65_Click.
        /// </summary>
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand67;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup56;
        /// <summary>
        /// Runs buttonCommand64_Click_1, not buttonCommand64_Click.
        /// </summary>
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand64;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup57;
        /// <summary>
        /// Runs buttonCommand65_Click_1.
        /// </summary>
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand65;
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup58;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand68;
        /// <summary>
        /// Hidden together with buttonCommand69 by Form_main1_Load unless IdKarbar is "110".
        /// </summary>
        private Janus.Windows.Ribbon.RibbonGroup ribbonGroup59;
        private Janus.Windows.Ribbon.ButtonCommand buttonCommand69;
    }
}
