/*
 * Edits the deed rows of one land in Table_ER_Zamin_Sanad, keyed by CodeZamin and code_dy: the Id
 * 0 row holds NoeSanad, NoeMalekiat and Sharh, and each other Id holds one co-owner, whose
 * MizanMalekiat shares Save keeps at 6 or less in total. Load and Shown call Reset, which calls
 * dgshow to read the rows and choose between the six-dang view and the co-owner grid. A grid pick
 * puts a row's first cell in TId, whose TextChanged loads that row into dtr and the boxes. Edit
 * marks rows Flag 1, and Save writes Flag 0, logs through Amalkard and resets. The Enabled states
 * of TId and the buttons act as the form's mode.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using fensaro;
using Miritor;
using Janus.Windows.GridEX;
using FarsiMessageBox;
using System.Linq;
using Janus.Windows.GridEX.EditControls;
using System.Data.OleDb;
using System.Globalization;
using DevComponents.DotNetBar;

namespace Bravara
{
    public partial class Frm_ER_Zamin_Sanad : Form
    {
        /// <summary>
        /// Land whose deed rows the form shows. 0 means none: Reset then skips dgshow, and dgshow
        /// falls back to Reset. It is public and is not assigned in this class, so the caller sets
        /// it before the form is shown.
        /// </summary>
        public int CodeZamin = 0;
        /// <summary>
        /// Chooses the row dgshow selects after it binds the grid: 1 moves to the last row and 0
        /// sets Row to -3. The F2 key sets it to 0 before calling Reset.
        /// </summary>
        public int dgcount = 1;
        /// <summary>
        /// Result of the last lookup made by TId_TextChanged, including the joined NameTag,
        /// LastNameTag and CodeMelliTag columns. Save compares the boxes with its last row so that
        /// the log of an edit lists only the fields that changed.
        /// </summary>
        DataTable dtr = new DataTable();
        /// <summary>
        /// Answer to Edit's confirmation. Two separate ifs may set it before one check reads it.
        /// Save declares a local variable of the same name, which hides this field inside Save.
        /// </summary>
        private DialogResult result1;
        public Frm_ER_Zamin_Sanad()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Doubles each single quote so the value stays inside a quoted SQL literal; for example,
        /// ab'c becomes ab''c. It is applied to the TId and TSharh text in the concatenated
        /// queries.
        /// </summary>
        private static string SqlText(string value)
        {
            return value.Replace("'", "''");
        }

        /// <summary>
        /// Parses with the invariant culture and prints the number back the same way, so a share
        /// such as 2.5 enters the SQL as 2.5 with a dot whatever the machine's culture, and 6 stays
        /// 6. Empty or non-numeric text makes double.Parse throw a FormatException.
        /// </summary>
        private static string SqlNumber(string value)
        {
            return double.Parse(value, NumberStyles.Float, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// Switches the form between six-dang mode (index 0), co-owner mode (index 1) and no choice
        /// (-1) by locking or unlocking the grid and the co-owner group. It also runs when code
        /// sets SelectedIndex, as Reset and dgshow do, so the branches test Dg.DataSource to tell a
        /// stored land from a new one.
        /// </summary>
        private void CoNoemalekiat_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Moving to index 0 while co-owner rows are bound asks for confirmation first. The
            // rows themselves are deleted only when Save runs its index 0 branch.
            if (CoNoemalekiat.SelectedIndex == 0 && Dg.DataSource != null)
            {

                DialogResult result = MsgBox.ShowMessage(0, "با انتخاب نوع مالکیت شش دانگ اطلاعات مربوط به افراد مشاعی حذف خواهد شد", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result == DialogResult.Yes)
                {
                    
                    
                    // Once confirmed, the grid and the co-owner boxes are locked. The next index 0
                    // check does not match, because the grid still has a data source.
                    Dg.Enabled = false;
                    GroupPanel2.Enabled = false;
                }
                else
                {
                    // If declined, setting index 1 re-enters this handler through its index 1
                    // branch before the return, which restores co-owner mode.
                    CoNoemalekiat.SelectedIndex = 1;
                    return;
                }
            }
            // A new land set to index 0 has a single owner. The owner boxes are filled from the
            // land form, and the share, the main-owner check and the co-owner description are
            // cleared; Save writes 6 as the share in this case.
            if (CoNoemalekiat.SelectedIndex == 0 && Dg.DataSource == null)
            {
                
                Dg.Enabled = false;
                GroupPanel2.Enabled = false;
                // A six-dang deed's one owner (its row Id 0) is the land's owner.
                OwnerOfLand();

                TMizanMalekiat.Text = "";

                ChMalekAsli.Checked = false;
                TSharhMoshai.Text = "";

            }
            // With no choice made, nothing below the combos can be entered until an ownership
            // index is picked.
            if (CoNoemalekiat.SelectedIndex == -1)
            {
                
                Dg.Enabled = false;
                GroupPanel2.Enabled = false;
            }

            // In co-owner mode, focus goes to TLastName, where typing a surname or pressing F1
            // looks a person up.
            if (CoNoemalekiat.SelectedIndex == 1)
            {
                TLastName.Focus();
                // The land owner is offered as the first co-owner only for a new land, or while
                // the combo is editable, as it is after Edit.
                if (Dg.DataSource == null || CoNoemalekiat.Enabled == true)
                    OwnerOfLand();

                
                Dg.Enabled = true;
                GroupPanel2.Enabled = true;
                // An enabled TId tells Save and FormClosing that a new co-owner is being entered.
                // Edit disables it to mark an edit of an existing row.
                TId.Enabled = true;
            }
        }

        /// <summary>The owner boxes take the owner of the land whose deed this is.</summary>
        private void OwnerOfLand()
        {
            // Reads from f1Form_ER_Zamin while it is visible and otherwise from SForm_ER_Zamin;
            // both are shared instances on Classfrm.
            Frm_ER_Zamin zamin = Classfrm.f1Form_ER_Zamin.Visible ? Classfrm.f1Form_ER_Zamin : Classfrm.SForm_ER_Zamin;
            TLastName.Text = zamin.TLastName.Text.Trim();
            // The Tags carry the keys that Save stores: the TLastName Tag goes into the LastName
            // column and the TName Tag into Name, and dgshow matches them to CodeKhanevar and Id
            // in Table_ER_Khanevar_Afrad. ToString is called on the land form's Tags, so those
            // Tags must not be null here.
            TLastName.Tag = zamin.TLastName.Tag.ToString();
            TName.Text = zamin.TName.Text.Trim();
            TName.Tag = zamin.TName.Tag.ToString();
            // Only the text is copied for TCodeMellki, because no query uses a key from this box.
            TCodeMellki.Text = zamin.TCodeMelli.Text.Trim();
        }

        /// <summary>
        /// Blocks closing while an edit is open or a new co-owner is half entered. It then clears
        /// the grid filter and calls Reset, so the form is clean if it is shown again.
        /// </summary>
        private void Form_ER_Zamin_Sanad_FormClosing(object sender, FormClosingEventArgs e)
        {
            // Edit and CreateCodeForZamayem enable DeleteButton, and Reset disables it, so an
            // enabled DeleteButton means an edit has been opened and not saved. Closing is
            // cancelled until Save or Delete runs.
            if (DeleteButton.Enabled == true)
            {
                DialogResult result = MsgBox.ShowMessage(0, "اطلاعات ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
                return;
            }

            if (CoNoemalekiat.SelectedIndex == 0)
            {
                if (DeleteButton.Enabled == true)
                {
                    DialogResult result = MsgBox.ShowMessage(0, "اطلاعات ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    e.Cancel = true;
                    return;
                }
            }
            if (CoNoemalekiat.SelectedIndex == 1)
            {
                // In co-owner mode, a disabled TId means the row whose Id is in TId is being
                // edited and has not been saved.
                if (TId.Enabled == false)
                {
                    DialogResult result = MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    e.Cancel = true;
                    return;
                }
                // While Save is available, any text in the co-owner boxes counts as an unsaved
                // entry. Answering Yes falls through and the form closes; any other answer cancels
                // the close.
                if (SaveButton.Enabled == true)
                {
                    if (TLastName.Text.Trim() != "" || TName.Text.Trim() != "" || TCodeMellki.Text.Trim() != "" || TMizanMalekiat.Text.Trim() != "" || TSharhMoshai.Text.Trim() != "")
                    {
                        DialogResult result = MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (result == DialogResult.Yes)
                        {

                        }
                        else
                        {
                            e.Cancel = true;
                            return;
                        }
                    }
                }
            }

            // Empties every filter-row cell and the root filter condition. Any exception is
            // ignored so that closing continues.
            try
            {
                for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
                    Dg.FilterRow.Cells[i].Value = null;
                Dg.RootTable.FilterCondition = null;
            }
            catch
            {

            }
            // Reset reloads the rows of CodeZamin through dgshow even while the form is closing.
            Reset();

        }

        /// <summary>
        /// Logs that the form was viewed and then resets. Load has already called Reset once.
        /// </summary>
        private void Form_ER_Zamin_Sanad_Shown(object sender, EventArgs e)
        {
            // Amalkard receives the user id, the Shamsi date from Classfrm.dRemoteDate, and a time
            // without zero padding (09:05:07 becomes 9:5:7), then an action label, a section
            // label, the form title and a detail string.
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");
            
            Reset();


        }

        /// <summary>
        /// Clears every box and Tag, deselects both combos and sets the buttons to the idle state.
        /// When CodeZamin is nonzero it then reloads the stored rows through dgshow, and it focuses
        /// TLastName. Any exception while clearing is swallowed, so dgshow and the focus step still
        /// run.
        /// </summary>
        public void Reset()
        {
            
            try
            {
                Dg.RootTable.FilterCondition = null;

                // If TId held a value, clearing it raises TId_TextChanged, which runs the lookup
                // again for an empty Id before the boxes are cleared once more below.
                TId.Text = "";
                
                TName.Tag = "";
                TLastName.Tag = "";
                TCodeMellki.Tag = "";
                TSharh.Text = "";
                TLastName.Text = "";
                TName.Text = "";
                TCodeMellki.Text = "";
                TMizanMalekiat.Text = "";
                TCodeMellki.Text = "";
                ChMalekAsli.Checked = false;
                TSharhMoshai.Text = "";
                // Setting -1 raises CoNoemalekiat_SelectedIndexChanged whenever the index actually
                // changes, and that handler's -1 branch locks the grid and the co-owner group.
                CoNoemalekiat.SelectedIndex = -1;
                CoNoesanad.SelectedIndex = -1;

                EditButton.Enabled = false;
                DeleteButton.Enabled = false;
                NewButton.Enabled = true;
               
                // CoNoemalekiat was just set to -1, so only the last of these three checks can
                // match here. For a stored land, dgshow sets the combos afterwards.
                if (CoNoemalekiat.SelectedIndex == 0 && CoNoemalekiat.Enabled == false)
                {
                    SaveButton.Enabled = false;
                }
                if (CoNoemalekiat.SelectedIndex == 1)
                {
                    SaveButton.Enabled = true;
                    TId.Enabled = true;
                }

                if (CoNoemalekiat.SelectedIndex == -1 && Dg.DataSource == null)
                {
                    
                    Dg.Enabled = false;
                    GroupPanel2.Enabled = false;
                }
            }
            catch
            {
            }


            // dgshow calls Reset only when CodeZamin is 0, and Reset calls dgshow only when it is
            // not, so the two never recurse into each other.
            if (CodeZamin != 0)
                dgshow();
            this.TLastName.Focus();
        }

        /// <summary>
        /// Loads the rows of CodeZamin and picks the view from them. A lone Id 0 row is a six-dang
        /// deed shown in the top boxes. A last row with any other Id means co-owners, which are
        /// shown in the grid. No rows leaves everything open for a new entry. The top combos and
        /// TSharh are locked in both stored cases.
        /// </summary>
        public void dgshow()
        {
            if (CodeZamin == 0)
            {
                Reset();
            }


            else
            {
                DataTable dt1 = new DataTable();
                // Reads every row of this land, including Id 0. The last row supplies NoeMalekiat,
                // NoeSanad and Sharh, and the stored indexes go straight into SelectedIndex.
                dt1 = ClsFunction.FunQry(false, "select * from Table_ER_Zamin_Sanad where code_dy='" + ClsFunction.code_dy + "' and CodeZamin='" + CodeZamin.ToString().Trim() + "'");

                // Example: a single row with Id 0 and NoeMalekiat 0 selects index 0. The handler
                // sees no data source and refills the owner boxes from the land form, and Save
                // stays disabled until Edit is confirmed.
                if (dt1.Rows.Count == 1 && dt1.Rows[dt1.Rows.Count-1]["Id"].ToString() == "0")
                {
                    try
                    {
                        // Drops any earlier binding; exceptions from the grid are ignored.
                        Dg.DataSource = null;
                    }
                    catch
                    {
                    }
                    
                    
                    TId.Text = "";
                    
                    CoNoemalekiat.SelectedIndex = Convert.ToInt32(dt1.Rows[dt1.Rows.Count - 1]["NoeMalekiat"]);
                    CoNoesanad.SelectedIndex = Convert.ToInt32(dt1.Rows[dt1.Rows.Count - 1]["NoeSanad"]);
                    
                    TSharh.Text = dt1.Rows[dt1.Rows.Count - 1]["Sharh"].ToString();
                    CoNoemalekiat.Enabled = false;
                    CoNoesanad.Enabled = false;
                    TSharh.Enabled = false;
                    SaveButton.Enabled = false;
                    
                    EditButton.Enabled = true;
                }



                if (dt1.Rows.Count > 0 && dt1.Rows[dt1.Rows.Count-1]["Id"].ToString()!="0")
                {
                    DataTable dt = new DataTable();
                    // Reads only co-owner rows (Id not 0). Three subqueries add each person's
                    // Name, LastName and CodeMelli from Table_ER_Khanevar_Afrad, matching
                    // CodeKhanevar to the stored LastName and Id to the stored Name.
                    dt = ClsFunction.FunQry(false, "select *,(select Name from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin_Sanad.LastName and Id= Table_ER_Zamin_Sanad.Name and code_dy='" + ClsFunction.code_dy + "')) As NameTag,(select LastName from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin_Sanad.LastName and Id= Table_ER_Zamin_Sanad.Name and code_dy='" + ClsFunction.code_dy + "')) As LastNameTag ,(select CodeMelli from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin_Sanad.LastName and Id= Table_ER_Zamin_Sanad.Name and code_dy='" + ClsFunction.code_dy + "')) As CodeMelliTag  from Table_ER_Zamin_Sanad where code_dy='" + ClsFunction.code_dy + "' and Id<>'0' and CodeZamin='" + CodeZamin.ToString().Trim() + "'");

                    try
                    {
                        Dg.DataSource = null;
                    }
                    catch
                    {
                    }

                    Dg.DataSource = dt;

                    // The combos are disabled before their indexes are set.
                    // CoNoemalekiat_SelectedIndexChanged therefore sees Enabled false and a bound
                    // grid, and does not overwrite the boxes with the land owner.
                    CoNoemalekiat.Enabled = false;
                    CoNoesanad.Enabled = false;
                   
                    TSharh.Enabled = false;

                    CoNoemalekiat.SelectedIndex = Convert.ToInt32(dt1.Rows[dt1.Rows.Count - 1]["NoeMalekiat"]);
                    CoNoesanad.SelectedIndex = Convert.ToInt32(dt1.Rows[dt1.Rows.Count - 1]["NoeSanad"]);
                    TSharh.Text = dt1.Rows[dt1.Rows.Count - 1]["Sharh"].ToString();
                    // The person boxes are tinted as required fields, ready for entering the next
                    // co-owner.
                    TLastName.BackColor = Color.LemonChiffon;
                    TName.BackColor = Color.LemonChiffon;
                    TCodeMellki.BackColor = Color.LemonChiffon;
                    // The grid is read-only, so rows change only through the boxes below it and
                    // Save.
                    Dg.RootTable.AllowEdit = InheritableBoolean.False;

                    // Selects the last row. Any exception from this assignment is ignored.
                    if (dgcount == 1)
                    {
                        try
                        {
                            Dg.Row = Dg.RowCount - 1;
                        }
                        catch
                        {
                        }
                    }

                    // After F2 sets dgcount to 0, the selection is set to Row -3 inside try, and
                    // exceptions are ignored.
                    if (dgcount == 0)
                    {


                        try
                        {
                            Dg.Row = -3;
                        }
                        catch
                        {
                        }
                    }

                    

                    // A loaded co-owner list is ready for a new row: Save is on, and Edit stays
                    // off until a row is picked into TId.
                    EditButton.Enabled = false;
                    SaveButton.Enabled = true;
                }

                // With no rows stored, Save and the top combos are unlocked so a new deed can be
                // entered. The two checks share one condition and run one after the other.
                if (dt1.Rows.Count == 0)
                {
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    NewButton.Enabled = true;
                    try
                    {
                        Dg.DataSource = null;
                    }
                    catch
                    {
                    }
                    
                }
                if (dt1.Rows.Count == 0)
                {
                    CoNoemalekiat.Enabled = true;
                    CoNoesanad.Enabled = true;
                    TSharh.Enabled = true;
                }


            }
        }

        /// <summary>
        /// Moves focus to the toolbar before saving so that the box being typed in raises its Leave
        /// handler first. TMizanMalekiat_Leave normalizes the share and TLastName_Leave resolves
        /// the person before Save reads them.
        /// </summary>
        private void SaveButton_Click(object sender, EventArgs e)
        {
            this.ActiveControl = BindingNavigator1;
            SaveButton.Select();
            Save();
        }

        /// <summary>
        /// Validates the entry, checks the share total and the main-owner flag against the stored
        /// rows, and asks for confirmation. It then writes either the single Id 0 row (index 0) or
        /// a co-owner row plus the Id 0 row (index 1), logs the change and calls Reset. Each early
        /// exit writes nothing and focuses the box that failed.
        /// </summary>
        public void Save()
        {
            // The checks run in this order and stop at the first failure: no CoNoemalekiat choice,
            // no CoNoesanad choice, then an empty share in co-owner mode.
            if (CoNoemalekiat.SelectedIndex == -1)
            {
                DialogResult result = MsgBox.ShowMessage(0, "لطفا نوع مالکیت را تعیین نمائید ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                CoNoemalekiat.Focus();
            }
            else if (CoNoesanad.SelectedIndex == -1)
            {
                DialogResult result = MsgBox.ShowMessage(0, "لطفا نوع سند را تعیین نمائید ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                CoNoesanad.Focus();
            }
            else if (CoNoemalekiat.SelectedIndex == 1 && string.IsNullOrEmpty(TMizanMalekiat.Text.Trim()))
            {
                DialogResult result = MsgBox.ShowMessage(0, "لطفا میزان مالکیت را تعیین نمائید ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TMizanMalekiat.Focus();
            }

            else
            {
                if (CoNoemalekiat.SelectedIndex == 1)
                {

                    DataTable dt = new DataTable();
                    // When co-owners are bound, the shares of every other stored co-owner are
                    // added to the new share. The Id being saved and the Id 0 row are excluded.
                    if (Dg.DataSource != null)
                    {
                        // Counts the other co-owners first; dt is then reused for the sum query.
                        dt = ClsFunction.FunQry(false, "select Id from Table_ER_Zamin_Sanad where code_dy='" + ClsFunction.code_dy + "'  and CodeZamin ='" + CodeZamin.ToString().Trim() + "' and Id<>'" + SqlText(TId.Text.Trim()) + "' and Id<>'0'");
                        if (dt.Rows.Count > 0)
                        {
                            // Example: stored shares 2 and 2.5 sum to 4.5. Entering 1.5 gives 6
                            // and passes; entering 2 gives 6.5 and is rejected. Excluding TId lets
                            // an edited row replace its own old share instead of adding to it.
                            dt = ClsFunction.FunQry(false, "select sum(MizanMalekiat) AS MizanMalekiat from Table_ER_Zamin_Sanad where code_dy='" + ClsFunction.code_dy + "'  and CodeZamin ='" + CodeZamin.ToString().Trim() + "' and Id<>'" + SqlText(TId.Text.Trim()) + "' and Id<>'0' ");
                            if (dt.Rows.Count > 0)
                            {
                                double vv = Convert.ToDouble(TMizanMalekiat.Text);
                                if (Convert.ToDouble(dt.Rows[0]["MizanMalekiat"].ToString()) + Convert.ToDouble(TMizanMalekiat.Text.Trim()) > 6)
                                {
                                    DialogResult result = MsgBox.ShowMessage(0, "میزان مالکیت بیشتر از شش دانگ می باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                                    TMizanMalekiat.Focus();
                                    return;
                                }

                            }
                        }

                        // A SUM query always returns one row, so dt still holds the first query's
                        // result only when no other co-owner was found. In that case the new share
                        // alone must not exceed 6.
                        if (dt.Rows.Count < 1 && Convert.ToDouble(TMizanMalekiat.Text.Trim()) > 6)
                        {
                            DialogResult result = MsgBox.ShowMessage(0, "میزان مالکیت بیشتر از شش دانگ می باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            TMizanMalekiat.Focus();
                            return;
                        }
                    }

                    // Runs whether or not the grid is bound, so the first co-owner of a new land
                    // with a share of 7 is rejected here.
                    if (Convert.ToDouble(TMizanMalekiat.Text.Trim()) > 6)
                    {
                        DialogResult result = MsgBox.ShowMessage(0, "میزان مالکیت بیشتر از شش دانگ می باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TMizanMalekiat.Focus();
                        return;
                    }
                }

                // Only one co-owner of a land may be the main owner. Checking the box while
                // another row already has MalekAsli 1 asks whether to move the flag.
                if (CoNoemalekiat.SelectedIndex == 1 && ChMalekAsli.Checked == true)
                {
                    DataTable dt = new DataTable();
                    dt = ClsFunction.FunQry(false, "select * from Table_ER_Zamin_Sanad where  code_dy='" + ClsFunction.code_dy + "' and MalekAsli='1'  and Id<>'" + SqlText(TId.Text.Trim()) + "' and Id<>'0' and CodeZamin ='" + CodeZamin.ToString().Trim() + "'");
                    if (dt.Rows.Count > 0)
                    {
                        DialogResult result = MsgBox.ShowMessage(0, "با فعال شدن این شخص  بعنوان مالک نفر قبلی از مالکیت اصلی خارج می شود ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (result == DialogResult.Yes)
                        {
                            // Clears MalekAsli on every row of this land, including the Id 0 row.
                            // The UPDATE or INSERT below then writes ChMalekAsli's value to the
                            // rows it saves.
                            ClsFunction.FunQry(false, "update Table_ER_Zamin_Sanad set MalekAsli='0' where  code_dy='" + ClsFunction.code_dy + "' and CodeZamin ='" + CodeZamin + "'");

                        }
                        else
                        {
                            return;
                        }

                    }
                }

                // Final confirmation; answering No leaves every row unwritten.
                DialogResult result1 = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result1 == DialogResult.Yes)
                {

                    // Six-dang save: any stored co-owner rows are deleted, and the Id 0 row holds
                    // the whole land with share 6. That row is updated when it exists and inserted
                    // otherwise.
                    if (CoNoemalekiat.SelectedIndex == 0)
                    {
                        DataTable dt = new DataTable();
                        // Looks for an existing Id 0 row to choose between update and insert.
                        dt = ClsFunction.FunQry(false, "select * from Table_ER_Zamin_Sanad where Id='0' and code_dy='" + ClsFunction.code_dy + "' and CodeZamin='" + CodeZamin + "'");
                        if (dt.Rows.Count > 0)
                        {
                            if (Dg.DataSource != null)
                            {
                                // Deletes only when the grid is bound, that is, when a land with
                                // co-owners was switched to index 0.
                                ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Sanad where code_dy='" + ClsFunction.code_dy + "' and Id<>'0' and CodeZamin ='" + CodeZamin + "'");
                            }
                            



                            // ChMalekAsli.Checked is concatenated as True or False. Flag goes back
                            // to 0, which releases the mark that Edit set.
                            ClsFunction.FunQry(false, "update Table_ER_Zamin_Sanad set NoeSanad=N'" + CoNoesanad.SelectedIndex + "',NoeMalekiat=N'" + CoNoemalekiat.SelectedIndex + "',Sharh=N'" + SqlText(TSharh.Text.Trim()) + "',LastName=N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "',Name=N'" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',MizanMalekiat=" + 6 + ",MalekAsli='" + ChMalekAsli.Checked + "',SharhMashai=N'" + ClsFunction.toPersianSQL(TSharhMoshai.Text.Trim()) + "',Flag='0' where  code_dy='" + ClsFunction.code_dy + "' and Id='0' and CodeZamin ='" + CodeZamin + "'");
                            // The log detail names the land code and the selected items of both
                            // combos.
                            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(), "کد زمین:" + CodeZamin + ",نوع سند:" + CoNoesanad.SelectedItem + ",نوع مالکیت:" + CoNoemalekiat.SelectedItem, "");

                        }
                        else
                        {

                            if (Dg.DataSource != null)
                            {
                                ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Sanad where  code_dy='" + ClsFunction.code_dy + "' and Id<>'0' and CodeZamin ='" + CodeZamin + "'");
                            }
                            // Creates the Id 0 row. LastName and Name take the Tags that
                            // OwnerOfLand copied from the land form.
                            ClsFunction.FunQry(false, "insert into Table_ER_Zamin_Sanad (Id,CodeZamin,code_dy,NoeSanad,NoeMalekiat,Sharh,LastName,Name,MizanMalekiat,MalekAsli,SharhMashai,Flag) values('0',N'" + CodeZamin.ToString().Trim() + "',N'" + ClsFunction.code_dy + "',N'" + CoNoesanad.SelectedIndex + "',N'" + CoNoemalekiat.SelectedIndex + "','" + SqlText(TSharh.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "',N'" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "'," + 6 + ",N'" + ChMalekAsli.Checked + "',N'" + ClsFunction.toPersianSQL(TSharhMoshai.Text.Trim()) + "','0')");
                            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), "کد زمین:" + CodeZamin + ",نوع سند:" + CoNoesanad.SelectedItem + ",نوع مالکیت:" + CoNoemalekiat.SelectedItem, "");

                        }
                    }

                    // Co-owner save: an enabled TId means a new row, and a disabled TId means the
                    // row that Edit opened.
                    if (CoNoemalekiat.SelectedIndex == 1)
                    {
                        if (TId.Enabled == true)
                        {
                            // The new row's Id comes from ClsFunction.MaxId, which is given the
                            // table, TId and an extra condition on CodeZamin. The share is
                            // formatted by SqlNumber.
                            ClsFunction.FunQry(false, "insert into Table_ER_Zamin_Sanad  (Id,CodeZamin,code_dy,NoeSanad,NoeMalekiat,Sharh,LastName,Name,MizanMalekiat,MalekAsli,SharhMashai,Flag) values('" + ClsFunction.MaxId("Table_ER_Zamin_Sanad", TId.Text.Trim(), "and CodeZamin='" + CodeZamin.ToString().Trim() + "'") + "',N'" + CodeZamin.ToString().Trim() + "',N'" + ClsFunction.code_dy + "',N'" + CoNoesanad.SelectedIndex + "',N'" + CoNoemalekiat.SelectedIndex + "','" + SqlText(TSharh.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "',N'" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "'," + SqlNumber(TMizanMalekiat.Text.Trim()) + ",N'" + ChMalekAsli.Checked + "',N'" + ClsFunction.toPersianSQL(TSharhMoshai.Text.Trim()) + "','0')");
                            // The Id 0 row, if present, is overwritten with the same values, so it
                            // carries the latest co-owner's fields. An UPDATE that finds no Id 0
                            // row changes nothing.
                            ClsFunction.FunQry(false, "update Table_ER_Zamin_Sanad set NoeSanad=N'" + CoNoesanad.SelectedIndex + "',NoeMalekiat=N'" + CoNoemalekiat.SelectedIndex + "',Sharh=N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',LastName=N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "',Name=N'" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',MizanMalekiat=" + SqlNumber(TMizanMalekiat.Text.Trim()) + ",MalekAsli='" + ChMalekAsli.Checked + "',SharhMashai=N'" + ClsFunction.toPersianSQL(TSharhMoshai.Text.Trim()) + "',Flag='0' where  code_dy='" + ClsFunction.code_dy + "' and Id='0' and CodeZamin ='" + CodeZamin + "'");

                            // Builds the log text from the non-empty boxes, each as label:value
                            // with a trailing comma, and adds a main-owner note when the box is
                            // checked.
                            string movarrikh = "";
                            if (TName.Text.Trim() != "")
                                movarrikh = "نام:" + TName.Text.Trim() + ",";
                            if (TLastName.Text.Trim() != "")
                                movarrikh = movarrikh + "نام خانوادگی:" + TLastName.Text.Trim() + ",";

                            if (TCodeMellki.Text.Trim() != "")
                                movarrikh = movarrikh + "کد ملی:" + TCodeMellki.Text.Trim() + ",";

                            if (TMizanMalekiat.Text.Trim() != "")
                                movarrikh = movarrikh + "میزان مالکیت:" + TMizanMalekiat.Text.Trim() + ",";

                            if (TSharh.Text.Trim() != "")
                                movarrikh = movarrikh + "شرح:" + TSharh.Text.Trim() + ",";

                            
                            if (ChMalekAsli.Checked == true)
                                movarrikh = movarrikh + "مالک اصلی است";
                                
                            

                            // The logged code is MaxId's result, taken after the insert, minus
                            // one.
                            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(), "نوع سند:" + CoNoesanad.SelectedItem + "نوع مالکیت:" + CoNoemalekiat.SelectedItem + "کد:" + (Convert.ToInt32(ClsFunction.MaxId("Table_ER_Zamin_Sanad", TId.Text.Trim(), "and CodeZamin='" + CodeZamin.ToString().Trim() + "'")) - 1) + movarrikh, "");
                            movarrikh = "";

                        }

                        else if (TId.Enabled == false)
                        {
                            // Edit branch: updates the row named by TId and then the Id 0 row with
                            // the same values, clearing Flag on both.
                            ClsFunction.FunQry(false, "update Table_ER_Zamin_Sanad set NoeSanad=N'" + CoNoesanad.SelectedIndex + "',NoeMalekiat=N'" + CoNoemalekiat.SelectedIndex + "',Sharh=N'" + SqlText(TSharh.Text.Trim()) + "',LastName=N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "',Name=N'" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',MizanMalekiat=" + SqlNumber(TMizanMalekiat.Text.Trim()) + " ,MalekAsli='" + ChMalekAsli.Checked + "',SharhMashai=N'" + ClsFunction.toPersianSQL(TSharhMoshai.Text.Trim()) + "',Flag='0' where  code_dy='" + ClsFunction.code_dy + "' and Id='" + SqlText(TId.Text.Trim()) + "' and CodeZamin ='" + CodeZamin + "'");
                            ClsFunction.FunQry(false, "update Table_ER_Zamin_Sanad set NoeSanad=N'" + CoNoesanad.SelectedIndex + "',NoeMalekiat=N'" + CoNoemalekiat.SelectedIndex + "',Sharh=N'" + SqlText(TSharh.Text.Trim()) + "',LastName=N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "',Name=N'" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',MizanMalekiat=" + SqlNumber(TMizanMalekiat.Text.Trim()) + " ,MalekAsli='" + ChMalekAsli.Checked + "',SharhMashai=N'" + ClsFunction.toPersianSQL(TSharhMoshai.Text.Trim()) + "',Flag='0' where  code_dy='" + ClsFunction.code_dy + "' and Id='0' and CodeZamin ='" + CodeZamin + "'");
                            // Compares the boxes with dtr, which was loaded when the row was
                            // picked, and logs only the changed fields; if nothing changed, no log
                            // is written. Any exception, for example from an empty dtr, is
                            // ignored, so the written rows stand even when logging fails.
                            try
                            {
                                string movarrikh = "";

                                if (TLastName.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["LastName"].ToString())
                                    movarrikh = "نام خانوادگی:" + TLastName.Text.Trim() + ",";

                                if (TName.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Name"].ToString())
                                    movarrikh = movarrikh + "نام:" + TName.Text.Trim() + ",";

                                if (TCodeMellki.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["CodeMelliTag"].ToString())
                                    movarrikh = movarrikh + "کدملی:" + TCodeMellki.Text.Trim() + ",";

                                if (TMizanMalekiat.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["MizanMalekiat"].ToString())
                                    movarrikh = movarrikh + "میزان مالکیت:" + TMizanMalekiat.Text.Trim() + ",";

                                if (TSharhMoshai.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["SharhMashai"].ToString())
                                    movarrikh = movarrikh + "شرح:" + TSharhMoshai.Text.Trim() + ",";


                                // MalekAsli is read back through Convert.ToBoolean, so the stored
                                // value must be one that converts, such as a bit or True/False
                                // text.
                                if (ChMalekAsli.Checked != Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["MalekAsli"]))
                                    movarrikh = movarrikh + "مالک اصلی:" + ChMalekAsli.Checked;
                                if (movarrikh != "")
                                {
                                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(), "نوع سند:" + CoNoesanad.SelectedItem + "نوع مالکیت:" + CoNoemalekiat.SelectedItem + "کد:" + TId.Text + movarrikh, "");
                                }
                                movarrikh = "";
                            }
                            catch
                            {
                            }

                        }
                    }
                    // Reset re-reads the land through dgshow, so the grid and the buttons match
                    // what was just written.
                    Reset();
                }
            }
        }

        /// <summary>
        /// Keyboard moves in the grid copy the first cell of the current row into TId, and
        /// TId_TextChanged then looks that value up as an Id. With no current row, the exception is
        /// ignored.
        /// </summary>
        private void Dg_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Does the same as Dg_KeyUp, for mouse presses.
        /// </summary>
        private void Dg_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Loads the co-owner whose Id is in TId into dtr and the boxes and locks them for viewing.
        /// When no such row exists, it clears and unlocks the boxes for a new co-owner. It runs on
        /// every text change, so each keystroke in TId triggers a query.
        /// </summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {
            // Id 0 is the deed row, not a co-owner, so it is wiped. Clearing it raises this
            // handler again with an empty Id.
            if (TId.Text.Trim() == "0")
            {
                TId.Text = "";
            }
            else
            {
                // Uses the same joined query as dgshow, narrowed to one Id. The result stays in
                // dtr for Save's change log.
                dtr = ClsFunction.FunQry(false, "select *,(select Name from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin_Sanad.LastName and Id= Table_ER_Zamin_Sanad.Name and code_dy='" + ClsFunction.code_dy + "')) As NameTag,(select LastName from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin_Sanad.LastName and Id= Table_ER_Zamin_Sanad.Name and code_dy='" + ClsFunction.code_dy + "')) As LastNameTag ,(select CodeMelli from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Zamin_Sanad.LastName and Id= Table_ER_Zamin_Sanad.Name and code_dy='" + ClsFunction.code_dy + "')) As CodeMelliTag from Table_ER_Zamin_Sanad where  CodeZamin='" + CodeZamin + "' and Id='" + SqlText(TId.Text.Trim()) + "' and Id<>'0' and code_dy='" + ClsFunction.code_dy + "'");
                if (dtr.Rows.Count > 0)
                {
                    // The Tags keep the stored keys, and the Text properties show the names from
                    // Table_ER_Khanevar_Afrad. Save writes the Tags, so both must come from the
                    // same row.
                    TLastName.Tag = dtr.Rows[dtr.Rows.Count - 1]["LastName"].ToString();
                    TLastName.Text = dtr.Rows[dtr.Rows.Count - 1]["LastNameTag"].ToString();
                    TName.Text = dtr.Rows[dtr.Rows.Count - 1]["NameTag"].ToString();
                    TName.Tag = dtr.Rows[dtr.Rows.Count - 1]["Name"].ToString();
                    TCodeMellki.Text = dtr.Rows[dtr.Rows.Count - 1]["CodeMelliTag"].ToString();
                    TMizanMalekiat.Text = dtr.Rows[dtr.Rows.Count - 1]["MizanMalekiat"].ToString();
                    ChMalekAsli.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["MalekAsli"]);
                    TSharhMoshai.Text = dtr.Rows[dtr.Rows.Count - 1]["SharhMashai"].ToString();

                    // Viewing mode: the boxes stay locked and Delete stays off until an edit is
                    // confirmed.
                    TLastName.Enabled = false;
                    TName.Enabled = false;
                    TCodeMellki.Enabled = false;
                    TMizanMalekiat.Enabled = false;
                    ChMalekAsli.Enabled = false;
                    TSharhMoshai.Enabled = false;
                    SaveButton.Enabled = false;
                    EditButton.Enabled = true;
                    NewButton.Enabled = true;
                    DeleteButton.Enabled = false;

                }
                else
                {
                    // For an unknown Id, the boxes are emptied and opened for a new co-owner.
                    // TName and TCodeMellki are not unlocked here, because TLastName_Leave fills
                    // them.
                    TLastName.Text = "";
                    TName.Text = "";
                    TCodeMellki.Text = "";
                    TMizanMalekiat.Text = "";
                    
                    TName.Tag = "";
                    TLastName.Tag = "";
                    TCodeMellki.Tag = "";
                    
                    ChMalekAsli.Checked = false;
                    TSharhMoshai.Text = "";
                    TLastName.Enabled = true;
                    TMizanMalekiat.Enabled = true;
                    ChMalekAsli.Enabled = true;
                    TSharhMoshai.Enabled = true;
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                }

            }


        }        

        private void EditButton_Click(object sender, EventArgs e)
        {
            Edit();
        }

        /// <summary>
        /// Opens the shown row for editing after checking that neither it nor the Id 0 row carries
        /// Flag 1, which Edit sets and Save clears. On Yes it sets Flag 1 itself and unlocks the
        /// boxes. Save or Delete must follow, because FormClosing refuses to close while
        /// DeleteButton is enabled.
        /// </summary>
        public void Edit()
        {
            DataTable dt = new DataTable();
            // A row with Flag 1, for this Id or for the Id 0 row, means an edit was opened and not
            // saved.
            dt = ClsFunction.FunQry(false, "select * from Table_ER_Zamin_Sanad where   (Id='" + SqlText(TId.Text.Trim()) + "'  and CodeZamin='" + CodeZamin + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "')or (Id='0'  and CodeZamin='" + CodeZamin + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "')");
            if (dt.Rows.Count > 0)
            {
                DialogResult result = MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                if (CoNoemalekiat.SelectedIndex == 0)
                {
                    result1 = MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                if (CoNoemalekiat.SelectedIndex == 1)
                {
                    result1 = MsgBox.ShowMessage(0, "آیا می خواهید کد " + TId.Text.Trim() + "اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                if (result1 == DialogResult.Yes)
                {
                    if (CoNoemalekiat.SelectedIndex == 1)
                    {
                        // Only the co-owner row is flagged here, while the check above also looks
                        // at the Id 0 row.
                        ClsFunction.FunQry(false, "update Table_ER_Zamin_Sanad set Flag='1' where Id='" + SqlText(TId.Text.Trim()) + "' and CodeZamin='" + CodeZamin.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");

                        Dg.Enabled = false;
                        CoNoemalekiat.Enabled = true;
                        CoNoesanad.Enabled = true;
                        TSharh.Enabled = true;

                        // Disabling TId switches Save and FormClosing into edit mode for this Id.
                        // New is disabled, so neither the button nor F2 can reset during the edit.
                        TId.Enabled = false;
                        TLastName.Enabled = true;
                        TName.Enabled = false;
                        TCodeMellki.Enabled = false;
                        TMizanMalekiat.Enabled = true;
                        ChMalekAsli.Enabled = true;
                        TSharhMoshai.Enabled = true;

                        SaveButton.Enabled = true;
                        NewButton.Enabled = false;
                        DeleteButton.Enabled = true;
                        EditButton.Enabled = false;
                    }
                    if (CoNoemalekiat.SelectedIndex == 0)
                    {
                        // A six-dang edit flags the Id 0 row and unlocks only the deed-level
                        // combos and TSharh.
                        ClsFunction.FunQry(false, "update Table_ER_Zamin_Sanad set Flag='1' where Id='0' and CodeZamin='" + CodeZamin.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");
                        
                        
                        CoNoemalekiat.Enabled = true;
                        CoNoesanad.Enabled = true;
                        TSharh.Enabled = true;
                        

                        SaveButton.Enabled = true;
                        NewButton.Enabled = false;
                        DeleteButton.Enabled = true;
                        EditButton.Enabled = false;
                    }
                }
            }
        }

        private void NewButton_Click(object sender, EventArgs e)
        {
            Reset();
        }

        /// <summary>
        /// Tints the share box LemonChiffon while it is empty, marking a required field, and white
        /// once it has text.
        /// </summary>
        private void TMizanMalekiat_TextChanged(object sender, EventArgs e)
        {

            if (string.IsNullOrEmpty(TMizanMalekiat.Text.Trim()))
            {


                TMizanMalekiat.BackColor = Color.LemonChiffon;
            }
            else
            {
                TMizanMalekiat.BackColor = Color.White;
            }
        }

        /// <summary>
        /// Filters keys typed into the share box: only digits, one dot and control keys pass. Once
        /// the text already looks complete, no further character is accepted except backspace. The
        /// box's MaxLength of 4 also caps the input.
        /// </summary>
        private void TMizanMalekiat_KeyPress(object sender, KeyPressEventArgs e)
        {



            // The regex is tested against the text before the key is added. It means two or three
            // digits, an optional dot and at most one more digit. 25 or 12.5 match and block
            // further input, while 2 or 2. do not, so 2.5 can be typed.
            if (System.Text.RegularExpressions.Regex.IsMatch(TMizanMalekiat.Text, @"^\d{2,3}\.?\d{0,1}$")
          && Convert.ToChar(e.KeyChar) != 8)
                e.Handled = true;


            // Letters and other symbols are dropped; char 8 is backspace.
            if ((!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != 8)
            {
                e.Handled = true;
            }

            //اگر کاربر نقطه اعشار را دو بار تایپ نماید باید آن را رد کنیم
            if (e.KeyChar == '.'
                && (sender as TextBox).Text.IndexOf('.') > -1)
            {
                e.Handled = true;

            }




        }

        /// <summary>
        /// Ctrl+V is swallowed so that pasted text does not skip the KeyPress filter; the designer
        /// also sets ShortcutsEnabled to false for this box.
        /// </summary>
        private void TMizanMalekiat_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Control && e.KeyValue == (char)Keys.V)
            {
                e.Handled = true;
                e.SuppressKeyPress = true;
            }
        }

        private void DeleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }

        /// <summary>
        /// Deletes according to the mode. Six-dang mode deletes every row of the land and its
        /// attachment rows. Co-owner mode deletes the row in TId plus the Id 0 row. Reset then
        /// reloads, and if no grid data and no index remain, the land's rows and attachments are
        /// deleted as well.
        /// </summary>
        public void Delete()
        {
            if (CoNoemalekiat.SelectedIndex == 0)
            {
                DialogResult result = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (result == DialogResult.Yes)
                {
                    
                    // Both branches run the same delete and log, so the grid's binding does not
                    // change the result.
                    if (Dg.DataSource != null)
                    {
                        DataTable dt = new DataTable();
                        dt = ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Sanad where  CodeZamin='" + CodeZamin.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "' ");
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), "کد زمین:" + CodeZamin + ",نوع سند:" + CoNoesanad.SelectedItem + ",نوع مالکیت:" + CoNoemalekiat.SelectedItem, "");

                    }
                    if (Dg.DataSource == null)
                    {
                        DataTable dt = new DataTable();
                        dt = ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Sanad where  CodeZamin='" + CodeZamin.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "' ");
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), "کد زمین:" + CodeZamin + ",نوع سند:" + CoNoesanad.SelectedItem + ",نوع مالکیت:" + CoNoemalekiat.SelectedItem, "");

                    }

                    // Attachment rows are keyed by code_dy, FrmName and CodeRadif CodeZamin/1, the
                    // same values that toolStripButton1_Click and CreateCodeForZamayem give
                    // set_data.
                    ClsFunction.FunQry(false, "delete from Table_P_zamayem where code_dy='" + ClsFunction.code_dy + "' and FrmName=N'" + ClsFunction.toPersianSQL("اطلاعات سند") + "' and CodeRadif='" + CodeZamin + "/1'");

                }
                else
                {
                    // Declining returns without Reset, so an open edit stays open.
                    TLastName.Focus();
                    return;
                }
            }

            // In co-owner mode with an unbound grid, nothing is deleted here and the method goes
            // straight to Reset and the cleanup below.
            if (CoNoemalekiat.SelectedIndex == 1)
            {
                if (Dg.DataSource != null)
                {
                    DialogResult result = MsgBox.ShowMessage(0, "آیا می خواهید کد " + TId.Text.Trim() + "حذف شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (result == DialogResult.Yes)
                    {

                        DataTable dt = new DataTable();
                        // Removes the chosen co-owner and the Id 0 row; the other co-owners stay.
                        dt = ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Sanad where Id='" + SqlText(TId.Text.Trim()) + "' and CodeZamin='" + CodeZamin.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "' ");
                        dt = ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Sanad where Id='0' and CodeZamin='" + CodeZamin.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");
                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), "کد:" + TId.Text.Trim() + ",نوع سند:" + CoNoesanad.SelectedItem + ",نوع مالکیت:" + CoNoemalekiat.SelectedItem, "");

                    }
                    else
                    {
                        TLastName.Focus();
                        return;
                    }
                }
            }


            // Reset calls dgshow. If co-owners remain, the grid is rebound and CoNoemalekiat gets
            // their index, so the cleanup is skipped. If the last one was deleted, dgshow finds no
            // rows and unbinds the grid, so the cleanup also removes the attachments.
            Reset();
            if (CoNoemalekiat.SelectedIndex == -1 && Dg.DataSource == null)
            {
                DataTable dt = new DataTable();
                dt = ClsFunction.FunQry(false, "delete from Table_ER_Zamin_Sanad where  CodeZamin='" + CodeZamin.ToString().Trim() + "' and code_dy='" + ClsFunction.code_dy + "' ");

                ClsFunction.FunQry(false, "delete from Table_P_zamayem where code_dy='" + ClsFunction.code_dy + "' and FrmName=N'" + ClsFunction.toPersianSQL("اطلاعات سند") + "' and CodeRadif='" + CodeZamin + "/1'");

            }



            // A second Reset returns the buttons and boxes to idle after the cleanup.
            Reset();
        }

        /// <summary>
        /// Resolves a typed surname to a person of this code_dy while TName is empty. One match
        /// fills TName, TCodeMellki, TLastName and the key Tags. Several matches open the picker.
        /// No match, or a name that stays unresolved, shows an error and keeps focus in TLastName.
        /// </summary>
        private void TLastName_Leave(object sender, EventArgs e)
        {
            if (TLastName.Text.Trim() != "" && TName.Text.Trim() == "")
            {
                DataTable dt = new DataTable();
                // Substring match, so ab finds every surname that contains ab; the typed text goes
                // through toPersianSQL before entering the LIKE pattern.
                dt = ClsFunction.FunQry(false, " select CodeMelli,Name,LastName,Id,CodeKhanevar from Table_ER_Khanevar_Afrad where LastName like N'%" + ClsFunction.toPersianSQL(TLastName.Text.Trim()) + "%' and code_dy='" + ClsFunction.code_dy + "'");

                if (dt.Rows.Count == 1)
                {
                    TCodeMellki.Text = dt.Rows[dt.Rows.Count - 1]["CodeMelli"].ToString();

                    TName.Text = dt.Rows[dt.Rows.Count - 1]["Name"].ToString();

                    TLastName.Text = dt.Rows[dt.Rows.Count - 1]["LastName"].ToString();

                    // TName.Tag gets the person Id and TLastName.Tag gets CodeKhanevar, the keys
                    // that Save writes.
                    TName.Tag = dt.Rows[dt.Rows.Count - 1]["Id"].ToString();

                    TLastName.Tag = dt.Rows[dt.Rows.Count - 1]["CodeKhanevar"].ToString();




                }

                // Several matches open the picker only while TCodeMellki or TName is empty;
                // otherwise the current values are kept.
                if (dt.Rows.Count > 1)
                {

                    if (string.IsNullOrEmpty(TCodeMellki.Text.Trim()) || string.IsNullOrEmpty(TName.Text.Trim()))
                    {
                        // Dgtype is set on the shared SForm_ER_Khanevar_F1 before the modal
                        // ShowDialog; F1 sets 4 instead of 3.
                        Classfrm.SForm_ER_Khanevar_F1.Dgtype = 3;
                        Classfrm.SForm_ER_Khanevar_F1.ShowDialog();



                        TLastName.Focus();
                        return;
                    }

                }

                // With no match, the surname is wiped and focus returns, so Leave fires again the
                // next time the box is left.
                if (dt.Rows.Count < 1)
                {
                    
                    if (TLastName.Text.Trim() != "")
                        {
                            DialogResult result = MsgBox.ShowMessage(0, "لطفا نام خانوادگی را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            TLastName.Text = "";
                            TLastName.Focus();
                            return;

                        }
                    
                }




                // Reached after a single match or when the picker was skipped. If the boxes are
                // still empty, the surname is rejected but not cleared.
                if (string.IsNullOrEmpty(TCodeMellki.Text.Trim()) && string.IsNullOrEmpty(TName.Text.Trim()) && TLastName.Text.Trim() != "")
                {
                    
                        DialogResult result = MsgBox.ShowMessage(0, "لطفا نام خانوادگی را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TLastName.Focus();


                }

                else
                {
                    


                }
            }

        }

        /// <summary>
        /// The required tint applies only in co-owner mode; any text turns the box white.
        /// </summary>
        private void TLastName_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(TLastName.Text.Trim()))
            {
                if (CoNoemalekiat.SelectedIndex == 1)
                {
                    TLastName.BackColor = Color.LemonChiffon;
                }
            }
            else
            {
                TLastName.BackColor = Color.White;
            }
        }

        /// <summary>
        /// F1 opens the picker with Dgtype 4, whatever has been typed.
        /// </summary>
        private void TLastName_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {

                Classfrm.SForm_ER_Khanevar_F1.Dgtype = 4;
                Classfrm.SForm_ER_Khanevar_F1.ShowDialog();

            }
        }

        /// <summary>
        /// Enter or Down in the last co-owner box moves focus to the toolbar, which raises that
        /// box's Leave handlers.
        /// </summary>
        private void TSharhMoshai_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down)
            {
                this.ActiveControl = BindingNavigator1;

            }
        }

        /// <summary>
        /// KeyPreview is on in the designer, so this handler sees keys before the focused box. Up
        /// in the share box and Down or Enter in TId jump to TLastName. Escape closes through
        /// FormClosing. F2, F8, F4 and F5 act only while New, Edit, Save or Delete is enabled,
        /// matching the toolbar.
        /// </summary>
        private void Form_ER_Zamin_Sanad_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Up)
            {
                if (TMizanMalekiat.Focused == true)
                {
                    e.Handled = true;
                    this.TLastName.Focus();
                    return;
                }
            }

            if (e.KeyCode == Keys.Down || e.KeyCode == Keys.Enter)
            {
                if (TId.Focused == true)
                {
                    e.Handled = true;
                    this.TLastName.Focus();
                    return;
                }
            }
            // Escape goes through Close, so the checks in FormClosing still apply.
            if (e.KeyCode == Keys.Escape)
            {
                this.Close();
            }
            if (e.KeyCode == Keys.F2)
            {
                if (NewButton.Enabled == true)
                {
                    // F2 differs from the New button only by setting dgcount to 0 first.
                    dgcount = 0;
                    Reset();
                }
                else
                {
                    return;
                }
            }
            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled == true)
                {
                    Edit();
                }
                else
                {
                    return;
                }
            }
            if (e.KeyCode == Keys.F4)
            {
                if (SaveButton.Enabled == true)
                {
                    // Uses the same focus move as SaveButton_Click, so the Leave handlers run
                    // before Save.
                    this.ActiveControl = BindingNavigator1;
                    SaveButton.Select();
                    Save();
                }
                else
                {
                    return;
                }
            }
            if (e.KeyCode == Keys.F5)
            {
                if (DeleteButton.Enabled == true)
                {
                    Delete();
                }
                else
                {
                    return;
                }
            }
        }

        /// <summary>
        /// Normalizes the share when the box is left. The first digit becomes the whole part and
        /// the following digits the fraction, chosen by the length of the trimmed text.
        /// </summary>
        private void TMizanMalekiat_Leave(object sender, EventArgs e)
        {
            if (TMizanMalekiat.Text.Trim() != "")
            {

                // l is measured once. Text set by one branch is not measured again, so only one
                // length branch applies.
                int l = TMizanMalekiat.Text.Trim().Count();

                // A lone dot is cleared; a lone digit such as 5 stays as it is.
                if (l == 1)
                {
                    if (TMizanMalekiat.Text.Trim().Contains("."))
                        TMizanMalekiat.Text = "";
                }
                // Two characters: 25 becomes 2.5, .5 becomes 0.5, and 5. becomes 5.
                if (l == 2)
                {
                    if (!(TMizanMalekiat.Text.Trim().Contains(".")))

                        TMizanMalekiat.Text = TMizanMalekiat.Text.Substring(0, 1) + "." + TMizanMalekiat.Text.Substring(1, 1);
                    else
                    {
                        int dotIndex = TMizanMalekiat.Text.IndexOf('.');
                        if (dotIndex == 0)
                            TMizanMalekiat.Text = "0." + TMizanMalekiat.Text.Substring(1, 1);
                        if (dotIndex == 1)
                            TMizanMalekiat.Text = TMizanMalekiat.Text.Substring(0, 1);
                    }
                }
                // Three characters: 255 becomes 2.55 and 25. becomes 2.5. With the dot at index 1,
                // as in 2.5, nothing changes.
                if (l == 3)
                {
                    if (!(TMizanMalekiat.Text.Trim().Contains(".")))

                        TMizanMalekiat.Text = TMizanMalekiat.Text.Substring(0, 1) + "." + TMizanMalekiat.Text.Substring(1, 1) + TMizanMalekiat.Text.Substring(2, 1);
                    else
                    {
                        int dotIndex = TMizanMalekiat.Text.IndexOf('.');
                        if (dotIndex == 2)
                            TMizanMalekiat.Text = TMizanMalekiat.Text.Substring(0, 1) + "." + TMizanMalekiat.Text.Substring(1, 1);
                    }
                }
                // Four characters: 2555 becomes 2.55 (the fourth digit is dropped), 25.5 becomes
                // 2.55, and 255. becomes 2.55. 2.55 is left as it is.
                if (l == 4)
                {
                    if (!(TMizanMalekiat.Text.Trim().Contains(".")))

                        TMizanMalekiat.Text = TMizanMalekiat.Text.Substring(0, 1) + "." + TMizanMalekiat.Text.Substring(1, 1) + TMizanMalekiat.Text.Substring(2, 1);
                    else
                    {
                        int dotIndex = TMizanMalekiat.Text.IndexOf('.');
                        if (dotIndex == 2)
                            TMizanMalekiat.Text = TMizanMalekiat.Text.Substring(0, 1) + "." + TMizanMalekiat.Text.Substring(1, 1) + TMizanMalekiat.Text.Substring(3, 1);
                        if (dotIndex == 3)
                            TMizanMalekiat.Text = TMizanMalekiat.Text.Substring(0, 1) + "." + TMizanMalekiat.Text.Substring(1, 1) + TMizanMalekiat.Text.Substring(2, 1);
                    }
                }

            }
        }

        /// <summary>
        /// Reset runs on Load and again on Shown.
        /// </summary>
        private void Form_ER_Zamin_Sanad_Load(object sender, EventArgs e)
        {
            Reset();
        }

        /// <summary>
        /// Applies the same required-tint rule as TLastName to the looked-up first name.
        /// </summary>
        private void TName_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(TName.Text.Trim()))
            {
                if (CoNoemalekiat.SelectedIndex == 1)
                {
                    TName.BackColor = Color.LemonChiffon;
                }
            }

            else
            {
                TName.BackColor = Color.White;

            }
        }

        /// <summary>
        /// Applies the same tint rule to the national-code box, which is filled only by lookups.
        /// </summary>
        private void TCodeMellki_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(TCodeMellki.Text.Trim()))
            {
                if (CoNoemalekiat.SelectedIndex == 1)
                {
                    TCodeMellki.BackColor = Color.LemonChiffon;
                }
            }

            else
            {
                TCodeMellki.BackColor = Color.White;

            }
        }

        /// <summary>
        /// Any key except Enter, the four arrows, F12 and F2 clears TName, TCodeMellki and the
        /// TLastName Tag. An edited surname is then looked up again on Leave, which searches only
        /// while TName is empty.
        /// </summary>
        private void TLastName_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return && e.KeyCode != Keys.Down && e.KeyCode != Keys.Up && e.KeyCode != Keys.Right &&
                e.KeyCode != Keys.Left && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2)
            {
                TName.Text = "";
                TCodeMellki.Text = "";
                TLastName.Tag = "";
            }
        }

        /// <summary>
        /// Fills set_data for the attachment form and opens it modally. The checks run in order,
        /// and a later match overrides an earlier one. Nothing loaded gives an empty CodeRadif with
        /// HasId false. A bound grid gives a view-only CodeRadif such as 12/1 for CodeZamin 12. An
        /// enabled Edit also sets HasRecordInDb. An enabled Delete, meaning an open edit, allows
        /// changes.
        /// </summary>
        private void toolStripButton1_Click(object sender, EventArgs e)
        {
            set_data.code_dy = ClsFunction.code_dy.Trim();
            set_data.FrmName = "اطلاعات سند";
            // The first two cases do not set HasRecordInDb, so it keeps whatever value was left in
            // it before.
            if (DeleteButton.Enabled == false && EditButton.Enabled == false && Dg.DataSource == null)
            {
                set_data.CodeRadif = "";
                set_data.HasId = false;
                set_data.OnlyShow = false;
            }
            if (DeleteButton.Enabled == false && EditButton.Enabled == false && Dg.DataSource != null)
            {
                set_data.CodeRadif = CodeZamin + "/" + 1;
                set_data.HasId = true;
                set_data.OnlyShow = true;
            }
            if (EditButton.Enabled == true)
            {
                set_data.CodeRadif = CodeZamin + "/" + 1;
                set_data.HasId = true;
                set_data.OnlyShow = true;
                set_data.HasRecordInDb = true;
            }
            if (DeleteButton.Enabled == true)
            {
                set_data.CodeRadif = CodeZamin + "/" + 1;
                set_data.HasId = true;
                set_data.OnlyShow = false;
                set_data.HasRecordInDb = true;
            }
            set_data.SFormZamayem.ShowDialog();
        }

        /// <summary>
        /// Writes a row for the current entry so that attachments have a stored record. It then
        /// puts the form into the open-edit state that toolStripButton1_Click treats as editable:
        /// TId and New disabled, Delete and Save enabled, and set_data pointing at CodeZamin/1 with
        /// a stored record.
        /// </summary>
        public void CreateCodeForZamayem()
        {
            // Index 0, or no choice, inserts the Id 0 row with share 6, as Save's six-dang insert
            // does.
            if (CoNoemalekiat.SelectedIndex == 0 || CoNoemalekiat.SelectedIndex == -1)
            {
                ClsFunction.FunQry(false, "insert into Table_ER_Zamin_Sanad (Id,CodeZamin,code_dy,NoeSanad,NoeMalekiat,Sharh,LastName,Name,MizanMalekiat,MalekAsli,SharhMashai,Flag) values('0',N'"+CodeZamin.ToString().Trim()+"',N'" + ClsFunction.code_dy + "',N'" + CoNoesanad.SelectedIndex + "',N'" + CoNoemalekiat.SelectedIndex + "','" + SqlText(TSharh.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "',N'" + ClsFunction.toPersianSQL(TName.Tag.ToString())  + "'," + 6 + ",N'" + ChMalekAsli.Checked + "',N'" + ClsFunction.toPersianSQL(TSharhMoshai.Text.Trim()) + "','0')");
            }

            // Co-owner mode inserts the co-owner row with an Id from MaxId. SqlNumber throws on an
            // empty share, so TMizanMalekiat must be filled before this runs.
            if (CoNoemalekiat.SelectedIndex == 1)
            {
                ClsFunction.FunQry(false, "insert into Table_ER_Zamin_Sanad  (Id,CodeZamin,code_dy,NoeSanad,NoeMalekiat,Sharh,LastName,Name,MizanMalekiat,MalekAsli,SharhMashai,Flag) values('" + ClsFunction.MaxId("Table_ER_Zamin_Sanad", TId.Text.Trim(), "and CodeZamin='" + CodeZamin.ToString().Trim() + "'") + "',N'" + CodeZamin.ToString().Trim() + "',N'" + ClsFunction.code_dy + "',N'" + CoNoesanad.SelectedIndex + "',N'" + CoNoemalekiat.SelectedIndex + "','" + SqlText(TSharh.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "',N'" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "'," + SqlNumber(TMizanMalekiat.Text.Trim()) + ",N'" + ChMalekAsli.Checked + "',N'" + ClsFunction.toPersianSQL(TSharhMoshai.Text.Trim()) + "','0')");

            }

            // Disabling TId makes the next Save take the edit branch, and the enabled Delete makes
            // FormClosing refuse to close until Save or Delete runs.
            TId.Enabled = false;
            EditButton.Enabled = false;
            DeleteButton.Enabled = true;
            SaveButton.Enabled = true;
            NewButton.Enabled = false;
            set_data.CodeRadif = CodeZamin + "/" + 1;
            set_data.HasId = true;
            set_data.HasRecordInDb = true;



        }

    }
}
