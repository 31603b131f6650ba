/*
 * Declares the Windows Forms window Form_AR_Am_Arse_Darsad. Its fields reference a
 * BindingNavigator with ToolStrip buttons and separators, DevComponents DotNetBar panels, tab
 * controls, labels, combo boxes and a check box, text boxes of the fensaro TextboxX_fensaroAll
 * type, and Janus GridEX grids. Apart from the field declarations, the class holds construction,
 * where the constructor's only step is InitializeComponent, and the standard Windows Forms
 * disposal override. The components container is released only on an explicit dispose, and the
 * base Form always runs its own cleanup afterwards.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Form_AR_Am_Arse_Darsad : Form
    {
        /// <summary>
        /// PanelEx1 is a DotNetBar panel. Like most fields here it is internal, so any class in the
        /// same assembly can reach the control directly. The private fields are visible only inside
        /// this form, so changing a field's access or name affects different amounts of code
        /// depending on which kind it is.
        /// </summary>
        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        /// <summary>
        /// BindingNavigator is the standard Windows Forms ToolStrip for stepping through the
        /// records of a BindingSource. The ToolStripButton and ToolStripSeparator fields that
        /// follow are ToolStrip items, so they are displayed only when added to a strip such as
        /// this one.
        /// </summary>
        internal BindingNavigator BindingNavigator1;
        internal ToolStripSeparator BindingNavigatorSeparator;
        internal ToolStripButton SaveToolStripButton;
        internal ToolStripButton ToolStripButton1;
        internal ToolStripButton NewToolStripButton;
        internal ToolStripSeparator BindingNavigatorSeparator1;
        internal ToolStripButton HelpToolStripButton;
        internal ToolStripSeparator toolStripSeparator;
        internal ToolStripButton PrintToolStripButton;
        internal ToolStripButton toolStripButton3;
        /// <summary>
        /// tabControl1 is one of four DotNetBar TabControl fields (tabControl1 to tabControl4). In
        /// that library a TabItem is the clickable tab and a TabControlPanel holds the page content
        /// for it, which is why TabItem and TabControlPanel fields appear alongside each other
        /// throughout this list.
        /// </summary>
        private DevComponents.DotNetBar.TabControl tabControl1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
        private DevComponents.DotNetBar.TabItem tabItem1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel5;
        private DevComponents.DotNetBar.TabControl tabControl4;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel6;
        /// <summary>
        /// Every text box field on this form uses the TextboxX_fensaroAll type from the fensaro
        /// namespace. In the declaration list each one is usually placed next to a DotNetBar
        /// LabelX.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro7;
        internal DevComponents.DotNetBar.LabelX labelX8;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro6;
        internal DevComponents.DotNetBar.LabelX labelX7;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro8;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro9;
        internal DevComponents.DotNetBar.LabelX labelX6;
        private DevComponents.DotNetBar.TabItem tabItem6;
        /// <summary>
        /// gridEX3 is a Janus GridEX grid. The form declares thirteen of them, gridEX1 through
        /// gridEX13, and all of them are internal.
        /// </summary>
        internal Janus.Windows.GridEX.GridEX gridEX3;
        private DevComponents.DotNetBar.TabItem tabItem5;
        internal DevComponents.DotNetBar.LabelX labelX2;
        internal Janus.Windows.GridEX.GridEX gridEX1;
        private DevComponents.DotNetBar.TabControl tabControl2;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel3;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro5;
        internal DevComponents.DotNetBar.LabelX labelX1;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro4;
        internal DevComponents.DotNetBar.LabelX labelX5;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro3;
        internal DevComponents.DotNetBar.LabelX labelX3;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro10;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro1;
        internal DevComponents.DotNetBar.LabelX labelX15;
        internal DevComponents.DotNetBar.LabelX labelX9;
        private DevComponents.DotNetBar.TabItem tabItem3;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel2;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro11;
        internal DevComponents.DotNetBar.LabelX labelX11;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro12;
        internal DevComponents.DotNetBar.LabelX labelX12;
        internal DevComponents.DotNetBar.LabelX labelX13;
        internal Janus.Windows.GridEX.GridEX gridEX2;
        private DevComponents.DotNetBar.TabItem tabItem2;
        /// <summary>
        /// ComboBoxEx is the DevComponents combo box. The ComboItem fields declared around each one
        /// are entries of the kind such a combo box lists.
        /// </summary>
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx5;
        /// <summary>
        /// Each ComboItem is declared as its own field so code can refer to one particular entry.
        /// Access is set item by item, so items declared next to the same combo box mix internal
        /// and private.
        /// </summary>
        internal DevComponents.Editors.ComboItem comboItem40;
        internal DevComponents.Editors.ComboItem comboItem41;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx1;
        internal DevComponents.Editors.ComboItem comboItem4;
        internal DevComponents.Editors.ComboItem comboItem5;
        private DevComponents.Editors.ComboItem comboItem6;
        private DevComponents.Editors.ComboItem comboItem7;
        private DevComponents.Editors.ComboItem comboItem8;
        private DevComponents.Editors.ComboItem comboItem9;
        private DevComponents.Editors.ComboItem comboItem10;
        private DevComponents.Editors.ComboItem comboItem11;
        internal DevComponents.DotNetBar.LabelX labelX14;
        private DevComponents.Editors.ComboItem comboItem1;
        private DevComponents.Editors.ComboItem comboItem2;
        private DevComponents.Editors.ComboItem comboItem3;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx2;
        internal DevComponents.Editors.ComboItem comboItem13;
        private DevComponents.Editors.ComboItem comboItem14;
        internal DevComponents.DotNetBar.LabelX labelX16;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro18;
        internal DevComponents.DotNetBar.LabelX labelX22;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro15;
        internal DevComponents.DotNetBar.LabelX labelX19;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro16;
        internal DevComponents.DotNetBar.LabelX labelX20;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro14;
        internal DevComponents.DotNetBar.LabelX labelX10;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro2;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro13;
        internal DevComponents.DotNetBar.LabelX labelX18;
        internal DevComponents.DotNetBar.LabelX labelX17;
        /// <summary>
        /// checkBoxX2 is the only CheckBoxX field on the form.
        /// </summary>
        internal DevComponents.DotNetBar.Controls.CheckBoxX checkBoxX2;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel4;
        private DevComponents.DotNetBar.TabControl tabControl3;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel7;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro22;
        internal DevComponents.DotNetBar.LabelX labelX27;
        internal DevComponents.DotNetBar.LabelX labelX28;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro23;
        internal DevComponents.DotNetBar.LabelX labelX21;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro17;
        internal DevComponents.DotNetBar.LabelX labelX23;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro19;
        internal DevComponents.DotNetBar.LabelX labelX24;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro20;
        internal DevComponents.DotNetBar.LabelX labelX25;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro21;
        internal DevComponents.DotNetBar.LabelX labelX26;
        private DevComponents.DotNetBar.TabItem tabItem7;
        internal Janus.Windows.GridEX.GridEX gridEX4;
        private DevComponents.DotNetBar.TabItem tabItem4;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel8;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro24;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro29;
        internal DevComponents.DotNetBar.LabelX labelX33;
        internal DevComponents.DotNetBar.LabelX labelX34;
        internal DevComponents.DotNetBar.LabelX labelX35;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx4;
        internal DevComponents.Editors.ComboItem comboItem16;
        internal DevComponents.Editors.ComboItem comboItem17;
        private DevComponents.Editors.ComboItem comboItem18;
        private DevComponents.Editors.ComboItem comboItem19;
        private DevComponents.Editors.ComboItem comboItem20;
        private DevComponents.Editors.ComboItem comboItem21;
        internal DevComponents.DotNetBar.LabelX labelX36;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro30;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro31;
        internal DevComponents.DotNetBar.LabelX labelX38;
        private DevComponents.DotNetBar.TabItem tabItem8;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx6;
        internal DevComponents.Editors.ComboItem comboItem22;
        internal DevComponents.Editors.ComboItem comboItem23;
        private DevComponents.Editors.ComboItem comboItem30;
        private DevComponents.Editors.ComboItem comboItem31;
        private DevComponents.Editors.ComboItem comboItem32;
        private DevComponents.Editors.ComboItem comboItem33;
        /// <summary>
        /// gridEX5 follows the same pattern as the other grids: an internal field, so code
        /// elsewhere in the assembly can reach it as well as this form.
        /// </summary>
        internal Janus.Windows.GridEX.GridEX gridEX5;
        internal DevComponents.DotNetBar.LabelX labelX29;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel9;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro25;
        internal DevComponents.DotNetBar.LabelX labelX30;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro26;
        internal DevComponents.DotNetBar.LabelX labelX31;
        internal DevComponents.DotNetBar.LabelX labelX32;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx7;
        internal DevComponents.Editors.ComboItem comboItem28;
        internal DevComponents.Editors.ComboItem comboItem29;
        private DevComponents.Editors.ComboItem comboItem34;
        private DevComponents.Editors.ComboItem comboItem35;
        private DevComponents.Editors.ComboItem comboItem36;
        private DevComponents.Editors.ComboItem comboItem37;
        internal DevComponents.DotNetBar.LabelX labelX39;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro27;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro28;
        internal DevComponents.DotNetBar.LabelX labelX40;
        private DevComponents.DotNetBar.TabItem tabItem9;
        private DevComponents.Editors.ComboItem comboItem38;
        private DevComponents.Editors.ComboItem comboItem39;
        private DevComponents.Editors.ComboItem comboItem42;
        private DevComponents.Editors.ComboItem comboItem43;
        private DevComponents.Editors.ComboItem comboItem44;
        private DevComponents.Editors.ComboItem comboItem45;
        private DevComponents.Editors.ComboItem comboItem46;
        internal Janus.Windows.GridEX.GridEX gridEX6;
        internal DevComponents.DotNetBar.LabelX labelX37;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel10;
        private DevComponents.DotNetBar.TabItem tabItem10;
        internal Janus.Windows.GridEX.GridEX gridEX7;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro32;
        internal DevComponents.DotNetBar.LabelX labelX42;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro33;
        internal DevComponents.DotNetBar.LabelX labelX44;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx3;
        internal DevComponents.Editors.ComboItem comboItem12;
        internal DevComponents.Editors.ComboItem comboItem15;
        private DevComponents.Editors.ComboItem comboItem24;
        private DevComponents.Editors.ComboItem comboItem25;
        private DevComponents.Editors.ComboItem comboItem26;
        private DevComponents.Editors.ComboItem comboItem27;
        internal DevComponents.DotNetBar.LabelX labelX45;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro34;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro35;
        internal DevComponents.DotNetBar.LabelX labelX46;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel11;
        internal Janus.Windows.GridEX.GridEX gridEX8;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro41;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro40;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro36;
        internal DevComponents.DotNetBar.LabelX labelX41;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro37;
        internal DevComponents.DotNetBar.LabelX labelX47;
        internal DevComponents.DotNetBar.LabelX labelX48;
        internal DevComponents.DotNetBar.LabelX labelX49;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro38;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro39;
        internal DevComponents.DotNetBar.LabelX labelX50;
        private DevComponents.DotNetBar.TabItem tabItem11;
        internal DevComponents.DotNetBar.LabelX labelX51;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel12;
        internal Janus.Windows.GridEX.GridEX gridEX9;
        internal DevComponents.DotNetBar.LabelX labelX43;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro42;
        internal DevComponents.DotNetBar.LabelX labelX52;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro43;
        internal DevComponents.DotNetBar.LabelX labelX53;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx8;
        internal DevComponents.Editors.ComboItem comboItem47;
        internal DevComponents.Editors.ComboItem comboItem48;
        private DevComponents.Editors.ComboItem comboItem49;
        internal DevComponents.DotNetBar.LabelX labelX54;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro44;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro45;
        internal DevComponents.DotNetBar.LabelX labelX55;
        private DevComponents.DotNetBar.TabItem tabItem12;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel13;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro46;
        internal DevComponents.DotNetBar.LabelX labelX56;
        internal DevComponents.DotNetBar.LabelX labelX57;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro47;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro48;
        internal DevComponents.DotNetBar.LabelX labelX58;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro49;
        internal DevComponents.DotNetBar.LabelX labelX59;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro50;
        internal DevComponents.DotNetBar.LabelX labelX60;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro51;
        internal DevComponents.DotNetBar.LabelX labelX61;
        private DevComponents.DotNetBar.TabItem tabItem13;
        internal Janus.Windows.GridEX.GridEX gridEX10;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro52;
        internal DevComponents.DotNetBar.LabelX labelX63;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel14;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel15;
        internal DevComponents.DotNetBar.LabelX labelX70;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx9;
        internal DevComponents.Editors.ComboItem comboItem50;
        internal DevComponents.Editors.ComboItem comboItem51;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro54;
        internal DevComponents.DotNetBar.LabelX labelX64;
        internal DevComponents.DotNetBar.LabelX labelX65;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro55;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro56;
        internal DevComponents.DotNetBar.LabelX labelX66;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro57;
        internal DevComponents.DotNetBar.LabelX labelX67;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro58;
        internal DevComponents.DotNetBar.LabelX labelX68;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro59;
        internal DevComponents.DotNetBar.LabelX labelX69;
        internal Janus.Windows.GridEX.GridEX gridEX12;
        private DevComponents.DotNetBar.TabItem tabItem14;
        internal Janus.Windows.GridEX.GridEX gridEX11;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel16;
        internal DevComponents.DotNetBar.LabelX labelX62;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx10;
        internal DevComponents.Editors.ComboItem comboItem52;
        internal DevComponents.Editors.ComboItem comboItem53;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro53;
        internal DevComponents.DotNetBar.LabelX labelX71;
        internal DevComponents.DotNetBar.LabelX labelX72;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro60;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro62;
        internal DevComponents.DotNetBar.LabelX labelX74;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro63;
        internal DevComponents.DotNetBar.LabelX labelX75;
        private DevComponents.DotNetBar.TabItem tabItem15;
        private DevComponents.Editors.ComboItem comboItem54;
        private DevComponents.Editors.ComboItem comboItem55;
        private DevComponents.Editors.ComboItem comboItem56;
        internal Janus.Windows.GridEX.GridEX gridEX13;
        /// <summary>
        /// Container for components that must be disposed together with the form. It starts as null
        /// and stays null if nothing is ever added to it, which is why Dispose checks it before
        /// use.
        /// </summary>
        private IContainer components = null;

        /// <summary>
        /// Creates the form. The control fields above have no initializers and hold null until
        /// assigned, so any setup added to this constructor that reads them has to go after the
        /// InitializeComponent call.
        /// </summary>
        public Form_AR_Am_Arse_Darsad()
        {
            // Windows Forms convention: InitializeComponent creates the controls, sets their
            // properties and adds them to the form. Nothing else runs here, so a new form is fully
            // built once this call returns.
            InitializeComponent();
        }

        private void textboxX_fensaro2_TextChanged(object sender, EventArgs e)
        {

        }

        private void tabControl1_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Standard Windows Forms dispose override. A disposing value of true means the call came
        /// from Dispose() or a using block. A value of false means the finalizer is running, and
        /// managed objects must not be touched in that case.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Both conditions are needed. The null check avoids a NullReferenceException when no
            // container was ever created. The disposing check keeps finalizer runs away from the
            // managed container, which may already have been finalized.
            if (disposing && components != null)
            {
                // Disposing the container releases every component that was added to it, in one
                // call.
                components.Dispose();
            }
            // Always reached, whichever branch was taken above. Form's own Dispose destroys the
            // window handle and disposes the child controls, so skipping this call would leave
            // those resources alive.
            base.Dispose(disposing);
        }
    }
}
