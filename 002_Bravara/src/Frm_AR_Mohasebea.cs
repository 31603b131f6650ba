/*
 * Keeps the rows of Table_AR_Mohasebe for the current ClsFunction.code_dy. It lists them in
 * DgList, loads one into the text boxes, and lets the user create, edit, delete, print, or open a
 * per-row dialog. Picking a grid row writes its Id into TId. TId_TextChanged then fills the fields
 * and sets the buttons, so most paths run through that handler, and which buttons are enabled acts
 * as the form's mode. ButtonX5 inserts the header row when TId is empty and then opens
 * Classfrm.SFrm_AR_Mohasebe_Ashkhas. Closing only hides the form after resetting it, and noeshow
 * decides whether the next Shown runs Reset or ResetRizMohasebat.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using Janus.Windows.GridEX.EditControls;
using DevComponents.DotNetBar;
using Fensaro;
using System.Linq.Expressions;

namespace Bravara
{
    public partial class Frm_AR_Mohasebea : Form
    {
        public int lengh;
        private string[] arrEn;
        private double Variable;
        private string TTarikhAz;
        private string TTarikhTa;
        private bool withoutMasahatJolo;
        private bool withoutMasahatAghab;
        private bool withoutMasahatKolli;
        private decimal Moavage;
        private decimal Takhfif;
        private decimal Avarez;
        private decimal updateBedehi;
        private decimal updateTalab;
        private string updateDateDryaft;
        private string updateAddress;
        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel2;
        private DevComponents.DotNetBar.TabItem tabItem2;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
        internal Janus.Windows.GridEX.GridEX DgList;
        private DevComponents.DotNetBar.TabItem tabItem1;
        internal DevComponents.DotNetBar.Controls.GroupPanel GroupPanel2;
        internal DevComponents.DotNetBar.ButtonX BSelect;
        internal DevComponents.DotNetBar.LabelX LabelX1;
        internal fensaro.TextboxX_fensaroAll TName;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal fensaro.TextboxX_fensaroAll TTaDate;
        internal DevComponents.DotNetBar.LabelX labelX2;
        internal fensaro.TextboxX_fensaroAll TAzDate;
        internal fensaro.TextboxX_fensaroAll TMsg;
        internal DevComponents.DotNetBar.LabelX labelX3;
        internal Janus.Windows.GridEX.GridEX DgRiz;
        internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
        internal System.Windows.Forms.ToolStripSeparator ToolStripSeparator6;
        internal System.Windows.Forms.ToolStripMenuItem ToolStripMenuItem1;
        internal System.Windows.Forms.ToolStripMenuItem ToolStripMenuItem2;
        internal System.Windows.Forms.ToolStripSeparator ToolStripSeparator4;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        internal DevComponents.DotNetBar.LabelX labelX5;
        internal fensaro.TextboxX_fensaroAll TMohlat;
        internal DevComponents.DotNetBar.LabelX labelX6;
        internal fensaro.TextboxX_fensaroAll TDateMohasebe;
        internal fensaro.TextboxX_fensaroAll TId;
        private System.Windows.Forms.ListBox listBox1;
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal System.Windows.Forms.ToolStripButton SaveButton;
        internal System.Windows.Forms.ToolStripButton MohasebeButton;
        internal System.Windows.Forms.ToolStripButton EditButton;
        internal System.Windows.Forms.ToolStripButton DeleteButton;
        internal System.Windows.Forms.ToolStripButton NewButton;
        internal System.Windows.Forms.ToolStripSplitButton PrintToolStripButton;
        private System.Windows.Forms.ToolStripMenuItem BPrintGroupgabz;
        private System.Windows.Forms.ToolStripMenuItem چاپلیستعوارضToolStripMenuItem1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        private System.Windows.Forms.ToolStripButton toolStripButton1;
        private System.Windows.Forms.ToolStripLabel TitleLabel;
        public DevComponents.DotNetBar.TabControl tab1;
        internal System.Windows.Forms.ToolStripSplitButton toolStripSplitButton1;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem3;
        private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem4;
        internal fensaro.TextboxX_fensaroAll TDeh;
        internal DevComponents.DotNetBar.LabelX LDeh;
        internal DevComponents.DotNetBar.ButtonX ButtonX5;
        private System.Windows.Forms.ToolStripMenuItem چاپعوارضباعوارضزبالهToolStripMenuItem;
        /// <summary>
        /// Read in Shown: false runs Reset and hides both print buttons; true runs
        /// ResetRizMohasebat and shows them. FormClosing sets it back to false.
        /// </summary>
        public bool noeshow = false;
        /// <summary>
        /// Tells dgshowList where to leave the grid cursor: 1 moves to the last row, 0 sets Row to
        /// -3. Every path shown here sets it to 0 before calling Reset.
        /// </summary>
        public int dgcount = 0;
        /// <summary>
        /// Used as the IdMohasebe value when flagging or printing rows of Table_AR_Mohasebe_ZirList
        /// from the second tab.
        /// </summary>
        public int ListMohasebe = 0;
        private decimal masahatzamin = 0m;
        private int tedadeSal = 0;
        /// <summary>
        /// Holds the last row loaded by TId_TextChanged; it is replaced on every change of TId.
        /// </summary>
        private DataTable dtr = new DataTable();
        /// <summary>
        /// Built up by Sharh_Save_DeleteAvarez, passed to the Amalkard log in Delete, then cleared
        /// so the next description does not append to the old one.
        /// </summary>
        public string Sharh_save_deleteAvarez = "";
        public string S = "";
        private DataTable dt = new DataTable();
        private int i = 0;
        private DataTable dtbulkUpdate = new DataTable();
        private string MabalegheZiad = "";
        private System.ComponentModel.IContainer components = null;

        public Frm_AR_Mohasebea()
        {
            InitializeComponent();
            // The handler matches clicked items by their position in the menu, so reordering the
            // menu items changes which action runs.
            ContextMenuStrip1.ItemClicked += ContextMenuStrip1_ItemClicked;
        }
        /// <summary>
        /// Doubles every single quote so the value can sit inside a quoted SQL literal, for example
        /// O'Neil becomes O''Neil. Null becomes an empty string, so callers never get a null back.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }
        void ContextMenuStrip1_ItemClicked(object sender, ToolStripItemClickedEventArgs e)
        {
            // The menu is closed before acting, so a message box or dialog opened below does not
            // appear over an open menu.
            ContextMenuStrip1.Close();
            
            if (e.ClickedItem.Name == ContextMenuStrip1.Items[1].Name)
                deleteRow();
            if (e.ClickedItem.Name == ContextMenuStrip1.Items[3].Name)
            {
                try
                {
                    // Reads the DgRiz row one position before the current row's AbsolutePosition;
                    // for example, a current row at position 5 prints the row at 4. If there is no
                    // current row, or TName.Tag is null, the exception lands in the catch and an
                    // error box is shown instead.
                    printFard(ClsFunction.IdSalmali, ClsFunction.code_dy, ListMohasebe.ToString(), DgRiz.GetRow(DgRiz.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString(), TName.Tag.ToString().Trim());
                }
                catch
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
            }
        }
        /// <summary>
        /// Forwards all five arguments unchanged to Classfrm.SFormRep.printFard; this form does no
        /// printing itself.
        /// </summary>
        public void printFard(string Salmali, string Iddehyari, string CodeListAvarez, string CodeZirlistAvarez, string NoeAvarez)
        {
            Classfrm.SFormRep.printFard(Salmali, Iddehyari, CodeListAvarez, CodeZirlistAvarez, NoeAvarez);
        }
        private void item_Click(object sender, EventArgs e)
        {
            // Does the same as item 1 of ContextMenuStrip1.
            deleteRow();
        }
        private void ButtonX5_Click(object sender, EventArgs e)
        {
            // Both Shamsi texts are converted to Gregorian and compared as DateTime values. Equal
            // dates pass, and only a start date strictly after the end date is rejected. Text that
            // does not parse throws out of Convert.ToDateTime, since there is no try here.
            if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TAzDate.Text.Trim())) > Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTaDate.Text.Trim())))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ پایان کوچکتر از تاریخ شروع است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TTaDate.Focus();
            }
            else
            {

                // An empty TId means the header row does not exist yet, so it is inserted first.
                // The dialog opened below needs a real IdMohasebe.
                if (TId.Text.Trim() == "")
                {
                    ClsFunction.FunQry(false, "insert into Table_AR_Mohasebe(Id,code_dy,IdSalMali,IdAvarez,DateMohasebe,Mohlat,AzDate,TaDate,Message) values('" + ClsFunction.MaxId("Table_AR_Mohasebe", "", "") + "','" + ClsFunction.code_dy + "','"
                                                        + ClsFunction.IdSalmali + "','" + SqlText(TName.Tag.ToString()) + "','"
                                                        + SqlText(TDateMohasebe.Text.Trim()) + "','"
                                                        + SqlText(TMohlat.Text.Trim()) + "','"
                                                        + SqlText(TAzDate.Text.Trim()) + "','"
                                                        + SqlText(TTaDate.Text.Trim()) + "','"
                                                        + SqlText(TMsg.Text.Trim()) + "'"
                                                        + ")");
                    // The new Id is taken as MaxId minus one. For example, if the insert used 41
                    // and MaxId now returns 42, TId becomes 41. Setting TId fires TId_TextChanged,
                    // which loads the row and disables the fields.
                    TId.Text = (Convert.ToInt32(ClsFunction.MaxId("Table_AR_Mohasebe", "", "")) - 1).ToString();
                    // These assignments must come after the TId change, because TId_TextChanged
                    // has just disabled Save and enabled Edit and Mohasebe. The lines below
                    // overwrite that into the "just created" state.
                    TName.Enabled = false;
                    DeleteButton.Enabled = true;
                    NewButton.Enabled = false;
                    EditButton.Enabled = false;
                    DgList.Enabled = false;
                    SaveButton.Enabled = true;
                    TDateMohasebe.Enabled = true;
                    MohasebeButton.Enabled = false;
                    TMohlat.Enabled = true;
                    TMsg.Enabled = true;
                }
                // Delete and Save are both enabled right after the insert above and during Edit,
                // which gives typeVisit 0. A row that was only browsed gives 1.
                if (DeleteButton.Enabled && SaveButton.Enabled)
                {
                    Classfrm.SFrm_AR_Mohasebe_Ashkhas.typeVisit = 0;
                }
                else
                {
                    Classfrm.SFrm_AR_Mohasebe_Ashkhas.typeVisit = 1;
                }
                
                // An empty tag sends Avarez 0. Any other tag must parse as an integer, or
                // Convert.ToInt32 throws.
                if (TName.Tag.ToString().Trim() == "")
                    Classfrm.SFrm_AR_Mohasebe_Ashkhas.Avarez = 0;
                if (TName.Tag.ToString().Trim() != "")
                    Classfrm.SFrm_AR_Mohasebe_Ashkhas.Avarez = Convert.ToInt32(TName.Tag.ToString());

                // TId is non-empty here, either because it was loaded from the grid or because the
                // insert branch filled it. A non-numeric value would still throw.
                Classfrm.SFrm_AR_Mohasebe_Ashkhas.IdMohasebe = Convert.ToInt32(TId.Text.Trim());
              
                // Modal, so this handler does not return until the dialog closes.
                Classfrm.SFrm_AR_Mohasebe_Ashkhas.ShowDialog();
            }
        }
        private void Frm_AR_Mohasebe_FormClosing(object sender, FormClosingEventArgs e)
        {
            // A tab is hidden only while Edit (tab 1) or EditZirList (tab 0) is in progress.
            // Closing is refused until a save or reset makes both tabs visible again.
            if (tab1.Tabs[0].Visible == false || tab1.Tabs[1].Visible == false)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
            }
            else
            {
                System.Windows.Forms.DialogResult result;
                // Asks about unsaved input only on the first tab, in new or edit mode (Save
                // enabled), and only when at least one of the four fields has text.
                if (tab1.SelectedTabIndex == 0 && tab1.Tabs[1].Visible && SaveButton.Enabled == true)
                {
                    if (TName.Text.Trim() != "" || TMohlat.Text.Trim() != "" || TAzDate.Text.Trim() != "" || TTaDate.Text.Trim() != "")
                    {
                        result = FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (result != System.Windows.Forms.DialogResult.Yes)
                        {
                            e.Cancel = true;
                            return;
                        }
                    }
                }

                // Filter cells are cleared one column at a time. Any exception is ignored so
                // closing can still go on.
                try
                {
                    for (int i = 0; i < DgList.RootTable.Columns.Count; i++)
                        DgList.FilterRow.Cells[i].Value = null;


                    DgList.RootTable.FilterCondition = null;
                }
                catch { }

                try
                {
                    for (int i = 0; i < DgRiz.RootTable.Columns.Count; i++)
                        DgRiz.FilterRow.Cells[i].Value = null;
                    DgRiz.RootTable.FilterCondition = null;
                }
                catch { }
                dgcount = 0;
 
                // Reset runs before hiding, so the next Shown starts from a cleared header form.
                Reset();
                noeshow = false;
                // The close is cancelled and the form hidden, so the same instance and its fields
                // are reused the next time it is shown.
                e.Cancel = true;
                this.Hide();
            }
        }

        private void TName_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                // formtype 1 is set before the modal lookup opens; the lookup form reads it.
                Classfrm.SFrm_AR_M_Avarez_F1.formtype = 1;
                Classfrm.SFrm_AR_M_Avarez_F1.ShowDialog();
            }
        }
        private void Frm_AR_Mohasebe_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                // FormClosing either refuses (the form stays visible) or hides the form. The host
                // tab and Articles entries matching this form's title are removed only when the
                // form really became hidden.
                this.Close();
                try
                {
                    if (this.Visible == false)
                    {
                        Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]);
                        Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == this.Text.Trim());
                    }
                }
                catch { }
            }
            else if (e.KeyCode == Keys.F2)
            {
                // Each shortcut is gated by the matching toolbar button's Enabled state, so keys
                // can never do what the buttons currently cannot.
                if (NewButton.Enabled)
                {
                    dgcount = 0;
                    if (tab1.SelectedTabIndex == 0)
                        Reset();
                }
                else
                {
                    return;
                }
            }
            else if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled)
                {
                    if (tab1.SelectedTabIndex == 0)
                        Edit();
                    if (tab1.SelectedTabIndex == 1)
                        EditZirList();
                }
                else
                {
                    return;
                }
            } 
            else if (e.KeyCode == Keys.F4)
            {
                if (SaveButton.Enabled)
                {
                    // Moving focus to the navigator and the Save button first lets the previously
                    // focused editor run its leave and validation events before Save or
                    // SaveZirlist reads the values.
                    this.ActiveControl = BindingNavigator1;
                    SaveButton.Select();
                    if (tab1.SelectedTabIndex == 0)
                        Save();
                    if (tab1.SelectedTabIndex == 1)
                        SaveZirlist();
                }
                else
                {
                    return;
                }
            }
            else if (e.KeyCode == Keys.F5)
            {  
                // Delete works only on the first tab; F5 on the second tab does nothing.
                if (DeleteButton.Enabled)
                {
                    if (tab1.SelectedTabIndex == 0)
                        Delete();
                }
                else
                {
                    return;
                }
            }
        }
        private void Frm_AR_Mohasebe_Shown(object sender, EventArgs e)
        {
            // Logs a view action. The time is built from unpadded parts, so 09:05:03 is written as
            // 9:5:3.
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");

            dgcount = 0;
            if (noeshow == false)
            {
                Reset();
                PrintToolStripButton.Visible = false;
                toolStripSplitButton1.Visible = false;

            }
            if (noeshow == true)
            {
                ResetRizMohasebat();
                PrintToolStripButton.Visible = true;
                toolStripSplitButton1.Visible = true;
            }
        }
        /// <summary>
        /// Returns the header tab to new-entry mode: the grid is reloaded and enabled, editing
        /// buttons are off, and New is on.
        /// </summary>
        public void Reset()
        {
            TDeh.Text = ClsFunction.Name_dy;

            try
            {
                for (int i = 0; i < DgList.RootTable.Columns.Count; i++)
                    DgList.FilterRow.Cells[i].Value = null;


                DgList.RootTable.FilterCondition = null;
            }
            catch { }

            
            // TId is set to a space and then to empty, so TextChanged fires at least once even if
            // TId was already empty. TId_TextChanged then finds no row, clears the fields and
            // enables them for new input.
            TId.Text = " ";
            TId.Text = "";

            TName.Tag = "";
            DgList.Enabled = true;
            BSelect.Enabled = false;
            DgList.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            MohasebeButton.Enabled = false;
            NewButton.Enabled = true;
            dgshowList();
            tab1.Tabs[1].Visible = true;
            TName.Focus();
        }
        public void dgshowList()
        {
            DataTable dt = new DataTable();
            // Loads every header row for the current code_dy, adding its Table_AR_M_Avarez Name as
            // Nametag, sorted by DateMohasebe and then Id.
            dt = ClsFunction.FunQry(false, "select *,(select Name from Table_AR_M_Avarez where Id=Table_AR_Mohasebe.IdAvarez and code_dy='" + ClsFunction.code_dy + "') as Nametag  from Table_AR_Mohasebe where code_dy='" + ClsFunction.code_dy + "' order by DateMohasebe,Id");
            try
            {
                // The old source is detached first so the grid rebuilds from the new table. An
                // error here is ignored.
                DgList.DataSource = null;
            }
            catch { }
            DgList.DataSource = dt;
            DgList.RootTable.AllowEdit = InheritableBoolean.False;
            if (dgcount == 1)
            {
                try
                {
                    DgList.Row = DgList.RowCount - 1;
                }
                catch { }
            }
            if (dgcount == 0)
            {
                try
                {
                    DgList.Row = -3;
                }
                catch { }
            }
            TName.Focus();
        }
        private void DgList_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                // Copying the first cell into TId is what loads the row, through TId_TextChanged.
                // If there is no current row, the exception is swallowed.
                TId.Text = DgList.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        private void DgList_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                // Same as DgList_KeyUp, but for mouse selection.
                TId.Text = DgList.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        private void TId_TextChanged(object sender, EventArgs e)
        {
            // Runs on every change of TId, including the blank values written by Reset. The Id is
            // matched only within the current code_dy.
            dtr = ClsFunction.FunQry(false, "select *,(select Name from Table_AR_M_Avarez where Id=Table_AR_Mohasebe.IdAvarez and code_dy='" + ClsFunction.code_dy + "' ) as Nametag  from Table_AR_Mohasebe where  Id='" + SqlText(TId.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "'");
            // A found row is shown read-only. Save is turned off and Edit and New on. Mohasebe is
            // always enabled here, because Edit was enabled just before the check. DeleteButton is
            // not changed on either branch.
            if (dtr.Rows.Count > 0)
            {

                TName.Tag = dtr.Rows[0]["IdAvarez"].ToString();
                TName.Text = dtr.Rows[0]["Nametag"].ToString();
                TDateMohasebe.Text = dtr.Rows[0]["DateMohasebe"].ToString();
                TMohlat.Text = dtr.Rows[0]["Mohlat"].ToString();
                TAzDate.Text = dtr.Rows[0]["AzDate"].ToString();
                TTaDate.Text = dtr.Rows[0]["TaDate"].ToString();
                TMsg.Text = dtr.Rows[0]["Message"].ToString();

                TName.Enabled = false;
                TDateMohasebe.Enabled = false;
                TMohlat.Enabled = false;
                TAzDate.Enabled = false;
                TTaDate.Enabled = false;
                TMsg.Enabled = false;
                
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
                NewButton.Enabled = true;
                if (EditButton.Enabled)
                    MohasebeButton.Enabled = true;

            }
            // When no row is found, the form switches to new entry, and TDateMohasebe defaults to
            // today's remote date converted to Shamsi.
            if (dtr.Rows.Count < 1)
            {
                TName.Text = "";
                TName.Tag = "";
                TDateMohasebe.Text = ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString());
                TMohlat.Text = "";
                TAzDate.Text = "";
                TTaDate.Text = "";
                TMsg.Text = "";

                TName.Enabled = true;
                TDateMohasebe.Enabled = true;
                TMohlat.Enabled = true;
                TAzDate.Enabled = true;
                TTaDate.Enabled = true;
                TMsg.Enabled = true;
                
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                MohasebeButton.Enabled = false;
            }
        }
        private void NewButton_Click(object sender, EventArgs e)
        {
            // dgcount 0 makes dgshowList leave no row selected after the reload.
            dgcount = 0;
            Reset();
        }
        private void DeleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }
        public void Delete()
        {
            DataTable dt = new DataTable();
            // Child rows in Table_AR_Mohasebe_ZirList only change which confirmation text is
            // shown. In both cases anything but Yes cancels, and on Yes both the header and its
            // children are deleted.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_Mohasebe_ZirList where code_dy='" + ClsFunction.code_dy + "' and IdMohasebe='" + SqlText(TId.Text.Trim()) + "' ");
            System.Windows.Forms.DialogResult result;
            if (dt.Rows.Count > 0)
            {
                result = FarsiMessageBox.MsgBox.ShowMessage(0, " برای این عوارض محاسبات انجام شده آیا می خواهید حذف شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result != System.Windows.Forms.DialogResult.Yes)
                {
                    TName.Focus();
                    return;
                }
            }
            else
            {
                result = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result != System.Windows.Forms.DialogResult.Yes)
                {
                    TName.Focus();
                    return;
                }
            }
            // The header row is deleted before its child rows, both filtered by the same Id and
            // code_dy.
            ClsFunction.FunQry(false, "delete from Table_AR_Mohasebe  where Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' ");
            ClsFunction.FunQry(false, "delete from Table_AR_Mohasebe_ZirList  where IdMohasebe='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' ");
            // The description is built while the text boxes still hold the deleted row's values.
            // Reset at the end clears them, so this call must come before it.
            Sharh_Save_DeleteAvarez();
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteAvarez, "");
            Sharh_save_deleteAvarez = "";
            dgcount = 0;
            Reset();
        }
        public void Sharh_Save_DeleteAvarez()
        {
            // Each non-empty field adds a "label:value," pair, keeping the trailing comma. For
            // example, only a name and a date give two pairs. TDateMohasebe is checked untrimmed,
            // so a value of only spaces is still added.
            if (TName.Text.Trim() != "")
                Sharh_save_deleteAvarez = Sharh_save_deleteAvarez + "نام عوارض:" + TName.Text.Trim() + ",";
            if (TDateMohasebe.Text != "")
                Sharh_save_deleteAvarez = Sharh_save_deleteAvarez + "تاریخ محاسبه:" + TDateMohasebe.Text + ",";
            if (TMohlat.Text.Trim() != "")
                Sharh_save_deleteAvarez = Sharh_save_deleteAvarez + "مهلت پرداخت:" + TMohlat.Text.Trim() + ",";
            if (TAzDate.Text.Trim() != "")
                Sharh_save_deleteAvarez = Sharh_save_deleteAvarez + "از تاریخ:" + TAzDate.Text.Trim() + ",";
            if (TTaDate.Text.Trim() != "")
                Sharh_save_deleteAvarez = Sharh_save_deleteAvarez + "تا تاریخ:" + TTaDate.Text.Trim() + ",";
            if (TMsg.Text.Trim() != "")
                Sharh_save_deleteAvarez = Sharh_save_deleteAvarez + "پیام:" + TMsg.Text.Trim() + ",";
        }
        private void EditButton_Click(object sender, EventArgs e)
        {
            // Works the same way as F8: the header tab edits the header row, and the second tab
            // edits the detail rows.
            if (tab1.SelectedTabIndex == 0)
            Edit();
            if (tab1.SelectedTabIndex == 1)
            EditZirList();
        }
        /// <summary>
        /// Claims every Table_AR_Mohasebe_ZirList row of ListMohasebe by setting Flag='1'. It then
        /// opens DgRiz for editing and hides tab 0, which blocks closing until the edit ends.
        /// </summary>
        public void EditZirList()
        {
            DataTable dt = new DataTable();
            // If any row of the run given by ListMohasebe already has Flag='1', it is counted as
            // open elsewhere and editing is refused. Otherwise this asks and then sets Flag on all rows.
            dt = ClsFunction.FunQry(false, "select Id from Table_AR_Mohasebe_ZirList where   Flag = '1' and code_dy='" + ClsFunction.code_dy + "' and   IdMohasebe='" + ListMohasebe + "'");
            if (dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            System.Windows.Forms.DialogResult result;
            result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهیداطلاعات فوق اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result != System.Windows.Forms.DialogResult.Yes)
            {
                return;
            }
            else
            {
                ClsFunction.FunQry(false, "update Table_AR_Mohasebe_ZirList set Flag='1' where   IdMohasebe='" + ListMohasebe + "' and code_dy='" + ClsFunction.code_dy + "'");
                
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
                DgRiz.Enabled = true;
                DgRiz.RootTable.AllowEdit = InheritableBoolean.True;
                DgRiz.AllowEdit = InheritableBoolean.True;
                tab1.Tabs[0].Visible = false;

                // Only columns 6, 7, 12, 13 and 14 are made selectable for editing; the other
                // columns keep their settings.
                DgRiz.RootTable.Columns[6].SelectableCells = SelectableCells.AllCells;
                DgRiz.RootTable.Columns[7].SelectableCells = SelectableCells.AllCells;
                DgRiz.RootTable.Columns[12].SelectableCells = SelectableCells.AllCells;
                DgRiz.RootTable.Columns[13].SelectableCells = SelectableCells.AllCells;
                DgRiz.RootTable.Columns[14].SelectableCells = SelectableCells.AllCells;

                ToolStripMenuItem1.Enabled = true;
            }
        }
        public void Edit()
        {
            DataTable dt = new DataTable();
            // A Flag of '1' on the header row makes the edit stop with an error message before any
            // confirmation is asked.
            dt = ClsFunction.FunQry(false, "select * from Table_AR_Mohasebe where  Id='" + SqlText(TId.Text.Trim()) + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "' ");
            if (dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            System.Windows.Forms.DialogResult result;
            result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result != System.Windows.Forms.DialogResult.Yes)
            {
                TName.Focus();
                return;
            }
            else
            {
                // Flag is set before the controls are unlocked, so a second Edit on the same Id
                // stops at the check above.
                ClsFunction.FunQry(false, "update Table_AR_Mohasebe set Flag='1' where Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' ");
                TName.Focus();
                // Only TMohlat and TMsg are re-enabled. The other fields stay disabled as
                // TId_TextChanged left them, so name and dates cannot change during Edit.
                TMohlat.Enabled = true;
                TMsg.Enabled = true;
                MohasebeButton.Enabled = false;
                SaveButton.Enabled = true;
                DeleteButton.Enabled = true;
                NewButton.Enabled = false;
                EditButton.Enabled = false;
                DgList.Enabled = false;
                ToolStripMenuItem1.Enabled = true;
                // Hiding tab 1 keeps the user on the header tab and makes FormClosing refuse to
                // close until the edit ends.
                tab1.Tabs[1].Visible = false;
            }
        }
    }
}
