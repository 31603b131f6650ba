/*
 * Builds a fixed-size, right-to-left window whose controls are all created, styled and placed in
 * InitializeComponent. A panel filling the form holds a toolbar of save, edit, delete, print and
 * help buttons above a two-tab control. Both tabs carry the same layout of labelled text boxes, at
 * the same coordinates and tab indexes. Each layout is a header block for household count,
 * population, area and address, above a grid of paired count and percent fields. The text box
 * fields are internal, so other code in the assembly can reach them directly.
 */
using System.Windows.Forms;
using System.Drawing;
using DevComponents.DotNetBar;
using fensaro;

namespace Bravara
{
    public class Form_ER_Info_Deh: Form
    {
        public Form_ER_Info_Deh()
        {
            // Every control field stays null until this call returns, so no member may touch a
            // control before it.
            InitializeComponent();
        }
        #region Windows Form Designer generated code

        //Form overrides dispose to clean up the component list.

        protected override void Dispose(bool disposing)
        {
            // Managed components are released only on an explicit dispose, not from a finalizer.
            if (disposing)
            {
                // components is assigned at the start of InitializeComponent; the check covers a
                // form disposed before that line ran.
                if (components != null)
                {
                    // The tab items, navigator and adorner were created with this container, so
                    // they are freed here.
                    components.Dispose();
                }
            }
            // The base call comes last and disposes the child controls reached through Controls,
            // which covers every panel, label and text box.
            base.Dispose(disposing);
        }

        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        /// <summary>
        /// The navigator has no BindingSource, and its move, position, count, add and delete items
        /// are set to null, so it only hosts the custom buttons. Its RightToLeft is No while the
        /// form's is Yes, so its buttons run left to right.
        /// </summary>
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        /// <summary>
        /// The buttons appear in the order save, edit (toolStripButton3), delete
        /// (ToolStripButton1), print, help. Each shows only its image from the form's resources;
        /// the function keys in their text are display text, with no key binding set here.
        /// </summary>
        internal System.Windows.Forms.ToolStripButton SaveToolStripButton;
        internal System.Windows.Forms.ToolStripButton ToolStripButton1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        /// <summary>
        /// TabItem1 is attached to TabControlPanel1, which holds GroupPanel2 and groupBox1. With
        /// SelectedTabIndex 0 it is the tab shown on open.
        /// </summary>
        internal DevComponents.DotNetBar.TabItem TabItem1;
        #endregion
        /// <summary>
        /// Holds the non-control components so that Dispose can release them together.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        internal DevComponents.DotNetBar.TabControlPanel TabControlPanel1;
        /// <summary>
        /// CanReorderTabs is false, so the tabs stay in the order TabItem1, TabItem2.
        /// </summary>
        internal DevComponents.DotNetBar.TabControl TabControl1;
        internal ToolStripButton PrintToolStripButton;
        internal ToolStripButton toolStripButton3;
        internal DevComponents.DotNetBar.TabControlPanel TabControlPanel2;
        /// <summary>
        /// The second tab is attached to TabControlPanel2, whose groupPanel1 and groupBox2 repeat
        /// the first tab's layout field for field.
        /// </summary>
        internal DevComponents.DotNetBar.TabItem TabItem2;
        internal DevComponents.DotNetBar.Controls.GroupPanel GroupPanel2;
        internal DevComponents.DotNetBar.LabelX labelX5;
        /// <summary>
        /// Rows run from y 40 to 248 in steps of 26. For the right-hand item of a row, count and
        /// percent sit at x 646 and 533; for the left-hand item, at 139 and 26.
        /// </summary>
        private GroupBox groupBox1;
        internal TextboxX_chekadAll textboxX_chekad34;
        internal DevComponents.DotNetBar.LabelX labelX24;
        internal TextboxX_chekadAll textboxX_chekad35;
        internal TextboxX_chekadAll textboxX_chekad36;
        internal TextboxX_chekadAll textboxX_chekad37;
        internal DevComponents.DotNetBar.LabelX labelX25;
        internal TextboxX_chekadAll textboxX_chekad30;
        internal DevComponents.DotNetBar.LabelX labelX22;
        internal TextboxX_chekadAll textboxX_chekad31;
        internal TextboxX_chekadAll textboxX_chekad32;
        internal TextboxX_chekadAll textboxX_chekad33;
        internal DevComponents.DotNetBar.LabelX labelX23;
        internal TextboxX_chekadAll textboxX_chekad26;
        internal DevComponents.DotNetBar.LabelX labelX20;
        internal TextboxX_chekadAll textboxX_chekad27;
        internal TextboxX_chekadAll textboxX_chekad28;
        internal TextboxX_chekadAll textboxX_chekad29;
        internal DevComponents.DotNetBar.LabelX labelX21;
        internal TextboxX_chekadAll textboxX_chekad22;
        internal DevComponents.DotNetBar.LabelX labelX18;
        internal TextboxX_chekadAll textboxX_chekad23;
        internal TextboxX_chekadAll textboxX_chekad24;
        internal TextboxX_chekadAll textboxX_chekad25;
        internal DevComponents.DotNetBar.LabelX labelX19;
        internal TextboxX_chekadAll textboxX_chekad18;
        internal DevComponents.DotNetBar.LabelX labelX16;
        internal TextboxX_chekadAll textboxX_chekad19;
        internal TextboxX_chekadAll textboxX_chekad20;
        internal TextboxX_chekadAll textboxX_chekad21;
        internal DevComponents.DotNetBar.LabelX labelX17;
        internal TextboxX_chekadAll textboxX_chekad14;
        internal DevComponents.DotNetBar.LabelX labelX14;
        internal TextboxX_chekadAll textboxX_chekad15;
        internal TextboxX_chekadAll textboxX_chekad16;
        internal TextboxX_chekadAll textboxX_chekad17;
        internal DevComponents.DotNetBar.LabelX labelX15;
        /// <summary>
        /// Tab order within a row is left count, left percent, right count, right percent. Example
        /// at y 92: textboxX_chekad10 (x 139) has TabIndex 189, 13 has 190, 12 has 192 and 11 has
        /// 193.
        /// </summary>
        internal TextboxX_chekadAll textboxX_chekad10;
        internal DevComponents.DotNetBar.LabelX labelX12;
        internal TextboxX_chekadAll textboxX_chekad11;
        internal TextboxX_chekadAll textboxX_chekad12;
        internal TextboxX_chekadAll textboxX_chekad13;
        internal DevComponents.DotNetBar.LabelX labelX13;
        /// <summary>
        /// At y 66, textboxX_chekad8 and textboxX_chekad4 fill the grid's only half row, beside
        /// labelX11; the left side of that row has no boxes.
        /// </summary>
        internal TextboxX_chekadAll textboxX_chekad4;
        internal TextboxX_chekadAll textboxX_chekad8;
        internal DevComponents.DotNetBar.LabelX labelX11;
        internal TextboxX_chekadAll textboxX_chekad3;
        internal DevComponents.DotNetBar.LabelX labelX9;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal DevComponents.DotNetBar.LabelX labelX10;
        internal DevComponents.DotNetBar.LabelX labelX6;
        internal TextboxX_chekadAll textboxX_chekad6;
        internal DevComponents.DotNetBar.LabelX labelX7;
        internal TextboxX_chekadAll textboxX_chekad7;
        internal TextboxX_chekadAll textboxX_chekad5;
        internal DevComponents.DotNetBar.LabelX labelX8;
        internal DevComponents.DotNetBar.LabelX labelX3;
        internal DevComponents.DotNetBar.LabelX LabelX2;
        /// <summary>
        /// textboxX_chekad1 is the 220-pixel box at (34, 21), beside labelX26.
        /// </summary>
        internal TextboxX_chekadAll textboxX_chekad1;
        internal TextboxX_chekadAll TextBoxX2;
        internal DevComponents.DotNetBar.LabelX LabelX1;
        /// <summary>
        /// MaxLength is 3 here, so at most three characters (up to 999 as digits). Every other box
        /// in the form allows 150, except its twin on the second tab.
        /// </summary>
        internal TextboxX_chekadAll TextBoxX1;
        internal DevComponents.DotNetBar.LabelX labelX26;
        /// <summary>
        /// At 727 pixels wide and at y 73, this is the one header box that spans the grid's
        /// columns.
        /// </summary>
        internal TextboxX_chekadAll textboxX_chekad2;
        /// <summary>
        /// Its header mirrors GroupPanel2's: textboxX_chekad74 matches TextBoxX1 (MaxLength 3 too),
        /// 72 matches textboxX_chekad1, 73 matches TextBoxX2, and 9 matches textboxX_chekad2.
        /// </summary>
        internal DevComponents.DotNetBar.Controls.GroupPanel groupPanel1;
        internal DevComponents.DotNetBar.LabelX labelX27;
        internal TextboxX_chekadAll textboxX_chekad9;
        private GroupBox groupBox2;
        /// <summary>
        /// groupBox2's boxes 38 to 71 match groupBox1's by position, not by number. For example,
        /// textboxX_chekad38 sits at (139, 248) like textboxX_chekad34, and textboxX_chekad70 at
        /// (646, 40) like textboxX_chekad7, so a value is paired across tabs by location.
        /// </summary>
        internal TextboxX_chekadAll textboxX_chekad38;
        internal DevComponents.DotNetBar.LabelX labelX29;
        internal TextboxX_chekadAll textboxX_chekad39;
        internal TextboxX_chekadAll textboxX_chekad40;
        internal TextboxX_chekadAll textboxX_chekad41;
        internal DevComponents.DotNetBar.LabelX labelX30;
        internal TextboxX_chekadAll textboxX_chekad42;
        internal DevComponents.DotNetBar.LabelX labelX31;
        internal TextboxX_chekadAll textboxX_chekad43;
        internal TextboxX_chekadAll textboxX_chekad44;
        internal TextboxX_chekadAll textboxX_chekad45;
        internal DevComponents.DotNetBar.LabelX labelX32;
        internal TextboxX_chekadAll textboxX_chekad46;
        internal DevComponents.DotNetBar.LabelX labelX33;
        internal TextboxX_chekadAll textboxX_chekad47;
        internal TextboxX_chekadAll textboxX_chekad48;
        internal TextboxX_chekadAll textboxX_chekad49;
        internal DevComponents.DotNetBar.LabelX labelX34;
        internal TextboxX_chekadAll textboxX_chekad50;
        internal DevComponents.DotNetBar.LabelX labelX35;
        internal TextboxX_chekadAll textboxX_chekad51;
        internal TextboxX_chekadAll textboxX_chekad52;
        internal TextboxX_chekadAll textboxX_chekad53;
        internal DevComponents.DotNetBar.LabelX labelX36;
        internal TextboxX_chekadAll textboxX_chekad54;
        internal DevComponents.DotNetBar.LabelX labelX37;
        internal TextboxX_chekadAll textboxX_chekad55;
        internal TextboxX_chekadAll textboxX_chekad56;
        internal TextboxX_chekadAll textboxX_chekad57;
        internal DevComponents.DotNetBar.LabelX labelX38;
        internal TextboxX_chekadAll textboxX_chekad58;
        internal DevComponents.DotNetBar.LabelX labelX39;
        internal TextboxX_chekadAll textboxX_chekad59;
        internal TextboxX_chekadAll textboxX_chekad60;
        internal TextboxX_chekadAll textboxX_chekad61;
        internal DevComponents.DotNetBar.LabelX labelX40;
        internal TextboxX_chekadAll textboxX_chekad62;
        internal DevComponents.DotNetBar.LabelX labelX41;
        internal TextboxX_chekadAll textboxX_chekad63;
        internal TextboxX_chekadAll textboxX_chekad64;
        internal TextboxX_chekadAll textboxX_chekad65;
        internal DevComponents.DotNetBar.LabelX labelX42;
        internal TextboxX_chekadAll textboxX_chekad66;
        internal TextboxX_chekadAll textboxX_chekad67;
        internal DevComponents.DotNetBar.LabelX labelX43;
        internal TextboxX_chekadAll textboxX_chekad68;
        internal DevComponents.DotNetBar.LabelX labelX44;
        internal DevComponents.DotNetBar.LabelX labelX45;
        internal DevComponents.DotNetBar.LabelX labelX46;
        internal DevComponents.DotNetBar.LabelX labelX47;
        internal TextboxX_chekadAll textboxX_chekad69;
        internal DevComponents.DotNetBar.LabelX labelX48;
        internal TextboxX_chekadAll textboxX_chekad70;
        internal TextboxX_chekadAll textboxX_chekad71;
        internal DevComponents.DotNetBar.LabelX labelX49;
        internal DevComponents.DotNetBar.LabelX labelX50;
        internal DevComponents.DotNetBar.LabelX labelX51;
        internal TextboxX_chekadAll textboxX_chekad72;
        internal TextboxX_chekadAll textboxX_chekad73;
        internal DevComponents.DotNetBar.LabelX labelX52;
        internal TextboxX_chekadAll textboxX_chekad74;
        internal DevComponents.DotNetBar.LabelX labelX28;
        /// <summary>
        /// Bound to this form through its Form property and created with components. Its
        /// DocumentName puts leading spaces before the same text the form uses as its caption.
        /// </summary>
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
        internal DevComponents.DotNetBar.TabItem TabItem3;
        //Required by the Windows Form Designer
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form_ER_Info_Deh));
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.TabControl1 = new DevComponents.DotNetBar.TabControl();
            this.TabControlPanel2 = new DevComponents.DotNetBar.TabControlPanel();
            this.groupPanel1 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.labelX28 = new DevComponents.DotNetBar.LabelX();
            this.labelX27 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad9 = new fensaro.TextboxX_chekadAll();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.textboxX_chekad38 = new fensaro.TextboxX_chekadAll();
            this.labelX29 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad39 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad40 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad41 = new fensaro.TextboxX_chekadAll();
            this.labelX30 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad42 = new fensaro.TextboxX_chekadAll();
            this.labelX31 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad43 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad44 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad45 = new fensaro.TextboxX_chekadAll();
            this.labelX32 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad46 = new fensaro.TextboxX_chekadAll();
            this.labelX33 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad47 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad48 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad49 = new fensaro.TextboxX_chekadAll();
            this.labelX34 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad50 = new fensaro.TextboxX_chekadAll();
            this.labelX35 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad51 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad52 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad53 = new fensaro.TextboxX_chekadAll();
            this.labelX36 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad54 = new fensaro.TextboxX_chekadAll();
            this.labelX37 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad55 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad56 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad57 = new fensaro.TextboxX_chekadAll();
            this.labelX38 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad58 = new fensaro.TextboxX_chekadAll();
            this.labelX39 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad59 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad60 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad61 = new fensaro.TextboxX_chekadAll();
            this.labelX40 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad62 = new fensaro.TextboxX_chekadAll();
            this.labelX41 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad63 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad64 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad65 = new fensaro.TextboxX_chekadAll();
            this.labelX42 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad66 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad67 = new fensaro.TextboxX_chekadAll();
            this.labelX43 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad68 = new fensaro.TextboxX_chekadAll();
            this.labelX44 = new DevComponents.DotNetBar.LabelX();
            this.labelX45 = new DevComponents.DotNetBar.LabelX();
            this.labelX46 = new DevComponents.DotNetBar.LabelX();
            this.labelX47 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad69 = new fensaro.TextboxX_chekadAll();
            this.labelX48 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad70 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad71 = new fensaro.TextboxX_chekadAll();
            this.labelX49 = new DevComponents.DotNetBar.LabelX();
            this.labelX50 = new DevComponents.DotNetBar.LabelX();
            this.labelX51 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad72 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad73 = new fensaro.TextboxX_chekadAll();
            this.labelX52 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad74 = new fensaro.TextboxX_chekadAll();
            this.TabItem2 = new DevComponents.DotNetBar.TabItem(this.components);
            this.TabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
            this.GroupPanel2 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.labelX26 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad2 = new fensaro.TextboxX_chekadAll();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.textboxX_chekad34 = new fensaro.TextboxX_chekadAll();
            this.labelX24 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad35 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad36 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad37 = new fensaro.TextboxX_chekadAll();
            this.labelX25 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad30 = new fensaro.TextboxX_chekadAll();
            this.labelX22 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad31 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad32 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad33 = new fensaro.TextboxX_chekadAll();
            this.labelX23 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad26 = new fensaro.TextboxX_chekadAll();
            this.labelX20 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad27 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad28 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad29 = new fensaro.TextboxX_chekadAll();
            this.labelX21 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad22 = new fensaro.TextboxX_chekadAll();
            this.labelX18 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad23 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad24 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad25 = new fensaro.TextboxX_chekadAll();
            this.labelX19 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad18 = new fensaro.TextboxX_chekadAll();
            this.labelX16 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad19 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad20 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad21 = new fensaro.TextboxX_chekadAll();
            this.labelX17 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad14 = new fensaro.TextboxX_chekadAll();
            this.labelX14 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad15 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad16 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad17 = new fensaro.TextboxX_chekadAll();
            this.labelX15 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad10 = new fensaro.TextboxX_chekadAll();
            this.labelX12 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad11 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad12 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad13 = new fensaro.TextboxX_chekadAll();
            this.labelX13 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad4 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad8 = new fensaro.TextboxX_chekadAll();
            this.labelX11 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad3 = new fensaro.TextboxX_chekadAll();
            this.labelX9 = new DevComponents.DotNetBar.LabelX();
            this.labelX4 = new DevComponents.DotNetBar.LabelX();
            this.labelX10 = new DevComponents.DotNetBar.LabelX();
            this.labelX6 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad6 = new fensaro.TextboxX_chekadAll();
            this.labelX7 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad7 = new fensaro.TextboxX_chekadAll();
            this.textboxX_chekad5 = new fensaro.TextboxX_chekadAll();
            this.labelX8 = new DevComponents.DotNetBar.LabelX();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.LabelX2 = new DevComponents.DotNetBar.LabelX();
            this.textboxX_chekad1 = new fensaro.TextboxX_chekadAll();
            this.TextBoxX2 = new fensaro.TextboxX_chekadAll();
            this.LabelX1 = new DevComponents.DotNetBar.LabelX();
            this.TextBoxX1 = new fensaro.TextboxX_chekadAll();
            this.TabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.SaveToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripButton3 = new System.Windows.Forms.ToolStripButton();
            this.ToolStripButton1 = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
            this.TabItem3 = new DevComponents.DotNetBar.TabItem(this.components);
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.TabControl1)).BeginInit();
            this.TabControl1.SuspendLayout();
            this.TabControlPanel2.SuspendLayout();
            this.groupPanel1.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.TabControlPanel1.SuspendLayout();
            this.GroupPanel2.SuspendLayout();
            this.groupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            this.SuspendLayout();
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.TabControl1);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(946, 570);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 2;
            // 
            // TabControl1
            // 
            this.TabControl1.BackColor = System.Drawing.Color.Transparent;
            this.TabControl1.CanReorderTabs = false;
            this.TabControl1.Controls.Add(this.TabControlPanel1);
            this.TabControl1.Controls.Add(this.TabControlPanel2);
            this.TabControl1.Location = new System.Drawing.Point(8, 28);
            this.TabControl1.Name = "TabControl1";
            this.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.TabControl1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.TabControl1.SelectedTabIndex = 0;
            this.TabControl1.Size = new System.Drawing.Size(931, 527);
            this.TabControl1.TabIndex = 36;
            this.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.TabControl1.Tabs.Add(this.TabItem1);
            this.TabControl1.Tabs.Add(this.TabItem2);
            this.TabControl1.Text = "TabControl1";
            // 
            // TabControlPanel2
            // 
            this.TabControlPanel2.Controls.Add(this.groupPanel1);
            this.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TabControlPanel2.Location = new System.Drawing.Point(0, 26);
            this.TabControlPanel2.Name = "TabControlPanel2";
            this.TabControlPanel2.Padding = new System.Windows.Forms.Padding(1);
            this.TabControlPanel2.Size = new System.Drawing.Size(931, 501);
            this.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.TabControlPanel2.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.TabControlPanel2.Style.GradientAngle = 90;
            this.TabControlPanel2.TabIndex = 2;
            this.TabControlPanel2.TabItem = this.TabItem2;
            // 
            // groupPanel1
            // 
            this.groupPanel1.BackColor = System.Drawing.Color.Transparent;
            this.groupPanel1.CanvasColor = System.Drawing.SystemColors.Control;
            this.groupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.groupPanel1.Controls.Add(this.labelX28);
            this.groupPanel1.Controls.Add(this.labelX27);
            this.groupPanel1.Controls.Add(this.textboxX_chekad9);
            this.groupPanel1.Controls.Add(this.groupBox2);
            this.groupPanel1.Controls.Add(this.labelX50);
            this.groupPanel1.Controls.Add(this.labelX51);
            this.groupPanel1.Controls.Add(this.textboxX_chekad72);
            this.groupPanel1.Controls.Add(this.textboxX_chekad73);
            this.groupPanel1.Controls.Add(this.labelX52);
            this.groupPanel1.Controls.Add(this.textboxX_chekad74);
            this.groupPanel1.Location = new System.Drawing.Point(8, 4);
            this.groupPanel1.Name = "groupPanel1";
            this.groupPanel1.Size = new System.Drawing.Size(914, 493);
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
            this.groupPanel1.TabIndex = 38;
            this.groupPanel1.Text = "مشخصات روستا";
            // 
            // labelX28
            // 
            this.labelX28.AutoSize = true;
            this.labelX28.BackColor = System.Drawing.Color.Transparent;
            this.labelX28.Location = new System.Drawing.Point(541, 47);
            this.labelX28.Name = "labelX28";
            this.labelX28.Size = new System.Drawing.Size(26, 15);
            this.labelX28.TabIndex = 186;
            this.labelX28.Text = "هکتار";
            // 
            // labelX27
            // 
            this.labelX27.AutoSize = true;
            this.labelX27.BackColor = System.Drawing.Color.Transparent;
            this.labelX27.Location = new System.Drawing.Point(309, 22);
            this.labelX27.Name = "labelX27";
            this.labelX27.Size = new System.Drawing.Size(64, 15);
            this.labelX27.TabIndex = 184;
            this.labelX27.Text = "جمعیت روستا";
            // 
            // textboxX_chekad9
            // 
            this.textboxX_chekad9.Border.Class = "TextBoxBorder";
            this.textboxX_chekad9.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad9.Location = new System.Drawing.Point(34, 73);
            this.textboxX_chekad9.MaxLength = 150;
            this.textboxX_chekad9.Name = "textboxX_chekad9";
            this.textboxX_chekad9.Size = new System.Drawing.Size(727, 20);
            this.textboxX_chekad9.TabIndex = 185;
            this.textboxX_chekad9.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // groupBox2
            // 
            this.groupBox2.BackColor = System.Drawing.Color.Transparent;
            this.groupBox2.Controls.Add(this.textboxX_chekad38);
            this.groupBox2.Controls.Add(this.labelX29);
            this.groupBox2.Controls.Add(this.textboxX_chekad39);
            this.groupBox2.Controls.Add(this.textboxX_chekad40);
            this.groupBox2.Controls.Add(this.textboxX_chekad41);
            this.groupBox2.Controls.Add(this.labelX30);
            this.groupBox2.Controls.Add(this.textboxX_chekad42);
            this.groupBox2.Controls.Add(this.labelX31);
            this.groupBox2.Controls.Add(this.textboxX_chekad43);
            this.groupBox2.Controls.Add(this.textboxX_chekad44);
            this.groupBox2.Controls.Add(this.textboxX_chekad45);
            this.groupBox2.Controls.Add(this.labelX32);
            this.groupBox2.Controls.Add(this.textboxX_chekad46);
            this.groupBox2.Controls.Add(this.labelX33);
            this.groupBox2.Controls.Add(this.textboxX_chekad47);
            this.groupBox2.Controls.Add(this.textboxX_chekad48);
            this.groupBox2.Controls.Add(this.textboxX_chekad49);
            this.groupBox2.Controls.Add(this.labelX34);
            this.groupBox2.Controls.Add(this.textboxX_chekad50);
            this.groupBox2.Controls.Add(this.labelX35);
            this.groupBox2.Controls.Add(this.textboxX_chekad51);
            this.groupBox2.Controls.Add(this.textboxX_chekad52);
            this.groupBox2.Controls.Add(this.textboxX_chekad53);
            this.groupBox2.Controls.Add(this.labelX36);
            this.groupBox2.Controls.Add(this.textboxX_chekad54);
            this.groupBox2.Controls.Add(this.labelX37);
            this.groupBox2.Controls.Add(this.textboxX_chekad55);
            this.groupBox2.Controls.Add(this.textboxX_chekad56);
            this.groupBox2.Controls.Add(this.textboxX_chekad57);
            this.groupBox2.Controls.Add(this.labelX38);
            this.groupBox2.Controls.Add(this.textboxX_chekad58);
            this.groupBox2.Controls.Add(this.labelX39);
            this.groupBox2.Controls.Add(this.textboxX_chekad59);
            this.groupBox2.Controls.Add(this.textboxX_chekad60);
            this.groupBox2.Controls.Add(this.textboxX_chekad61);
            this.groupBox2.Controls.Add(this.labelX40);
            this.groupBox2.Controls.Add(this.textboxX_chekad62);
            this.groupBox2.Controls.Add(this.labelX41);
            this.groupBox2.Controls.Add(this.textboxX_chekad63);
            this.groupBox2.Controls.Add(this.textboxX_chekad64);
            this.groupBox2.Controls.Add(this.textboxX_chekad65);
            this.groupBox2.Controls.Add(this.labelX42);
            this.groupBox2.Controls.Add(this.textboxX_chekad66);
            this.groupBox2.Controls.Add(this.textboxX_chekad67);
            this.groupBox2.Controls.Add(this.labelX43);
            this.groupBox2.Controls.Add(this.textboxX_chekad68);
            this.groupBox2.Controls.Add(this.labelX44);
            this.groupBox2.Controls.Add(this.labelX45);
            this.groupBox2.Controls.Add(this.labelX46);
            this.groupBox2.Controls.Add(this.labelX47);
            this.groupBox2.Controls.Add(this.textboxX_chekad69);
            this.groupBox2.Controls.Add(this.labelX48);
            this.groupBox2.Controls.Add(this.textboxX_chekad70);
            this.groupBox2.Controls.Add(this.textboxX_chekad71);
            this.groupBox2.Controls.Add(this.labelX49);
            this.groupBox2.Location = new System.Drawing.Point(8, 126);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(892, 314);
            this.groupBox2.TabIndex = 182;
            this.groupBox2.TabStop = false;
            // 
            // textboxX_chekad38
            // 
            this.textboxX_chekad38.Border.Class = "TextBoxBorder";
            this.textboxX_chekad38.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad38.Location = new System.Drawing.Point(139, 248);
            this.textboxX_chekad38.MaxLength = 150;
            this.textboxX_chekad38.Name = "textboxX_chekad38";
            this.textboxX_chekad38.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad38.TabIndex = 225;
            this.textboxX_chekad38.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad38.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX29
            // 
            this.labelX29.AutoSize = true;
            this.labelX29.BackColor = System.Drawing.Color.Transparent;
            this.labelX29.Location = new System.Drawing.Point(252, 249);
            this.labelX29.Name = "labelX29";
            this.labelX29.Size = new System.Drawing.Size(113, 15);
            this.labelX29.TabIndex = 224;
            this.labelX29.Text = "رده سنی 51 سال بیشتر";
            // 
            // textboxX_chekad39
            // 
            this.textboxX_chekad39.Border.Class = "TextBoxBorder";
            this.textboxX_chekad39.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad39.Location = new System.Drawing.Point(533, 248);
            this.textboxX_chekad39.MaxLength = 150;
            this.textboxX_chekad39.Name = "textboxX_chekad39";
            this.textboxX_chekad39.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad39.TabIndex = 229;
            this.textboxX_chekad39.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad39.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad40
            // 
            this.textboxX_chekad40.Border.Class = "TextBoxBorder";
            this.textboxX_chekad40.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad40.Location = new System.Drawing.Point(646, 248);
            this.textboxX_chekad40.MaxLength = 150;
            this.textboxX_chekad40.Name = "textboxX_chekad40";
            this.textboxX_chekad40.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad40.TabIndex = 228;
            this.textboxX_chekad40.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad40.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad41
            // 
            this.textboxX_chekad41.Border.Class = "TextBoxBorder";
            this.textboxX_chekad41.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad41.Location = new System.Drawing.Point(26, 248);
            this.textboxX_chekad41.MaxLength = 150;
            this.textboxX_chekad41.Name = "textboxX_chekad41";
            this.textboxX_chekad41.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad41.TabIndex = 226;
            this.textboxX_chekad41.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad41.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX30
            // 
            this.labelX30.AutoSize = true;
            this.labelX30.BackColor = System.Drawing.Color.Transparent;
            this.labelX30.Location = new System.Drawing.Point(759, 249);
            this.labelX30.Name = "labelX30";
            this.labelX30.Size = new System.Drawing.Size(108, 15);
            this.labelX30.TabIndex = 227;
            this.labelX30.Text = "رده سنی 41 تا 50 سال";
            // 
            // textboxX_chekad42
            // 
            this.textboxX_chekad42.Border.Class = "TextBoxBorder";
            this.textboxX_chekad42.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad42.Location = new System.Drawing.Point(139, 222);
            this.textboxX_chekad42.MaxLength = 150;
            this.textboxX_chekad42.Name = "textboxX_chekad42";
            this.textboxX_chekad42.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad42.TabIndex = 219;
            this.textboxX_chekad42.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad42.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX31
            // 
            this.labelX31.AutoSize = true;
            this.labelX31.BackColor = System.Drawing.Color.Transparent;
            this.labelX31.Location = new System.Drawing.Point(257, 223);
            this.labelX31.Name = "labelX31";
            this.labelX31.Size = new System.Drawing.Size(108, 15);
            this.labelX31.TabIndex = 218;
            this.labelX31.Text = "رده سنی 19 تا 40 سال";
            // 
            // textboxX_chekad43
            // 
            this.textboxX_chekad43.Border.Class = "TextBoxBorder";
            this.textboxX_chekad43.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad43.Location = new System.Drawing.Point(533, 222);
            this.textboxX_chekad43.MaxLength = 150;
            this.textboxX_chekad43.Name = "textboxX_chekad43";
            this.textboxX_chekad43.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad43.TabIndex = 223;
            this.textboxX_chekad43.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad43.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad44
            // 
            this.textboxX_chekad44.Border.Class = "TextBoxBorder";
            this.textboxX_chekad44.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad44.Location = new System.Drawing.Point(646, 222);
            this.textboxX_chekad44.MaxLength = 150;
            this.textboxX_chekad44.Name = "textboxX_chekad44";
            this.textboxX_chekad44.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad44.TabIndex = 222;
            this.textboxX_chekad44.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad44.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad45
            // 
            this.textboxX_chekad45.Border.Class = "TextBoxBorder";
            this.textboxX_chekad45.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad45.Location = new System.Drawing.Point(26, 222);
            this.textboxX_chekad45.MaxLength = 150;
            this.textboxX_chekad45.Name = "textboxX_chekad45";
            this.textboxX_chekad45.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad45.TabIndex = 220;
            this.textboxX_chekad45.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad45.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX32
            // 
            this.labelX32.AutoSize = true;
            this.labelX32.BackColor = System.Drawing.Color.Transparent;
            this.labelX32.Location = new System.Drawing.Point(765, 223);
            this.labelX32.Name = "labelX32";
            this.labelX32.Size = new System.Drawing.Size(102, 15);
            this.labelX32.TabIndex = 221;
            this.labelX32.Text = "رده سنی 7 تا 18 سال";
            // 
            // textboxX_chekad46
            // 
            this.textboxX_chekad46.Border.Class = "TextBoxBorder";
            this.textboxX_chekad46.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad46.Location = new System.Drawing.Point(139, 196);
            this.textboxX_chekad46.MaxLength = 150;
            this.textboxX_chekad46.Name = "textboxX_chekad46";
            this.textboxX_chekad46.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad46.TabIndex = 213;
            this.textboxX_chekad46.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad46.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX33
            // 
            this.labelX33.AutoSize = true;
            this.labelX33.BackColor = System.Drawing.Color.Transparent;
            this.labelX33.Location = new System.Drawing.Point(269, 197);
            this.labelX33.Name = "labelX33";
            this.labelX33.Size = new System.Drawing.Size(96, 15);
            this.labelX33.TabIndex = 212;
            this.labelX33.Text = "رده سنی 3 تا 6 سال";
            // 
            // textboxX_chekad47
            // 
            this.textboxX_chekad47.Border.Class = "TextBoxBorder";
            this.textboxX_chekad47.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad47.Location = new System.Drawing.Point(533, 196);
            this.textboxX_chekad47.MaxLength = 150;
            this.textboxX_chekad47.Name = "textboxX_chekad47";
            this.textboxX_chekad47.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad47.TabIndex = 217;
            this.textboxX_chekad47.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad47.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad48
            // 
            this.textboxX_chekad48.Border.Class = "TextBoxBorder";
            this.textboxX_chekad48.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad48.Location = new System.Drawing.Point(646, 196);
            this.textboxX_chekad48.MaxLength = 150;
            this.textboxX_chekad48.Name = "textboxX_chekad48";
            this.textboxX_chekad48.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad48.TabIndex = 216;
            this.textboxX_chekad48.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad48.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad49
            // 
            this.textboxX_chekad49.Border.Class = "TextBoxBorder";
            this.textboxX_chekad49.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad49.Location = new System.Drawing.Point(26, 196);
            this.textboxX_chekad49.MaxLength = 150;
            this.textboxX_chekad49.Name = "textboxX_chekad49";
            this.textboxX_chekad49.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad49.TabIndex = 214;
            this.textboxX_chekad49.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad49.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX34
            // 
            this.labelX34.AutoSize = true;
            this.labelX34.BackColor = System.Drawing.Color.Transparent;
            this.labelX34.Location = new System.Drawing.Point(771, 197);
            this.labelX34.Name = "labelX34";
            this.labelX34.Size = new System.Drawing.Size(96, 15);
            this.labelX34.TabIndex = 215;
            this.labelX34.Text = "رده سنی 0 تا 2 سال";
            // 
            // textboxX_chekad50
            // 
            this.textboxX_chekad50.Border.Class = "TextBoxBorder";
            this.textboxX_chekad50.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad50.Location = new System.Drawing.Point(139, 170);
            this.textboxX_chekad50.MaxLength = 150;
            this.textboxX_chekad50.Name = "textboxX_chekad50";
            this.textboxX_chekad50.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad50.TabIndex = 207;
            this.textboxX_chekad50.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad50.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX35
            // 
            this.labelX35.AutoSize = true;
            this.labelX35.BackColor = System.Drawing.Color.Transparent;
            this.labelX35.Location = new System.Drawing.Point(310, 171);
            this.labelX35.Name = "labelX35";
            this.labelX35.Size = new System.Drawing.Size(55, 15);
            this.labelX35.TabIndex = 206;
            this.labelX35.Text = "مرگ سالانه";
            // 
            // textboxX_chekad51
            // 
            this.textboxX_chekad51.Border.Class = "TextBoxBorder";
            this.textboxX_chekad51.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad51.Location = new System.Drawing.Point(533, 170);
            this.textboxX_chekad51.MaxLength = 150;
            this.textboxX_chekad51.Name = "textboxX_chekad51";
            this.textboxX_chekad51.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad51.TabIndex = 211;
            this.textboxX_chekad51.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad51.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad52
            // 
            this.textboxX_chekad52.Border.Class = "TextBoxBorder";
            this.textboxX_chekad52.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad52.Location = new System.Drawing.Point(646, 170);
            this.textboxX_chekad52.MaxLength = 150;
            this.textboxX_chekad52.Name = "textboxX_chekad52";
            this.textboxX_chekad52.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad52.TabIndex = 210;
            this.textboxX_chekad52.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad52.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad53
            // 
            this.textboxX_chekad53.Border.Class = "TextBoxBorder";
            this.textboxX_chekad53.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad53.Location = new System.Drawing.Point(26, 170);
            this.textboxX_chekad53.MaxLength = 150;
            this.textboxX_chekad53.Name = "textboxX_chekad53";
            this.textboxX_chekad53.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad53.TabIndex = 208;
            this.textboxX_chekad53.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad53.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX36
            // 
            this.labelX36.AutoSize = true;
            this.labelX36.BackColor = System.Drawing.Color.Transparent;
            this.labelX36.Location = new System.Drawing.Point(815, 171);
            this.labelX36.Name = "labelX36";
            this.labelX36.Size = new System.Drawing.Size(52, 15);
            this.labelX36.TabIndex = 209;
            this.labelX36.Text = "تولد سالانه";
            // 
            // textboxX_chekad54
            // 
            this.textboxX_chekad54.Border.Class = "TextBoxBorder";
            this.textboxX_chekad54.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad54.Location = new System.Drawing.Point(139, 144);
            this.textboxX_chekad54.MaxLength = 150;
            this.textboxX_chekad54.Name = "textboxX_chekad54";
            this.textboxX_chekad54.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad54.TabIndex = 201;
            this.textboxX_chekad54.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad54.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX37
            // 
            this.labelX37.AutoSize = true;
            this.labelX37.BackColor = System.Drawing.Color.Transparent;
            this.labelX37.Location = new System.Drawing.Point(323, 145);
            this.labelX37.Name = "labelX37";
            this.labelX37.Size = new System.Drawing.Size(42, 15);
            this.labelX37.TabIndex = 200;
            this.labelX37.Text = "بی سواد";
            // 
            // textboxX_chekad55
            // 
            this.textboxX_chekad55.Border.Class = "TextBoxBorder";
            this.textboxX_chekad55.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad55.Location = new System.Drawing.Point(533, 144);
            this.textboxX_chekad55.MaxLength = 150;
            this.textboxX_chekad55.Name = "textboxX_chekad55";
            this.textboxX_chekad55.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad55.TabIndex = 205;
            this.textboxX_chekad55.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad55.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad56
            // 
            this.textboxX_chekad56.Border.Class = "TextBoxBorder";
            this.textboxX_chekad56.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad56.Location = new System.Drawing.Point(646, 144);
            this.textboxX_chekad56.MaxLength = 150;
            this.textboxX_chekad56.Name = "textboxX_chekad56";
            this.textboxX_chekad56.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad56.TabIndex = 204;
            this.textboxX_chekad56.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad56.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad57
            // 
            this.textboxX_chekad57.Border.Class = "TextBoxBorder";
            this.textboxX_chekad57.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad57.Location = new System.Drawing.Point(26, 144);
            this.textboxX_chekad57.MaxLength = 150;
            this.textboxX_chekad57.Name = "textboxX_chekad57";
            this.textboxX_chekad57.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad57.TabIndex = 202;
            this.textboxX_chekad57.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad57.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX38
            // 
            this.labelX38.AutoSize = true;
            this.labelX38.BackColor = System.Drawing.Color.Transparent;
            this.labelX38.Location = new System.Drawing.Point(836, 145);
            this.labelX38.Name = "labelX38";
            this.labelX38.Size = new System.Drawing.Size(31, 15);
            this.labelX38.TabIndex = 203;
            this.labelX38.Text = "باسواد";
            // 
            // textboxX_chekad58
            // 
            this.textboxX_chekad58.Border.Class = "TextBoxBorder";
            this.textboxX_chekad58.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad58.Location = new System.Drawing.Point(139, 118);
            this.textboxX_chekad58.MaxLength = 150;
            this.textboxX_chekad58.Name = "textboxX_chekad58";
            this.textboxX_chekad58.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad58.TabIndex = 195;
            this.textboxX_chekad58.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad58.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX39
            // 
            this.labelX39.AutoSize = true;
            this.labelX39.BackColor = System.Drawing.Color.Transparent;
            this.labelX39.Location = new System.Drawing.Point(329, 119);
            this.labelX39.Name = "labelX39";
            this.labelX39.Size = new System.Drawing.Size(36, 15);
            this.labelX39.TabIndex = 194;
            this.labelX39.Text = "مجردین";
            // 
            // textboxX_chekad59
            // 
            this.textboxX_chekad59.Border.Class = "TextBoxBorder";
            this.textboxX_chekad59.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad59.Location = new System.Drawing.Point(533, 118);
            this.textboxX_chekad59.MaxLength = 150;
            this.textboxX_chekad59.Name = "textboxX_chekad59";
            this.textboxX_chekad59.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad59.TabIndex = 199;
            this.textboxX_chekad59.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad59.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad60
            // 
            this.textboxX_chekad60.Border.Class = "TextBoxBorder";
            this.textboxX_chekad60.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad60.Location = new System.Drawing.Point(646, 118);
            this.textboxX_chekad60.MaxLength = 150;
            this.textboxX_chekad60.Name = "textboxX_chekad60";
            this.textboxX_chekad60.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad60.TabIndex = 198;
            this.textboxX_chekad60.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad60.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad61
            // 
            this.textboxX_chekad61.Border.Class = "TextBoxBorder";
            this.textboxX_chekad61.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad61.Location = new System.Drawing.Point(26, 118);
            this.textboxX_chekad61.MaxLength = 150;
            this.textboxX_chekad61.Name = "textboxX_chekad61";
            this.textboxX_chekad61.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad61.TabIndex = 196;
            this.textboxX_chekad61.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad61.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX40
            // 
            this.labelX40.AutoSize = true;
            this.labelX40.BackColor = System.Drawing.Color.Transparent;
            this.labelX40.Location = new System.Drawing.Point(829, 119);
            this.labelX40.Name = "labelX40";
            this.labelX40.Size = new System.Drawing.Size(38, 15);
            this.labelX40.TabIndex = 197;
            this.labelX40.Text = "متاهلین";
            // 
            // textboxX_chekad62
            // 
            this.textboxX_chekad62.Border.Class = "TextBoxBorder";
            this.textboxX_chekad62.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad62.Location = new System.Drawing.Point(139, 92);
            this.textboxX_chekad62.MaxLength = 150;
            this.textboxX_chekad62.Name = "textboxX_chekad62";
            this.textboxX_chekad62.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad62.TabIndex = 189;
            this.textboxX_chekad62.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad62.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX41
            // 
            this.labelX41.AutoSize = true;
            this.labelX41.BackColor = System.Drawing.Color.Transparent;
            this.labelX41.Location = new System.Drawing.Point(345, 93);
            this.labelX41.Name = "labelX41";
            this.labelX41.Size = new System.Drawing.Size(20, 15);
            this.labelX41.TabIndex = 188;
            this.labelX41.Text = "زنان";
            // 
            // textboxX_chekad63
            // 
            this.textboxX_chekad63.Border.Class = "TextBoxBorder";
            this.textboxX_chekad63.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad63.Location = new System.Drawing.Point(533, 92);
            this.textboxX_chekad63.MaxLength = 150;
            this.textboxX_chekad63.Name = "textboxX_chekad63";
            this.textboxX_chekad63.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad63.TabIndex = 193;
            this.textboxX_chekad63.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad63.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad64
            // 
            this.textboxX_chekad64.Border.Class = "TextBoxBorder";
            this.textboxX_chekad64.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad64.Location = new System.Drawing.Point(646, 92);
            this.textboxX_chekad64.MaxLength = 150;
            this.textboxX_chekad64.Name = "textboxX_chekad64";
            this.textboxX_chekad64.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad64.TabIndex = 192;
            this.textboxX_chekad64.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad64.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad65
            // 
            this.textboxX_chekad65.Border.Class = "TextBoxBorder";
            this.textboxX_chekad65.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad65.Location = new System.Drawing.Point(26, 92);
            this.textboxX_chekad65.MaxLength = 150;
            this.textboxX_chekad65.Name = "textboxX_chekad65";
            this.textboxX_chekad65.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad65.TabIndex = 190;
            this.textboxX_chekad65.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad65.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX42
            // 
            this.labelX42.AutoSize = true;
            this.labelX42.BackColor = System.Drawing.Color.Transparent;
            this.labelX42.Location = new System.Drawing.Point(840, 93);
            this.labelX42.Name = "labelX42";
            this.labelX42.Size = new System.Drawing.Size(27, 15);
            this.labelX42.TabIndex = 191;
            this.labelX42.Text = "مردان";
            // 
            // textboxX_chekad66
            // 
            this.textboxX_chekad66.Border.Class = "TextBoxBorder";
            this.textboxX_chekad66.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad66.Location = new System.Drawing.Point(533, 66);
            this.textboxX_chekad66.MaxLength = 150;
            this.textboxX_chekad66.Name = "textboxX_chekad66";
            this.textboxX_chekad66.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad66.TabIndex = 187;
            this.textboxX_chekad66.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad66.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad67
            // 
            this.textboxX_chekad67.Border.Class = "TextBoxBorder";
            this.textboxX_chekad67.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad67.Location = new System.Drawing.Point(646, 66);
            this.textboxX_chekad67.MaxLength = 150;
            this.textboxX_chekad67.Name = "textboxX_chekad67";
            this.textboxX_chekad67.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad67.TabIndex = 186;
            this.textboxX_chekad67.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad67.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX43
            // 
            this.labelX43.AutoSize = true;
            this.labelX43.BackColor = System.Drawing.Color.Transparent;
            this.labelX43.Location = new System.Drawing.Point(803, 67);
            this.labelX43.Name = "labelX43";
            this.labelX43.Size = new System.Drawing.Size(64, 15);
            this.labelX43.TabIndex = 185;
            this.labelX43.Text = "اماکن عمومی";
            // 
            // textboxX_chekad68
            // 
            this.textboxX_chekad68.Border.Class = "TextBoxBorder";
            this.textboxX_chekad68.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad68.Location = new System.Drawing.Point(139, 40);
            this.textboxX_chekad68.MaxLength = 150;
            this.textboxX_chekad68.Name = "textboxX_chekad68";
            this.textboxX_chekad68.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad68.TabIndex = 17;
            this.textboxX_chekad68.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad68.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX44
            // 
            this.labelX44.AutoSize = true;
            this.labelX44.BackColor = System.Drawing.Color.Transparent;
            this.labelX44.Location = new System.Drawing.Point(58, 19);
            this.labelX44.Name = "labelX44";
            this.labelX44.Size = new System.Drawing.Size(25, 15);
            this.labelX44.TabIndex = 181;
            this.labelX44.Text = "درصد";
            // 
            // labelX45
            // 
            this.labelX45.AutoSize = true;
            this.labelX45.BackColor = System.Drawing.Color.Transparent;
            this.labelX45.Location = new System.Drawing.Point(252, 41);
            this.labelX45.Name = "labelX45";
            this.labelX45.Size = new System.Drawing.Size(72, 15);
            this.labelX45.TabIndex = 14;
            this.labelX45.Text = "واحدهای تجاری";
            // 
            // labelX46
            // 
            this.labelX46.AutoSize = true;
            this.labelX46.BackColor = System.Drawing.Color.Transparent;
            this.labelX46.Location = new System.Drawing.Point(172, 19);
            this.labelX46.Name = "labelX46";
            this.labelX46.Size = new System.Drawing.Size(24, 15);
            this.labelX46.TabIndex = 180;
            this.labelX46.Text = "تعداد";
            // 
            // labelX47
            // 
            this.labelX47.AutoSize = true;
            this.labelX47.BackColor = System.Drawing.Color.Transparent;
            this.labelX47.Location = new System.Drawing.Point(685, 19);
            this.labelX47.Name = "labelX47";
            this.labelX47.Size = new System.Drawing.Size(24, 15);
            this.labelX47.TabIndex = 18;
            this.labelX47.Text = "تعداد";
            // 
            // textboxX_chekad69
            // 
            this.textboxX_chekad69.Border.Class = "TextBoxBorder";
            this.textboxX_chekad69.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad69.Location = new System.Drawing.Point(533, 40);
            this.textboxX_chekad69.MaxLength = 150;
            this.textboxX_chekad69.Name = "textboxX_chekad69";
            this.textboxX_chekad69.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad69.TabIndex = 179;
            this.textboxX_chekad69.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad69.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX48
            // 
            this.labelX48.AutoSize = true;
            this.labelX48.BackColor = System.Drawing.Color.Transparent;
            this.labelX48.Location = new System.Drawing.Point(571, 19);
            this.labelX48.Name = "labelX48";
            this.labelX48.Size = new System.Drawing.Size(25, 15);
            this.labelX48.TabIndex = 41;
            this.labelX48.Text = "درصد";
            // 
            // textboxX_chekad70
            // 
            this.textboxX_chekad70.Border.Class = "TextBoxBorder";
            this.textboxX_chekad70.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad70.Location = new System.Drawing.Point(646, 40);
            this.textboxX_chekad70.MaxLength = 150;
            this.textboxX_chekad70.Name = "textboxX_chekad70";
            this.textboxX_chekad70.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad70.TabIndex = 178;
            this.textboxX_chekad70.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad70.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad71
            // 
            this.textboxX_chekad71.Border.Class = "TextBoxBorder";
            this.textboxX_chekad71.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad71.Location = new System.Drawing.Point(26, 40);
            this.textboxX_chekad71.MaxLength = 150;
            this.textboxX_chekad71.Name = "textboxX_chekad71";
            this.textboxX_chekad71.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad71.TabIndex = 42;
            this.textboxX_chekad71.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad71.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX49
            // 
            this.labelX49.AutoSize = true;
            this.labelX49.BackColor = System.Drawing.Color.Transparent;
            this.labelX49.Location = new System.Drawing.Point(781, 41);
            this.labelX49.Name = "labelX49";
            this.labelX49.Size = new System.Drawing.Size(86, 15);
            this.labelX49.TabIndex = 177;
            this.labelX49.Text = "واحدهای مسکونی";
            // 
            // labelX50
            // 
            this.labelX50.AutoSize = true;
            this.labelX50.BackColor = System.Drawing.Color.Transparent;
            this.labelX50.Location = new System.Drawing.Point(819, 74);
            this.labelX50.Name = "labelX50";
            this.labelX50.Size = new System.Drawing.Size(56, 15);
            this.labelX50.TabIndex = 12;
            this.labelX50.Text = "آدرس روستا";
            // 
            // labelX51
            // 
            this.labelX51.AutoSize = true;
            this.labelX51.BackColor = System.Drawing.Color.Transparent;
            this.labelX51.Location = new System.Drawing.Point(807, 47);
            this.labelX51.Name = "labelX51";
            this.labelX51.Size = new System.Drawing.Size(68, 15);
            this.labelX51.TabIndex = 10;
            this.labelX51.Text = "مساحت روستا";
            // 
            // textboxX_chekad72
            // 
            this.textboxX_chekad72.Border.Class = "TextBoxBorder";
            this.textboxX_chekad72.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad72.Location = new System.Drawing.Point(34, 21);
            this.textboxX_chekad72.MaxLength = 150;
            this.textboxX_chekad72.Name = "textboxX_chekad72";
            this.textboxX_chekad72.Size = new System.Drawing.Size(220, 20);
            this.textboxX_chekad72.TabIndex = 13;
            this.textboxX_chekad72.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad72.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad73
            // 
            this.textboxX_chekad73.Border.Class = "TextBoxBorder";
            this.textboxX_chekad73.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad73.Location = new System.Drawing.Point(654, 47);
            this.textboxX_chekad73.MaxLength = 150;
            this.textboxX_chekad73.Name = "textboxX_chekad73";
            this.textboxX_chekad73.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad73.TabIndex = 11;
            this.textboxX_chekad73.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad73.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX52
            // 
            this.labelX52.AutoSize = true;
            this.labelX52.BackColor = System.Drawing.Color.Transparent;
            this.labelX52.Location = new System.Drawing.Point(823, 22);
            this.labelX52.Name = "labelX52";
            this.labelX52.Size = new System.Drawing.Size(52, 15);
            this.labelX52.TabIndex = 8;
            this.labelX52.Text = "تعداد خانوار";
            // 
            // textboxX_chekad74
            // 
            this.textboxX_chekad74.Border.Class = "TextBoxBorder";
            this.textboxX_chekad74.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad74.Location = new System.Drawing.Point(541, 21);
            this.textboxX_chekad74.MaxLength = 3;
            this.textboxX_chekad74.Name = "textboxX_chekad74";
            this.textboxX_chekad74.Size = new System.Drawing.Size(220, 20);
            this.textboxX_chekad74.TabIndex = 9;
            this.textboxX_chekad74.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad74.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TabItem2
            // 
            this.TabItem2.AttachedControl = this.TabControlPanel2;
            this.TabItem2.Name = "TabItem2";
            this.TabItem2.Text = "بصورت دستی";
            // 
            // TabControlPanel1
            // 
            this.TabControlPanel1.Controls.Add(this.GroupPanel2);
            this.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TabControlPanel1.Location = new System.Drawing.Point(0, 26);
            this.TabControlPanel1.Name = "TabControlPanel1";
            this.TabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
            this.TabControlPanel1.Size = new System.Drawing.Size(931, 501);
            this.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.TabControlPanel1.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.TabControlPanel1.Style.GradientAngle = 90;
            this.TabControlPanel1.TabIndex = 1;
            this.TabControlPanel1.TabItem = this.TabItem1;
            // 
            // GroupPanel2
            // 
            this.GroupPanel2.BackColor = System.Drawing.Color.Transparent;
            this.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control;
            this.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.GroupPanel2.Controls.Add(this.labelX26);
            this.GroupPanel2.Controls.Add(this.textboxX_chekad2);
            this.GroupPanel2.Controls.Add(this.labelX5);
            this.GroupPanel2.Controls.Add(this.groupBox1);
            this.GroupPanel2.Controls.Add(this.labelX3);
            this.GroupPanel2.Controls.Add(this.LabelX2);
            this.GroupPanel2.Controls.Add(this.textboxX_chekad1);
            this.GroupPanel2.Controls.Add(this.TextBoxX2);
            this.GroupPanel2.Controls.Add(this.LabelX1);
            this.GroupPanel2.Controls.Add(this.TextBoxX1);
            this.GroupPanel2.Location = new System.Drawing.Point(8, 4);
            this.GroupPanel2.Name = "GroupPanel2";
            this.GroupPanel2.Size = new System.Drawing.Size(914, 493);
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
            this.GroupPanel2.TabIndex = 36;
            this.GroupPanel2.Text = "مشخصات روستا";
            // 
            // labelX26
            // 
            this.labelX26.AutoSize = true;
            this.labelX26.BackColor = System.Drawing.Color.Transparent;
            this.labelX26.Location = new System.Drawing.Point(309, 22);
            this.labelX26.Name = "labelX26";
            this.labelX26.Size = new System.Drawing.Size(64, 15);
            this.labelX26.TabIndex = 184;
            this.labelX26.Text = "جمعیت روستا";
            // 
            // textboxX_chekad2
            // 
            this.textboxX_chekad2.Border.Class = "TextBoxBorder";
            this.textboxX_chekad2.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad2.Location = new System.Drawing.Point(34, 73);
            this.textboxX_chekad2.MaxLength = 150;
            this.textboxX_chekad2.Name = "textboxX_chekad2";
            this.textboxX_chekad2.Size = new System.Drawing.Size(727, 20);
            this.textboxX_chekad2.TabIndex = 185;
            this.textboxX_chekad2.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX5
            // 
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(541, 48);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(26, 15);
            this.labelX5.TabIndex = 183;
            this.labelX5.Text = "هکتار";
            // 
            // groupBox1
            // 
            this.groupBox1.BackColor = System.Drawing.Color.Transparent;
            this.groupBox1.Controls.Add(this.textboxX_chekad34);
            this.groupBox1.Controls.Add(this.labelX24);
            this.groupBox1.Controls.Add(this.textboxX_chekad35);
            this.groupBox1.Controls.Add(this.textboxX_chekad36);
            this.groupBox1.Controls.Add(this.textboxX_chekad37);
            this.groupBox1.Controls.Add(this.labelX25);
            this.groupBox1.Controls.Add(this.textboxX_chekad30);
            this.groupBox1.Controls.Add(this.labelX22);
            this.groupBox1.Controls.Add(this.textboxX_chekad31);
            this.groupBox1.Controls.Add(this.textboxX_chekad32);
            this.groupBox1.Controls.Add(this.textboxX_chekad33);
            this.groupBox1.Controls.Add(this.labelX23);
            this.groupBox1.Controls.Add(this.textboxX_chekad26);
            this.groupBox1.Controls.Add(this.labelX20);
            this.groupBox1.Controls.Add(this.textboxX_chekad27);
            this.groupBox1.Controls.Add(this.textboxX_chekad28);
            this.groupBox1.Controls.Add(this.textboxX_chekad29);
            this.groupBox1.Controls.Add(this.labelX21);
            this.groupBox1.Controls.Add(this.textboxX_chekad22);
            this.groupBox1.Controls.Add(this.labelX18);
            this.groupBox1.Controls.Add(this.textboxX_chekad23);
            this.groupBox1.Controls.Add(this.textboxX_chekad24);
            this.groupBox1.Controls.Add(this.textboxX_chekad25);
            this.groupBox1.Controls.Add(this.labelX19);
            this.groupBox1.Controls.Add(this.textboxX_chekad18);
            this.groupBox1.Controls.Add(this.labelX16);
            this.groupBox1.Controls.Add(this.textboxX_chekad19);
            this.groupBox1.Controls.Add(this.textboxX_chekad20);
            this.groupBox1.Controls.Add(this.textboxX_chekad21);
            this.groupBox1.Controls.Add(this.labelX17);
            this.groupBox1.Controls.Add(this.textboxX_chekad14);
            this.groupBox1.Controls.Add(this.labelX14);
            this.groupBox1.Controls.Add(this.textboxX_chekad15);
            this.groupBox1.Controls.Add(this.textboxX_chekad16);
            this.groupBox1.Controls.Add(this.textboxX_chekad17);
            this.groupBox1.Controls.Add(this.labelX15);
            this.groupBox1.Controls.Add(this.textboxX_chekad10);
            this.groupBox1.Controls.Add(this.labelX12);
            this.groupBox1.Controls.Add(this.textboxX_chekad11);
            this.groupBox1.Controls.Add(this.textboxX_chekad12);
            this.groupBox1.Controls.Add(this.textboxX_chekad13);
            this.groupBox1.Controls.Add(this.labelX13);
            this.groupBox1.Controls.Add(this.textboxX_chekad4);
            this.groupBox1.Controls.Add(this.textboxX_chekad8);
            this.groupBox1.Controls.Add(this.labelX11);
            this.groupBox1.Controls.Add(this.textboxX_chekad3);
            this.groupBox1.Controls.Add(this.labelX9);
            this.groupBox1.Controls.Add(this.labelX4);
            this.groupBox1.Controls.Add(this.labelX10);
            this.groupBox1.Controls.Add(this.labelX6);
            this.groupBox1.Controls.Add(this.textboxX_chekad6);
            this.groupBox1.Controls.Add(this.labelX7);
            this.groupBox1.Controls.Add(this.textboxX_chekad7);
            this.groupBox1.Controls.Add(this.textboxX_chekad5);
            this.groupBox1.Controls.Add(this.labelX8);
            this.groupBox1.Location = new System.Drawing.Point(8, 126);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(892, 314);
            this.groupBox1.TabIndex = 182;
            this.groupBox1.TabStop = false;
            // 
            // textboxX_chekad34
            // 
            this.textboxX_chekad34.Border.Class = "TextBoxBorder";
            this.textboxX_chekad34.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad34.Location = new System.Drawing.Point(139, 248);
            this.textboxX_chekad34.MaxLength = 150;
            this.textboxX_chekad34.Name = "textboxX_chekad34";
            this.textboxX_chekad34.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad34.TabIndex = 225;
            this.textboxX_chekad34.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad34.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX24
            // 
            this.labelX24.AutoSize = true;
            this.labelX24.BackColor = System.Drawing.Color.Transparent;
            this.labelX24.Location = new System.Drawing.Point(252, 249);
            this.labelX24.Name = "labelX24";
            this.labelX24.Size = new System.Drawing.Size(113, 15);
            this.labelX24.TabIndex = 224;
            this.labelX24.Text = "رده سنی 51 سال بیشتر";
            // 
            // textboxX_chekad35
            // 
            this.textboxX_chekad35.Border.Class = "TextBoxBorder";
            this.textboxX_chekad35.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad35.Location = new System.Drawing.Point(533, 248);
            this.textboxX_chekad35.MaxLength = 150;
            this.textboxX_chekad35.Name = "textboxX_chekad35";
            this.textboxX_chekad35.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad35.TabIndex = 229;
            this.textboxX_chekad35.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad35.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad36
            // 
            this.textboxX_chekad36.Border.Class = "TextBoxBorder";
            this.textboxX_chekad36.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad36.Location = new System.Drawing.Point(646, 248);
            this.textboxX_chekad36.MaxLength = 150;
            this.textboxX_chekad36.Name = "textboxX_chekad36";
            this.textboxX_chekad36.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad36.TabIndex = 228;
            this.textboxX_chekad36.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad36.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad37
            // 
            this.textboxX_chekad37.Border.Class = "TextBoxBorder";
            this.textboxX_chekad37.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad37.Location = new System.Drawing.Point(26, 248);
            this.textboxX_chekad37.MaxLength = 150;
            this.textboxX_chekad37.Name = "textboxX_chekad37";
            this.textboxX_chekad37.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad37.TabIndex = 226;
            this.textboxX_chekad37.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad37.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX25
            // 
            this.labelX25.AutoSize = true;
            this.labelX25.BackColor = System.Drawing.Color.Transparent;
            this.labelX25.Location = new System.Drawing.Point(759, 249);
            this.labelX25.Name = "labelX25";
            this.labelX25.Size = new System.Drawing.Size(108, 15);
            this.labelX25.TabIndex = 227;
            this.labelX25.Text = "رده سنی 41 تا 50 سال";
            // 
            // textboxX_chekad30
            // 
            this.textboxX_chekad30.Border.Class = "TextBoxBorder";
            this.textboxX_chekad30.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad30.Location = new System.Drawing.Point(139, 222);
            this.textboxX_chekad30.MaxLength = 150;
            this.textboxX_chekad30.Name = "textboxX_chekad30";
            this.textboxX_chekad30.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad30.TabIndex = 219;
            this.textboxX_chekad30.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad30.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX22
            // 
            this.labelX22.AutoSize = true;
            this.labelX22.BackColor = System.Drawing.Color.Transparent;
            this.labelX22.Location = new System.Drawing.Point(257, 223);
            this.labelX22.Name = "labelX22";
            this.labelX22.Size = new System.Drawing.Size(108, 15);
            this.labelX22.TabIndex = 218;
            this.labelX22.Text = "رده سنی 19 تا 40 سال";
            // 
            // textboxX_chekad31
            // 
            this.textboxX_chekad31.Border.Class = "TextBoxBorder";
            this.textboxX_chekad31.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad31.Location = new System.Drawing.Point(533, 222);
            this.textboxX_chekad31.MaxLength = 150;
            this.textboxX_chekad31.Name = "textboxX_chekad31";
            this.textboxX_chekad31.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad31.TabIndex = 223;
            this.textboxX_chekad31.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad31.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad32
            // 
            this.textboxX_chekad32.Border.Class = "TextBoxBorder";
            this.textboxX_chekad32.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad32.Location = new System.Drawing.Point(646, 222);
            this.textboxX_chekad32.MaxLength = 150;
            this.textboxX_chekad32.Name = "textboxX_chekad32";
            this.textboxX_chekad32.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad32.TabIndex = 222;
            this.textboxX_chekad32.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad32.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad33
            // 
            this.textboxX_chekad33.Border.Class = "TextBoxBorder";
            this.textboxX_chekad33.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad33.Location = new System.Drawing.Point(26, 222);
            this.textboxX_chekad33.MaxLength = 150;
            this.textboxX_chekad33.Name = "textboxX_chekad33";
            this.textboxX_chekad33.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad33.TabIndex = 220;
            this.textboxX_chekad33.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad33.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX23
            // 
            this.labelX23.AutoSize = true;
            this.labelX23.BackColor = System.Drawing.Color.Transparent;
            this.labelX23.Location = new System.Drawing.Point(765, 223);
            this.labelX23.Name = "labelX23";
            this.labelX23.Size = new System.Drawing.Size(102, 15);
            this.labelX23.TabIndex = 221;
            this.labelX23.Text = "رده سنی 7 تا 18 سال";
            // 
            // textboxX_chekad26
            // 
            this.textboxX_chekad26.Border.Class = "TextBoxBorder";
            this.textboxX_chekad26.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad26.Location = new System.Drawing.Point(139, 196);
            this.textboxX_chekad26.MaxLength = 150;
            this.textboxX_chekad26.Name = "textboxX_chekad26";
            this.textboxX_chekad26.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad26.TabIndex = 213;
            this.textboxX_chekad26.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad26.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX20
            // 
            this.labelX20.AutoSize = true;
            this.labelX20.BackColor = System.Drawing.Color.Transparent;
            this.labelX20.Location = new System.Drawing.Point(269, 197);
            this.labelX20.Name = "labelX20";
            this.labelX20.Size = new System.Drawing.Size(96, 15);
            this.labelX20.TabIndex = 212;
            this.labelX20.Text = "رده سنی 3 تا 6 سال";
            // 
            // textboxX_chekad27
            // 
            this.textboxX_chekad27.Border.Class = "TextBoxBorder";
            this.textboxX_chekad27.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad27.Location = new System.Drawing.Point(533, 196);
            this.textboxX_chekad27.MaxLength = 150;
            this.textboxX_chekad27.Name = "textboxX_chekad27";
            this.textboxX_chekad27.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad27.TabIndex = 217;
            this.textboxX_chekad27.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad27.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad28
            // 
            this.textboxX_chekad28.Border.Class = "TextBoxBorder";
            this.textboxX_chekad28.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad28.Location = new System.Drawing.Point(646, 196);
            this.textboxX_chekad28.MaxLength = 150;
            this.textboxX_chekad28.Name = "textboxX_chekad28";
            this.textboxX_chekad28.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad28.TabIndex = 216;
            this.textboxX_chekad28.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad28.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad29
            // 
            this.textboxX_chekad29.Border.Class = "TextBoxBorder";
            this.textboxX_chekad29.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad29.Location = new System.Drawing.Point(26, 196);
            this.textboxX_chekad29.MaxLength = 150;
            this.textboxX_chekad29.Name = "textboxX_chekad29";
            this.textboxX_chekad29.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad29.TabIndex = 214;
            this.textboxX_chekad29.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad29.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX21
            // 
            this.labelX21.AutoSize = true;
            this.labelX21.BackColor = System.Drawing.Color.Transparent;
            this.labelX21.Location = new System.Drawing.Point(771, 197);
            this.labelX21.Name = "labelX21";
            this.labelX21.Size = new System.Drawing.Size(96, 15);
            this.labelX21.TabIndex = 215;
            this.labelX21.Text = "رده سنی 0 تا 2 سال";
            // 
            // textboxX_chekad22
            // 
            this.textboxX_chekad22.Border.Class = "TextBoxBorder";
            this.textboxX_chekad22.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad22.Location = new System.Drawing.Point(139, 170);
            this.textboxX_chekad22.MaxLength = 150;
            this.textboxX_chekad22.Name = "textboxX_chekad22";
            this.textboxX_chekad22.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad22.TabIndex = 207;
            this.textboxX_chekad22.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad22.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX18
            // 
            this.labelX18.AutoSize = true;
            this.labelX18.BackColor = System.Drawing.Color.Transparent;
            this.labelX18.Location = new System.Drawing.Point(310, 171);
            this.labelX18.Name = "labelX18";
            this.labelX18.Size = new System.Drawing.Size(55, 15);
            this.labelX18.TabIndex = 206;
            this.labelX18.Text = "مرگ سالانه";
            // 
            // textboxX_chekad23
            // 
            this.textboxX_chekad23.Border.Class = "TextBoxBorder";
            this.textboxX_chekad23.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad23.Location = new System.Drawing.Point(533, 170);
            this.textboxX_chekad23.MaxLength = 150;
            this.textboxX_chekad23.Name = "textboxX_chekad23";
            this.textboxX_chekad23.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad23.TabIndex = 211;
            this.textboxX_chekad23.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad23.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad24
            // 
            this.textboxX_chekad24.Border.Class = "TextBoxBorder";
            this.textboxX_chekad24.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad24.Location = new System.Drawing.Point(646, 170);
            this.textboxX_chekad24.MaxLength = 150;
            this.textboxX_chekad24.Name = "textboxX_chekad24";
            this.textboxX_chekad24.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad24.TabIndex = 210;
            this.textboxX_chekad24.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad24.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad25
            // 
            this.textboxX_chekad25.Border.Class = "TextBoxBorder";
            this.textboxX_chekad25.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad25.Location = new System.Drawing.Point(26, 170);
            this.textboxX_chekad25.MaxLength = 150;
            this.textboxX_chekad25.Name = "textboxX_chekad25";
            this.textboxX_chekad25.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad25.TabIndex = 208;
            this.textboxX_chekad25.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad25.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX19
            // 
            this.labelX19.AutoSize = true;
            this.labelX19.BackColor = System.Drawing.Color.Transparent;
            this.labelX19.Location = new System.Drawing.Point(815, 171);
            this.labelX19.Name = "labelX19";
            this.labelX19.Size = new System.Drawing.Size(52, 15);
            this.labelX19.TabIndex = 209;
            this.labelX19.Text = "تولد سالانه";
            // 
            // textboxX_chekad18
            // 
            this.textboxX_chekad18.Border.Class = "TextBoxBorder";
            this.textboxX_chekad18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad18.Location = new System.Drawing.Point(139, 144);
            this.textboxX_chekad18.MaxLength = 150;
            this.textboxX_chekad18.Name = "textboxX_chekad18";
            this.textboxX_chekad18.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad18.TabIndex = 201;
            this.textboxX_chekad18.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX16
            // 
            this.labelX16.AutoSize = true;
            this.labelX16.BackColor = System.Drawing.Color.Transparent;
            this.labelX16.Location = new System.Drawing.Point(323, 145);
            this.labelX16.Name = "labelX16";
            this.labelX16.Size = new System.Drawing.Size(42, 15);
            this.labelX16.TabIndex = 200;
            this.labelX16.Text = "بی سواد";
            // 
            // textboxX_chekad19
            // 
            this.textboxX_chekad19.Border.Class = "TextBoxBorder";
            this.textboxX_chekad19.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad19.Location = new System.Drawing.Point(533, 144);
            this.textboxX_chekad19.MaxLength = 150;
            this.textboxX_chekad19.Name = "textboxX_chekad19";
            this.textboxX_chekad19.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad19.TabIndex = 205;
            this.textboxX_chekad19.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad20
            // 
            this.textboxX_chekad20.Border.Class = "TextBoxBorder";
            this.textboxX_chekad20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad20.Location = new System.Drawing.Point(646, 144);
            this.textboxX_chekad20.MaxLength = 150;
            this.textboxX_chekad20.Name = "textboxX_chekad20";
            this.textboxX_chekad20.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad20.TabIndex = 204;
            this.textboxX_chekad20.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad21
            // 
            this.textboxX_chekad21.Border.Class = "TextBoxBorder";
            this.textboxX_chekad21.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad21.Location = new System.Drawing.Point(26, 144);
            this.textboxX_chekad21.MaxLength = 150;
            this.textboxX_chekad21.Name = "textboxX_chekad21";
            this.textboxX_chekad21.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad21.TabIndex = 202;
            this.textboxX_chekad21.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad21.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX17
            // 
            this.labelX17.AutoSize = true;
            this.labelX17.BackColor = System.Drawing.Color.Transparent;
            this.labelX17.Location = new System.Drawing.Point(836, 145);
            this.labelX17.Name = "labelX17";
            this.labelX17.Size = new System.Drawing.Size(31, 15);
            this.labelX17.TabIndex = 203;
            this.labelX17.Text = "باسواد";
            // 
            // textboxX_chekad14
            // 
            this.textboxX_chekad14.Border.Class = "TextBoxBorder";
            this.textboxX_chekad14.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad14.Location = new System.Drawing.Point(139, 118);
            this.textboxX_chekad14.MaxLength = 150;
            this.textboxX_chekad14.Name = "textboxX_chekad14";
            this.textboxX_chekad14.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad14.TabIndex = 195;
            this.textboxX_chekad14.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX14
            // 
            this.labelX14.AutoSize = true;
            this.labelX14.BackColor = System.Drawing.Color.Transparent;
            this.labelX14.Location = new System.Drawing.Point(329, 119);
            this.labelX14.Name = "labelX14";
            this.labelX14.Size = new System.Drawing.Size(36, 15);
            this.labelX14.TabIndex = 194;
            this.labelX14.Text = "مجردین";
            // 
            // textboxX_chekad15
            // 
            this.textboxX_chekad15.Border.Class = "TextBoxBorder";
            this.textboxX_chekad15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad15.Location = new System.Drawing.Point(533, 118);
            this.textboxX_chekad15.MaxLength = 150;
            this.textboxX_chekad15.Name = "textboxX_chekad15";
            this.textboxX_chekad15.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad15.TabIndex = 199;
            this.textboxX_chekad15.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad16
            // 
            this.textboxX_chekad16.Border.Class = "TextBoxBorder";
            this.textboxX_chekad16.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad16.Location = new System.Drawing.Point(646, 118);
            this.textboxX_chekad16.MaxLength = 150;
            this.textboxX_chekad16.Name = "textboxX_chekad16";
            this.textboxX_chekad16.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad16.TabIndex = 198;
            this.textboxX_chekad16.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad17
            // 
            this.textboxX_chekad17.Border.Class = "TextBoxBorder";
            this.textboxX_chekad17.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad17.Location = new System.Drawing.Point(26, 118);
            this.textboxX_chekad17.MaxLength = 150;
            this.textboxX_chekad17.Name = "textboxX_chekad17";
            this.textboxX_chekad17.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad17.TabIndex = 196;
            this.textboxX_chekad17.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad17.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX15
            // 
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.Location = new System.Drawing.Point(829, 119);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new System.Drawing.Size(38, 15);
            this.labelX15.TabIndex = 197;
            this.labelX15.Text = "متاهلین";
            // 
            // textboxX_chekad10
            // 
            this.textboxX_chekad10.Border.Class = "TextBoxBorder";
            this.textboxX_chekad10.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad10.Location = new System.Drawing.Point(139, 92);
            this.textboxX_chekad10.MaxLength = 150;
            this.textboxX_chekad10.Name = "textboxX_chekad10";
            this.textboxX_chekad10.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad10.TabIndex = 189;
            this.textboxX_chekad10.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX12
            // 
            this.labelX12.AutoSize = true;
            this.labelX12.BackColor = System.Drawing.Color.Transparent;
            this.labelX12.Location = new System.Drawing.Point(345, 93);
            this.labelX12.Name = "labelX12";
            this.labelX12.Size = new System.Drawing.Size(20, 15);
            this.labelX12.TabIndex = 188;
            this.labelX12.Text = "زنان";
            // 
            // textboxX_chekad11
            // 
            this.textboxX_chekad11.Border.Class = "TextBoxBorder";
            this.textboxX_chekad11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad11.Location = new System.Drawing.Point(533, 92);
            this.textboxX_chekad11.MaxLength = 150;
            this.textboxX_chekad11.Name = "textboxX_chekad11";
            this.textboxX_chekad11.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad11.TabIndex = 193;
            this.textboxX_chekad11.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad12
            // 
            this.textboxX_chekad12.Border.Class = "TextBoxBorder";
            this.textboxX_chekad12.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad12.Location = new System.Drawing.Point(646, 92);
            this.textboxX_chekad12.MaxLength = 150;
            this.textboxX_chekad12.Name = "textboxX_chekad12";
            this.textboxX_chekad12.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad12.TabIndex = 192;
            this.textboxX_chekad12.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad13
            // 
            this.textboxX_chekad13.Border.Class = "TextBoxBorder";
            this.textboxX_chekad13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad13.Location = new System.Drawing.Point(26, 92);
            this.textboxX_chekad13.MaxLength = 150;
            this.textboxX_chekad13.Name = "textboxX_chekad13";
            this.textboxX_chekad13.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad13.TabIndex = 190;
            this.textboxX_chekad13.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX13
            // 
            this.labelX13.AutoSize = true;
            this.labelX13.BackColor = System.Drawing.Color.Transparent;
            this.labelX13.Location = new System.Drawing.Point(840, 93);
            this.labelX13.Name = "labelX13";
            this.labelX13.Size = new System.Drawing.Size(27, 15);
            this.labelX13.TabIndex = 191;
            this.labelX13.Text = "مردان";
            // 
            // textboxX_chekad4
            // 
            this.textboxX_chekad4.Border.Class = "TextBoxBorder";
            this.textboxX_chekad4.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad4.Location = new System.Drawing.Point(533, 66);
            this.textboxX_chekad4.MaxLength = 150;
            this.textboxX_chekad4.Name = "textboxX_chekad4";
            this.textboxX_chekad4.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad4.TabIndex = 187;
            this.textboxX_chekad4.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad8
            // 
            this.textboxX_chekad8.Border.Class = "TextBoxBorder";
            this.textboxX_chekad8.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad8.Location = new System.Drawing.Point(646, 66);
            this.textboxX_chekad8.MaxLength = 150;
            this.textboxX_chekad8.Name = "textboxX_chekad8";
            this.textboxX_chekad8.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad8.TabIndex = 186;
            this.textboxX_chekad8.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad8.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX11
            // 
            this.labelX11.AutoSize = true;
            this.labelX11.BackColor = System.Drawing.Color.Transparent;
            this.labelX11.Location = new System.Drawing.Point(803, 67);
            this.labelX11.Name = "labelX11";
            this.labelX11.Size = new System.Drawing.Size(64, 15);
            this.labelX11.TabIndex = 185;
            this.labelX11.Text = "اماکن عمومی";
            // 
            // textboxX_chekad3
            // 
            this.textboxX_chekad3.Border.Class = "TextBoxBorder";
            this.textboxX_chekad3.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad3.Location = new System.Drawing.Point(139, 40);
            this.textboxX_chekad3.MaxLength = 150;
            this.textboxX_chekad3.Name = "textboxX_chekad3";
            this.textboxX_chekad3.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad3.TabIndex = 17;
            this.textboxX_chekad3.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX9
            // 
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(58, 19);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(25, 15);
            this.labelX9.TabIndex = 181;
            this.labelX9.Text = "درصد";
            // 
            // labelX4
            // 
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(252, 41);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(72, 15);
            this.labelX4.TabIndex = 14;
            this.labelX4.Text = "واحدهای تجاری";
            // 
            // labelX10
            // 
            this.labelX10.AutoSize = true;
            this.labelX10.BackColor = System.Drawing.Color.Transparent;
            this.labelX10.Location = new System.Drawing.Point(172, 19);
            this.labelX10.Name = "labelX10";
            this.labelX10.Size = new System.Drawing.Size(24, 15);
            this.labelX10.TabIndex = 180;
            this.labelX10.Text = "تعداد";
            // 
            // labelX6
            // 
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(685, 19);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(24, 15);
            this.labelX6.TabIndex = 18;
            this.labelX6.Text = "تعداد";
            // 
            // textboxX_chekad6
            // 
            this.textboxX_chekad6.Border.Class = "TextBoxBorder";
            this.textboxX_chekad6.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad6.Location = new System.Drawing.Point(533, 40);
            this.textboxX_chekad6.MaxLength = 150;
            this.textboxX_chekad6.Name = "textboxX_chekad6";
            this.textboxX_chekad6.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad6.TabIndex = 179;
            this.textboxX_chekad6.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX7
            // 
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(571, 19);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(25, 15);
            this.labelX7.TabIndex = 41;
            this.labelX7.Text = "درصد";
            // 
            // textboxX_chekad7
            // 
            this.textboxX_chekad7.Border.Class = "TextBoxBorder";
            this.textboxX_chekad7.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad7.Location = new System.Drawing.Point(646, 40);
            this.textboxX_chekad7.MaxLength = 150;
            this.textboxX_chekad7.Name = "textboxX_chekad7";
            this.textboxX_chekad7.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad7.TabIndex = 178;
            this.textboxX_chekad7.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad5
            // 
            this.textboxX_chekad5.Border.Class = "TextBoxBorder";
            this.textboxX_chekad5.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad5.Location = new System.Drawing.Point(26, 40);
            this.textboxX_chekad5.MaxLength = 150;
            this.textboxX_chekad5.Name = "textboxX_chekad5";
            this.textboxX_chekad5.Size = new System.Drawing.Size(107, 20);
            this.textboxX_chekad5.TabIndex = 42;
            this.textboxX_chekad5.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX8
            // 
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.Location = new System.Drawing.Point(781, 41);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new System.Drawing.Size(86, 15);
            this.labelX8.TabIndex = 177;
            this.labelX8.Text = "واحدهای مسکونی";
            // 
            // labelX3
            // 
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(819, 74);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(56, 15);
            this.labelX3.TabIndex = 12;
            this.labelX3.Text = "آدرس روستا";
            // 
            // LabelX2
            // 
            this.LabelX2.AutoSize = true;
            this.LabelX2.BackColor = System.Drawing.Color.Transparent;
            this.LabelX2.Location = new System.Drawing.Point(807, 48);
            this.LabelX2.Name = "LabelX2";
            this.LabelX2.Size = new System.Drawing.Size(68, 15);
            this.LabelX2.TabIndex = 10;
            this.LabelX2.Text = "مساحت روستا";
            // 
            // textboxX_chekad1
            // 
            this.textboxX_chekad1.Border.Class = "TextBoxBorder";
            this.textboxX_chekad1.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_chekad1.Location = new System.Drawing.Point(34, 21);
            this.textboxX_chekad1.MaxLength = 150;
            this.textboxX_chekad1.Name = "textboxX_chekad1";
            this.textboxX_chekad1.Size = new System.Drawing.Size(220, 20);
            this.textboxX_chekad1.TabIndex = 13;
            this.textboxX_chekad1.TypeAll = fensaro.TypeAll.None;
            this.textboxX_chekad1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TextBoxX2
            // 
            this.TextBoxX2.Border.Class = "TextBoxBorder";
            this.TextBoxX2.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TextBoxX2.Location = new System.Drawing.Point(654, 47);
            this.TextBoxX2.MaxLength = 150;
            this.TextBoxX2.Name = "TextBoxX2";
            this.TextBoxX2.Size = new System.Drawing.Size(107, 20);
            this.TextBoxX2.TabIndex = 11;
            this.TextBoxX2.TypeAll = fensaro.TypeAll.None;
            this.TextBoxX2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // LabelX1
            // 
            this.LabelX1.AutoSize = true;
            this.LabelX1.BackColor = System.Drawing.Color.Transparent;
            this.LabelX1.Location = new System.Drawing.Point(823, 22);
            this.LabelX1.Name = "LabelX1";
            this.LabelX1.Size = new System.Drawing.Size(52, 15);
            this.LabelX1.TabIndex = 8;
            this.LabelX1.Text = "تعداد خانوار";
            // 
            // TextBoxX1
            // 
            this.TextBoxX1.Border.Class = "TextBoxBorder";
            this.TextBoxX1.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TextBoxX1.Location = new System.Drawing.Point(541, 21);
            this.TextBoxX1.MaxLength = 3;
            this.TextBoxX1.Name = "TextBoxX1";
            this.TextBoxX1.Size = new System.Drawing.Size(220, 20);
            this.TextBoxX1.TabIndex = 9;
            this.TextBoxX1.TypeAll = fensaro.TypeAll.None;
            this.TextBoxX1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TabItem1
            // 
            this.TabItem1.AttachedControl = this.TabControlPanel1;
            this.TabItem1.Name = "TabItem1";
            this.TabItem1.Text = "بصورت اتوماتیک";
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
            this.toolStripButton3,
            this.ToolStripButton1,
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
            this.BindingNavigator1.Size = new System.Drawing.Size(946, 25);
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
            this.OfficeFormAdorner1.DocumentName = "                                                                                       اط" +
    "لاعات کلی روستا - (نام روستا)";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Blue;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // TabItem3
            // 
            this.TabItem3.Name = "TabItem3";
            this.TabItem3.Text = "کدینگ";
            // 
            // Form_ER_Info_Deh
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(946, 570);
            this.Controls.Add(this.PanelEx1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximumSize = new System.Drawing.Size(954, 604);
            this.MinimumSize = new System.Drawing.Size(954, 604);
            this.Name = "Form_ER_Info_Deh";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "اطلاعات کلی روستا - (نام روستا)";
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.TabControl1)).EndInit();
            this.TabControl1.ResumeLayout(false);
            this.TabControlPanel2.ResumeLayout(false);
            this.groupPanel1.ResumeLayout(false);
            this.groupPanel1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.TabControlPanel1.ResumeLayout(false);
            this.GroupPanel2.ResumeLayout(false);
            this.GroupPanel2.PerformLayout();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
