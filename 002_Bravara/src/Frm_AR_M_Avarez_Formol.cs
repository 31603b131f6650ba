/*
 * Edits one calculation formula, stored per CodeAvarez, CodeAvarezNahve and ClsFunction.code_dy in
 * Table_AR_M_Avarez_Formul, as a sequence of tokens held in two hidden parallel list boxes: listEn
 * keeps the stored form of each token and listFa its display form, and both text boxes are rebuilt
 * by joining them. Keypad buttons, keys and double-clicks on the factor grid call FindIndex to
 * turn the caret in TMohasebeEn into a token index, then insert there or append. The enabled
 * states of Save, Edit, Delete and TMohasebeEn act as the form's mode: dgshowFormul sets view or
 * insert mode, Edit sets edit mode, and SaveMohasebe and FormClosing branch on those flags. Saving
 * test-evaluates the tokens, joins each list with commas and inserts or updates the row, and
 * dgshowFormul splits it back on reload.
 */
using System;
using System.Data;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using FarsiMessageBox;
using Miritor;


namespace Bravara
{
    public partial class Frm_AR_M_Avarez_Formol :Form
    { 
        /// <summary>
        /// Comma-joined listEn and listFa tokens built by SaveMohasebe for the insert or update;
        /// both are emptied again after a confirmed save.
        /// </summary>
        string valueEn = "";
        string valueFa = "";
        /// <summary>
        /// Token index computed by FindIndex: the number of listEn tokens lying before, or touched
        /// by, the caret and selection. add, DgP_DoubleClick and the backspace paths insert at this
        /// index or remove the token just before it, so FindIndex must run right before them.
        /// </summary>
        int SelectDelete = 0;
        /// <summary>
        /// Key of the charge whose formula is edited; together with CodeAvarezNahve and
        /// ClsFunction.code_dy it scopes every formula query here, so the caller must set both
        /// before the form is shown.
        /// </summary>
        public int CodeAvarez;
        public int CodeAvarezNahve;
        /// <summary>
        /// Result of the last dgshowFormul query; SaveMohasebe's update branch compares the new
        /// comma-joined tokens with Rows[0]["FormulEn"] to decide whether to describe the change.
        /// </summary>
        DataTable dtr = new DataTable();
        
        public Frm_AR_M_Avarez_Formol()
        {
            InitializeComponent();
            // The factor grid's columns in the order DgP_DoubleClick reads them (its layout is not in the source).
            foreach (string column in new[] { "AmelName", "ParameterName" })
                DgP.RootTable.Columns.Add(column).DataMember = column;
        }

        /// <summary>
        /// On first display passes the user, the date from MiladiToShamsi of Classfrm.dRemoteDate
        /// and an unpadded time such as 9:5:7 to ClsFunction.Amalkard with the form title, then
        /// loads the grid and the stored formula.
        /// </summary>
        private void Frm_AR_M_Avarez_Formol_Shown(object sender, EventArgs e)
        {
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                                    "مشاهده", "دهیاری", this.Text.Trim(), "", "");
            Reset();
        }

        /// <summary>
        /// Refills DgForm and then reloads the stored formula, which also resets the button mode.
        /// </summary>
        public void Reset()
        {
            dgShowTable();
            dgshowFormul();
        }

        /// <summary>
        /// Loads the stored formula and picks the mode. With a row found (FormulFa not empty), the
        /// comma-separated FormulEn and FormulFa are split into the token lists, the boxes are
        /// rebuilt, and everything is locked except Edit. With none, lists and boxes are cleared
        /// and insert mode opens. Any exception is swallowed and leaves the controls as they were.
        /// </summary>
        public void dgshowFormul()
        {
            try
            {
                TMohasebeEn.Enabled = false;
                // Only the first returned row is used below.
                dtr = ClsFunction.FunQry(false, " select FormulEn,FormulFa from Table_AR_M_Avarez_Formul where  CodeAvarez='" + CodeAvarez + "' and CodeAvarezNahve='" + CodeAvarezNahve + "' and code_dy='" + ClsFunction.code_dy + "'  and FormulFa<>'' ");
                if (dtr.Rows.Count > 0)
                {

                    // Lists are cleared only when both hold items; removal runs from the last
                    // index down so each RemoveAt leaves the lower indexes in place.
                    if (listEn.Items.Count > 0 && listFa.Items.Count > 0)
                    {
                        for (int i = listEn.Items.Count - 1; i >= 0; i--)
                            listEn.Items.RemoveAt(i);
                        for (int i = listFa.Items.Count - 1; i >= 0; i--)
                            listFa.Items.RemoveAt(i);
                    }
                    // Example: FormulEn "Area,*,2" gives the tokens Area, * and 2, the same tokens
                    // SaveMohasebe joined.
                    arrEn = dtr.Rows[0]["FormulEn"].ToString().Split(',');
                    arrFa = dtr.Rows[0]["FormulFa"].ToString().Split(',');

                    for (int i = 0; i < arrEn.Length; i++)
                        listEn.Items.Add(arrEn[i].ToString());
                    // This loop runs to arrEn.Length; if arrFa has fewer parts, the out-of-range
                    // exception is caught and listFa keeps the parts added so far.
                    try
                    {
                        for (int i = 0; i < arrEn.Length; i++)
                            listFa.Items.Add(arrFa[i].ToString());
                    }
                    catch { }

                    // The boxes are rebuilt from the lists rather than the stored strings, so the
                    // storage commas never appear in them.
                    TMohasebeEn.Text = "";
                    TMohasebeFa.Text = "";
                    if (listEn.Items.Count > 0 && listFa.Items.Count > 0)
                    {
                        for (int i = 0; i < listEn.Items.Count; i++)
                            TMohasebeEn.Text += listEn.Items[i].ToString();
                        for (int i = 0; i < listFa.Items.Count; i++)
                            TMohasebeFa.Text += listFa.Items[i].ToString();
                    }
                    // View mode: only Edit stays usable, and the disabled TMohasebeEn also makes
                    // add ignore keypad and keyboard input.
                    SaveButton.Enabled = false;
                    DgForm.Enabled = false;
                    DgP.Enabled = false;
                    TMohasebeEn.Enabled = false;

                    EditButton.Enabled = true;
                    DeleteButton.Enabled = false;

                    GroupPanel6.Enabled = false;
                }
                else
                {
                    TMohasebeEn.Text = "";
                    TMohasebeFa.Text = "";
                    if (listEn.Items.Count > 0 && listFa.Items.Count > 0)
                    {
                        for (int i = listEn.Items.Count - 1; i >= 0; i--)
                            listEn.Items.RemoveAt(i);
                        for (int i = listFa.Items.Count - 1; i >= 0; i--)
                            listFa.Items.RemoveAt(i);
                    }

                    // Insert mode: SaveMohasebe takes its insert branch because Delete is disabled
                    // while TMohasebeEn is enabled.
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                    DeleteButton.Enabled = false;
                    GroupPanel6.Enabled = true;
                    DgForm.Enabled = true;
                    DgP.Enabled = true;
                    TMohasebeEn.Enabled = true;

                }

            }
            catch
            { }
        }


        /// <summary>
        /// Fills DgForm with every row of Table_Avarez_FormName ordered by Id; clicking a row then
        /// loads its factors into DgP through DgForm_Click.
        /// </summary>
        public void dgShowTable()
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select * from Table_Avarez_FormName order by Id");
            try
            {
                // Detaches the old source before binding the new table; failures here and in the
                // row reset below are ignored.
                DgForm.DataSource = null;
            }
            catch { }
            this.DgForm.DataSource = dt;
            try
            {
                this.DgForm.Row = -3;
            }
            catch
            {

            }
        }

        /// <summary>
        /// Loads into DgP the factors whose CodeForm equals the first cell of the clicked form row,
        /// with quotes in that value doubled for the SQL literal. Any failure, such as there being
        /// no current row, is swallowed.
        /// </summary>
        private void DgForm_Click(object sender, EventArgs e)
        {
            try
            {
                DataTable dt = new DataTable();
                dt = ClsFunction.FunQry(false, "select * from Table_Avarez_AmelName where CodeForm='" + DgForm.CurrentRow.Cells[0].Value.ToString().Replace("'", "''") + "'");

                DgP.DataSource = null;
                DgP.DataSource = dt;
                try
                {
                    this.DgP.Row = -3;
                }
                catch
                {

                }

            }
            catch
            {

            }
        }

        /// <summary>
        /// Each keypad handler first refreshes SelectDelete from the caret, then hands its symbol
        /// to add.
        /// </summary>
        private void BPBaz_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("(");
        }

        private void BPBaste_Click(object sender, EventArgs e)
        {
            FindIndex();
            add(")");
        }

        private void BStar_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("*");
        }

        private void BTagsim_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("/");
        }

        private void Bplus_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("+");
        }

        /// <summary>
        /// Inserts one token at the caret. Before the end of the text, a blank slot is appended to
        /// both lists, items from SelectDelete on shift up one place, the token goes into index
        /// SelectDelete of both lists, and setting SelectedIndex relies on
        /// listEn_SelectedIndexChanged to rebuild both boxes. At the exact end the token is
        /// appended to boxes and lists directly. Both lists get the same token. Nothing happens
        /// while TMohasebeEn is disabled.
        /// </summary>
        public void add(string amalkard)
        {
            if (TMohasebeEn.Enabled == true)
            {
                if (TMohasebeEn.SelectionStart < TMohasebeEn.Text.Length)
                {
                    try
                    {
                        listEn.Items.Add("");
                        listFa.Items.Add("");
                        // Example: tokens Area,*,2 with SelectDelete 1 and token + become
                        // Area,+,*,2 after the shift.
                        for (int i = listEn.Items.Count - 1; i > SelectDelete; i--)
                            listEn.Items[i] = listEn.Items[i - 1];
                        listEn.Items[SelectDelete] = amalkard;

                        for (int i = listFa.Items.Count - 1; i > SelectDelete; i--)
                            listFa.Items[i] = listFa.Items[i - 1];
                        listFa.Items[SelectDelete] = amalkard;

                        listEn.SelectedIndex = listEn.Items.Count - 1;
                        // SelectionStart is set from the token index, so it equals the character
                        // offset after the new token only when every earlier token is one
                        // character long.
                        TMohasebeEn.SelectionStart = SelectDelete + 1;
                        // Without this return, the check below could see the caret at the new end
                        // of the text and add the token a second time.
                        return;
                    }
                    catch { }
                }
                // Also reached when the insert above threw; appending needs the caret exactly at
                // the end of the text.
                if (TMohasebeEn.SelectionStart == TMohasebeEn.Text.Length)
                {
                    TMohasebeEn.Text += amalkard;
                    TMohasebeFa.Text += amalkard;

                    listEn.Items.Add(amalkard);
                    listFa.Items.Add(amalkard);
                    TMohasebeEn.SelectionStart = TMohasebeEn.Text.Length;
                }
            }
        }

        private void BMenha_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("-");
        }
  
        private void Bsefr_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("0");
        }

        private void B1_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("1");
        }

        private void B2_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("2");
        }

        private void B3_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("3");
        }

        private void B4_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("4");
        }

        private void B5_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("5");
        }

        private void B6_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("6");
        }

        private void B7_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("7");
        }

        private void B8_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("8");
        }

        private void B9_Click(object sender, EventArgs e)
        {
            FindIndex();
            add("9");
        }

        /// <summary>
        /// Inserts the double-clicked factor as one token: listEn gets the second cell
        /// (ParameterName, by the column order set in the constructor) and listFa the first
        /// (AmelName), so for factors the stored and displayed forms differ. The logic matches add
        /// but does not check TMohasebeEn.Enabled; in view mode DgP itself is disabled. It uses the
        /// SelectDelete left by the last FindIndex call, such as from MouseDown or KeyUp in
        /// TMohasebeEn.
        /// </summary>
        private void DgP_DoubleClick(object sender, EventArgs e)
        {
            if (DgP.CurrentRow == null)
                return;
            if (TMohasebeEn.SelectionStart < TMohasebeEn.Text.Length)
            {
                try
                {
                    listEn.Items.Add("");
                    listFa.Items.Add("");
                    for (int i = listEn.Items.Count - 1; i > SelectDelete; i--)
                        listEn.Items[i] = listEn.Items[i - 1];
                    // Cell values are stored as objects; ToString turns them into text when the
                    // boxes are rebuilt.
                    listEn.Items[SelectDelete] = DgP.CurrentRow.Cells[1].Value;

                    for (int i = listFa.Items.Count - 1; i > SelectDelete; i--)
                        listFa.Items[i] = listFa.Items[i - 1];
                    listFa.Items[SelectDelete] = DgP.CurrentRow.Cells[0].Value;

                    listEn.SelectedIndex = listEn.Items.Count - 1;
                    TMohasebeEn.SelectionStart = SelectDelete + 1;
                    return;
                }
                catch { }
            }



            if (TMohasebeEn.SelectionStart == TMohasebeEn.Text.Length)
            {
                TMohasebeEn.Text += DgP.CurrentRow.Cells[1].Value.ToString();
                TMohasebeFa.Text += DgP.CurrentRow.Cells[0].Value.ToString();

                listEn.Items.Add(DgP.CurrentRow.Cells[1].Value);
                listFa.Items.Add(DgP.CurrentRow.Cells[0].Value);
                TMohasebeEn.SelectionStart = TMohasebeEn.Text.Length;
            }
        }

        private void BDot_Click(object sender, EventArgs e)
        {
            FindIndex();
            add(".");
        }

        /// <summary>
        /// Removes one token from both lists and rebuilds both boxes. With the caret at the end or
        /// at the very start the last token goes; otherwise FindIndex picks the token the caret is
        /// in or just after, index SelectDelete - 1. Example: tokens Area,*,2 with the caret at 4
        /// give SelectDelete 1, so Area is removed and the text becomes *2.
        /// </summary>
        private void BBack_Click(object sender, EventArgs e)
        {
            if (TMohasebeEn.Enabled == true)
            {
                if (listEn.Items.Count > 0 && listFa.Items.Count > 0)
                {
                    // At caret 0 FindIndex gives 0, so the branch below would attempt
                    // RemoveAt(-1); this branch removes the last token instead.
                    if (TMohasebeEn.SelectionStart == TMohasebeEn.Text.Length || TMohasebeEn.SelectionStart == 0)
                    {
                        listEn.Items.RemoveAt(listEn.Items.Count - 1);
                        listFa.Items.RemoveAt(listFa.Items.Count - 1);
                        TMohasebeEn.Text = "";
                        TMohasebeFa.Text = "";
                        for (int i = 0; i <= listEn.Items.Count - 1; i++)
                            TMohasebeEn.Text += listEn.Items[i].ToString();
                        for (int i = 0; i <= listFa.Items.Count - 1; i++)
                            TMohasebeFa.Text += listFa.Items[i].ToString();

                        TMohasebeEn.SelectionStart = TMohasebeEn.Text.Length;
                        return;
                    }

                    if (TMohasebeEn.SelectionStart < TMohasebeEn.Text.Length)
                    {
                        try
                        {
                            FindIndex();
                            listEn.Items.RemoveAt(SelectDelete - 1);
                            listFa.Items.RemoveAt(SelectDelete - 1);
                            TMohasebeEn.Text = "";
                            TMohasebeFa.Text = "";
                            for (int i = 0; i <= listEn.Items.Count - 1; i++)
                                TMohasebeEn.Text += listEn.Items[i].ToString();
                            for (int i = 0; i <= listFa.Items.Count - 1; i++)
                                TMohasebeFa.Text += listFa.Items[i].ToString();

                            // Places the caret from the token index, the same way add does.
                            TMohasebeEn.SelectionStart = SelectDelete - 1;
                        }
                        catch { }
                    }
                }
            }
        }

        /// <summary>
        /// KeyPreview is set, so the form sees every key before TMohasebeEn, which is read-only and
        /// never edits its own text; digits and operators become tokens through add. Escape closes
        /// the form, which FormClosing may cancel. Backspace repeats the BBack_Click logic, and F4,
        /// F8 and F5 run save, edit and delete only while the matching button is enabled.
        /// </summary>
        private void Frm_AR_M_Avarez_Formol_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
                this.Close();
            if (e.KeyCode == Keys.Back && TMohasebeEn.Enabled == true)
            {
                if (listEn.Items.Count > 0 && listFa.Items.Count > 0)
                {
                    if (TMohasebeEn.SelectionStart == TMohasebeEn.Text.Length || TMohasebeEn.SelectionStart == 0)
                    {
                        listEn.Items.RemoveAt(listEn.Items.Count - 1);
                        listFa.Items.RemoveAt(listFa.Items.Count - 1);
                        TMohasebeEn.Text = "";
                        TMohasebeFa.Text = "";
                        for (int i = 0; i <= listEn.Items.Count - 1; i++)
                            TMohasebeEn.Text += listEn.Items[i].ToString();
                        for (int i = 0; i <= listFa.Items.Count - 1; i++)
                            TMohasebeFa.Text += listFa.Items[i].ToString();

                        TMohasebeEn.SelectionStart = TMohasebeEn.Text.Length;
                        return;
                    }


                    if (TMohasebeEn.SelectionStart < TMohasebeEn.Text.Length)
                    {
                        try
                        {
                            FindIndex();
                            listEn.Items.RemoveAt(SelectDelete -1);
                            listFa.Items.RemoveAt(SelectDelete - 1);
                            TMohasebeEn.Text = "";
                            TMohasebeFa.Text = "";
                            for (int i = 0; i <= listEn.Items.Count - 1; i++)
                                TMohasebeEn.Text += listEn.Items[i].ToString();
                            for (int i = 0; i <= listFa.Items.Count - 1; i++)
                                TMohasebeFa.Text += listFa.Items[i].ToString();
                
                            TMohasebeEn.SelectionStart = SelectDelete - 1;
                        }
                        catch { }
                    }
                }
            }
            if (e.KeyCode == Keys.F4 && SaveButton.Enabled == true)
                SaveMohasebe();
            if (e.KeyCode == Keys.F8 && EditButton.Enabled == true)
                Edit();
            if (e.KeyCode == Keys.F5 && DeleteButton.Enabled == true)
                Delete();

            // Oemplus is the key carrying both '=' and '+', so it adds + with or without Shift.
            if (e.KeyCode == Keys.Oemplus || e.KeyCode == Keys.Add)
            {
                FindIndex();
                add("+");
            }
            if (e.KeyCode == Keys.OemMinus || e.KeyCode == Keys.Subtract)
            {
                FindIndex();
                add("-");
            }
            if (e.KeyCode == Keys.Multiply)
            {
                FindIndex();
                add("*");
            }
            // Shift with 8, 0 or 9 adds *, ) or (, as on a US layout, and returns so the
            // plain-digit branches below do not also add 8, 0 or 9.
            if (e.Modifiers == Keys.Shift && e.KeyCode == Keys.D8)
            {

                e.Handled = true;
                FindIndex();
                add("*");
                return;
            }

            if (e.Modifiers == Keys.Shift && e.KeyCode == Keys.D0)
            {

                e.Handled = true;
                FindIndex();
                add(")");
                return;
            }
            if (e.Modifiers == Keys.Shift && e.KeyCode == Keys.D9)
            {
                e.Handled = true;
                FindIndex();
                add("(");
                return;
            }
            // Top-row and keypad digits each become a separate one-character token, so 12 is
            // stored as 1,2.
            if (e.KeyCode == Keys.D0 || e.KeyCode == Keys.NumPad0)
            {
                FindIndex();
                add("0");
            }
            if (e.KeyCode == Keys.D1 || e.KeyCode == Keys.NumPad1)
            {
                FindIndex();
                add("1");
            }
            if (e.KeyCode == Keys.D2 || e.KeyCode == Keys.NumPad2)
            {
                FindIndex();
                add("2");
            }
            if (e.KeyCode == Keys.D3 || e.KeyCode == Keys.NumPad3)
            {
                FindIndex();
                add("3");
            }
            if (e.KeyCode == Keys.D4 || e.KeyCode == Keys.NumPad4)
            {
                FindIndex();
                add("4");
            }
            if (e.KeyCode == Keys.D5 || e.KeyCode == Keys.NumPad5)
            {
                FindIndex();
                add("5");
            }
            if (e.KeyCode == Keys.D6 || e.KeyCode == Keys.NumPad6)
            {
                FindIndex();
                add("6");
            }
            if (e.KeyCode == Keys.D7 || e.KeyCode == Keys.NumPad7)
            {
                FindIndex();
                add("7");
            }
            if (e.KeyCode == Keys.D8 || e.KeyCode == Keys.NumPad8)
            {
                FindIndex();
                add("8");
            }
            if (e.KeyCode == Keys.D9 || e.KeyCode == Keys.NumPad9)
            {
                FindIndex();
                add("9");
            }

            // 191 is the KeyValue of Keys.OemQuestion, the / key on US layouts; Divide is the
            // keypad /.
            if (e.KeyValue == 191 || e.KeyCode == Keys.Divide)
            {
                FindIndex();
                add("/");
            }
            if (e.KeyCode == Keys.OemPeriod || e.KeyCode == Keys.Decimal)
            {
                FindIndex();
                add(".");
            }
        }

        private void SaveButton_Click(object sender, EventArgs e)
        {
            SaveMohasebe();
        }


        /// <summary>
        /// Validates and stores the formula. Each multi-character token (a factor) is replaced by 1
        /// and one-character tokens are kept, then the string is evaluated by
        /// Evaluator.EvalToString; a throw or a result of 0 rejects it. Example: Area,*,2 becomes
        /// 1*2 = 2 and passes, while Area,-,1 becomes 1-1 = 0 and is rejected. After confirmation
        /// the row is inserted or updated, passed to Amalkard, and dgshowFormul returns to view
        /// mode.
        /// </summary>
        public void SaveMohasebe()
        {
            // Checks the displayed text rather than the lists; they hold the same tokens because
            // every change rebuilds the text from them.
            if (string.IsNullOrEmpty(TMohasebeEn.Text.Trim()))
            {
                MsgBox.ShowMessage(0, " لطفا عبارت محاسباتی را وارد نمائید", "خطا", "تائید",
                 "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                S = "";
                for (int i = 0; i < listEn.Items.Count; i++)
                {
                    if (listEn.Items[i].ToString().Length > 1)
                    {
                        S += "1";
                    }
                    else
                    {
                        S += listEn.Items[i];
                    }
                }
                DataTable dt = new DataTable();
                decimal j;
                try
                {
                    j = Convert.ToDecimal(Evaluator.EvalToString(S));
                    if (Convert.ToDecimal(j) == 0)
                    {
                        MsgBox.ShowMessage(0, " عبارت محاسباتی فوق ناصحیح است", "خطا", "تائید",
                     "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
                catch
                {
                    MsgBox.ShowMessage(0, " عبارت محاسباتی فوق ناصحیح است", "خطا", "تائید",
                     "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }

                // Tokens are joined with commas, the separator dgshowFormul splits on; for example
                // Area,*,2.
                valueEn = "";
                valueFa = "";
                for (int i = 0; i < listEn.Items.Count; i++)
                {
                    if (valueEn != "")
                    { valueEn += ","; }
                    valueEn += listEn.Items[i].ToString();
                }
                for (int i = 0; i < listFa.Items.Count; i++)
                {
                    if (valueFa != "")
                    { valueFa += ","; }
                    valueFa += listFa.Items[i].ToString();
                }

                DialogResult Res = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید",
                "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (Res == DialogResult.Yes)
                {


                    // DeleteButton and TMohasebeEn pick the statement. Insert mode (Delete
                    // disabled, formula box enabled) inserts a new row; an edit, also the locked
                    // edit of a formula already used in calculations, updates the stored one. Both
                    // branches write Flag '0', so a save also clears the edit lock set in Edit.
                    if (DeleteButton.Enabled == false && TMohasebeEn.Enabled == true)
                    {

                        // Id comes from ClsFunction.MaxId with the same three keys as filter;
                        // quotes in the joined tokens are doubled for the SQL literals.
                        ClsFunction.FunQry(false, "insert into Table_AR_M_Avarez_Formul (Id,code_dy,CodeAvarez,CodeAvarezNahve,FormulEn,FormulFa,Flag) values('" + ClsFunction.MaxId("Table_AR_M_Avarez_Formul", "", " and  CodeAvarez='" + CodeAvarez + "' and CodeAvarezNahve='" + CodeAvarezNahve + "' and code_dy='" + ClsFunction.code_dy + "'") + "','" + ClsFunction.code_dy + "','" + CodeAvarez + "','" + CodeAvarezNahve + "','" + valueEn.Replace("'", "''") + "','" + valueFa.Replace("'", "''") + "','0')");


                        // Description passed to Amalkard: the two codes, then the display and
                        // stored formulas when they are not empty.
                        Sharh_save_delete = "";
                        Sharh_save_delete = "کد لیست عوارض:" + CodeAvarez + ",کد نحوه محاسبه:" + CodeAvarezNahve + ",";

                        if (TMohasebeFa.Text.Trim() != "")
                            Sharh_save_delete += "عبارت محاسباتی فارسی:" + TMohasebeFa.Text.Trim()+",";
                        if (TMohasebeEn.Text.Trim() != "")
                            Sharh_save_delete += "عبارت محاسباتی:" + TMohasebeEn.Text.Trim();

                        ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                                        "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_delete, "");
                        Sharh_save_delete = "";
                    }
                    else
                    {
                        // The update matches all rows for the three keys.
                        ClsFunction.FunQry(false, "update Table_AR_M_Avarez_Formul set FormulEn='" + valueEn.Replace("'", "''") + "' ,  Formulfa='" + valueFa.Replace("'", "''") + "',Flag='0' where CodeAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "' and CodeAvarezNahve='" + CodeAvarezNahve + "' ");
                        string Sharh_Edit = "";

                        // Only a change in the stored token string is described; an unchanged save
                        // after Edit is not passed to Amalkard, though the update above still runs
                        // and clears Flag.
                        if (valueEn != dtr.Rows[0]["FormulEn"].ToString())
                        {
                            Sharh_Edit = "عبارت محاسباتی فارسی:" + TMohasebeFa.Text.Trim()+",";
                            Sharh_Edit += "عبارت محاسباتی:" + TMohasebeEn.Text.Trim();
                        }

                        if (Sharh_Edit != "")
                        {
                            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
                                       Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                                        "اصلاح", "دهیاری", this.Text.Trim(), "", "کد لیست عوارض:" + CodeAvarez + ",کد نحوه محاسبه:" + CodeAvarezNahve + "," + Sharh_Edit);
                        }
                    }
                    valueFa = "";
                    valueEn = "";
                    dgshowFormul();
                }
            }
        }

        private void EditButton_Click(object sender, EventArgs e)
        {
            Edit();
        }

        /// <summary>
        /// Opens the stored formula for editing under a lock in the Flag column. If a row with Flag
        /// '1' exists, an error is shown and nothing changes. Otherwise, after confirmation, Flag
        /// becomes '1'. If Table_AR_Mohasebe has rows for this charge and this method has
        /// UsingInMohasebe '1', the token controls stay disabled and only Save is enabled; in every
        /// other case editing and Delete are enabled too.
        /// </summary>
        public void Edit()
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select * from Table_AR_M_Avarez_Formul where  CodeAvarez='" + CodeAvarez + "' and CodeAvarezNahve='" + CodeAvarezNahve + "' and code_dy='" + ClsFunction.code_dy + "' and Flag='1' ");
            if (dt.Rows.Count > 0)
            {
                MsgBox.ShowMessage(0, "کد توسط کاربر دیگری باز شده است ", "خطا", "تائید",
                "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            else
            {
                DialogResult Res = MsgBox.ShowMessage(0, "آیا می خواهید عبارت محاسباتی اصلاح شود؟", "پیغام", "تایید",
                "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (Res == DialogResult.Yes)
                {

                    // The lock is set before the usage checks, so it is held even when only Save
                    // ends up enabled.
                    ClsFunction.FunQry(false, "update Table_AR_M_Avarez_Formul set Flag='1' where  CodeAvarez='" + CodeAvarez + "' and CodeAvarezNahve='" + CodeAvarezNahve + "' and code_dy='" + ClsFunction.code_dy + "'");
                    dt = new DataTable();
                    dt = ClsFunction.FunQry(false, "select Id from Table_AR_Mohasebe where IdAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "'");
                    if (dt.Rows.Count > 0)
                    {
                        dt = new DataTable();
                        dt = ClsFunction.FunQry(false, "select Id from Table_AR_M_Avarez_nahvemohasebe  where Id='" + CodeAvarezNahve + "' and CodeAvarez='" + CodeAvarez + "' and code_dy='" + ClsFunction.code_dy + "' and UsingInMohasebe='1'");
                        if (dt.Rows.Count > 0)
                        {
                            TMohasebeEn.Enabled = false;
                            TMohasebeEn.Focus();
                            DgP.Enabled = false;
                            DgForm.Enabled = false;
                            DeleteButton.Enabled = false;
                            GroupPanel6.Enabled = false;
                        }
                        else
                        {
                            TMohasebeEn.Enabled = true;
                            TMohasebeEn.Focus();
                            DgP.Enabled = true;
                            DgForm.Enabled = true;
                            // An enabled Delete marks open edit mode: FormClosing refuses to close
                            // while it is on, and SaveMohasebe takes its update branch.
                            DeleteButton.Enabled = true;
                            GroupPanel6.Enabled = true;
                        }
                    }
                    else
                    {
                        TMohasebeEn.Enabled = true;
                        TMohasebeEn.Focus();
                        DgP.Enabled = true;
                        DgForm.Enabled = true;
                        DeleteButton.Enabled = true;
                        GroupPanel6.Enabled = true;
                    }
                    SaveButton.Enabled = true;
                    EditButton.Enabled = false;
                }
            }
        }

        private void DeleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }

        /// <summary>
        /// After confirmation deletes every row for the three keys, passes the codes and current
        /// texts to Amalkard, and reloads, which finds no row and switches to insert mode.
        /// </summary>
        public void Delete()
        {
            DialogResult Res = MsgBox.ShowMessage(0, "آیا می خواهید عبارت محاسباتی حذف شود؟", "پیغام", "تایید",
                "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (Res == DialogResult.Yes)
            {


                ClsFunction.FunQry(false, "delete from Table_AR_M_Avarez_Formul where  CodeAvarez='" + CodeAvarez + "' and CodeAvarezNahve='" + CodeAvarezNahve + "' and code_dy='" + ClsFunction.code_dy + "'");

                Sharh_save_delete = "";
                Sharh_save_delete = "کد لیست عوارض:" + CodeAvarez + ",کد نحوه محاسبه:" + CodeAvarezNahve + ",";
                if (TMohasebeFa.Text.Trim() != "")
                    Sharh_save_delete += "فرمول محاسباتی فارسی:" + TMohasebeFa.Text.Trim()+",";
                if (TMohasebeEn.Text.Trim() != "")
                    Sharh_save_delete += "فرمول محاسباتی:" + TMohasebeEn.Text.Trim();
                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second,
                                            "حذف", "دهیاری", this.Text.Trim(), Sharh_save_delete, "");
                Sharh_save_delete = "";
                dgshowFormul();
            }
        }



        /// <summary>
        /// Comma-split parts of FormulEn and FormulFa, filled by dgshowFormul.
        /// </summary>
        private string[] arrEn;
        private string[] arrFa;
        /// <summary>
        /// Description text for Amalkard, built and emptied again within SaveMohasebe and Delete.
        /// </summary>
        public string Sharh_save_delete;
        /// <summary>
        /// Blocks closing while Delete is enabled, which only Edit's unlocked paths set, so the
        /// user must save or delete first. In insert mode, or in the locked edit where Save is on
        /// and Delete off, a non-empty formula asks for confirmation and any answer but Yes cancels
        /// the close. In view mode the form closes without a prompt.
        /// </summary>
        private void Frm_AR_M_Avarez_Formol_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (DeleteButton.Enabled == true)
            {
                MsgBox.ShowMessage(0, "اطلاعات فوق ثبت نشده است", "خطا", "تائید",
              "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
                return;
            }
            else
                if (SaveButton.Enabled == true && DeleteButton.Enabled == false)
                {
                    if (TMohasebeEn.Text.Trim() != "")
                    {
                        DialogResult Res;
                        Res = MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید",
                        "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (Res != DialogResult.Yes)
                        {
                            e.Cancel = true;
                        }
                    }
                }
        }

        /// <summary>
        /// Refreshes SelectDelete after a click in the formula box, for a later grid double-click.
        /// </summary>
        private void TMohasebeEn_MouseDown(object sender, MouseEventArgs e)
        {
            FindIndex();
        }
        /// <summary>
        /// Expression built in SaveMohasebe for the test evaluation.
        /// </summary>
        private string S;
        /// <summary>
        /// Converts the caret into a token index by summing listEn token lengths until the total
        /// reaches the selection end or the tokens run out. Example: tokens Area,*,2 with the caret
        /// at 2, inside Area, reach 4 after one token, so SelectDelete is 1; a caret inside a token
        /// rounds to after it. Caret 0 gives 0. This holds only while TMohasebeEn shows exactly the
        /// joined listEn tokens.
        /// </summary>
        public void FindIndex()
        {
            SelectDelete = 0;
            int itemNum = 0, selStart = TMohasebeEn.SelectionStart, selLength = TMohasebeEn.SelectionLength;
            while (itemNum < selStart + selLength && SelectDelete < listEn.Items.Count)
            {

                itemNum += listEn.Items[SelectDelete].ToString().Length;

                SelectDelete += 1;

            }

        }

        /// <summary>
        /// Rebuilds both boxes from the lists; add and DgP_DoubleClick trigger it by setting
        /// SelectedIndex after an insert inside the text.
        /// </summary>
        private void listEn_SelectedIndexChanged(object sender, EventArgs e)
        {
            TMohasebeEn.Text = "";
            TMohasebeFa.Text = "";
            if (listEn.Items.Count > 0 && listFa.Items.Count > 0)
            {
                for (int i = 0; i < listEn.Items.Count; i++)
                    TMohasebeEn.Text += listEn.Items[i].ToString();
                for (int i = 0; i < listFa.Items.Count; i++)
                    TMohasebeFa.Text += listFa.Items[i].ToString();
            }
        }

        /// <summary>
        /// After arrow, digit, operator or backspace keys, refreshes SelectDelete so a following
        /// grid double-click inserts at the new caret.
        /// </summary>
        private void TMohasebeEn_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Left || e.KeyCode == Keys.Right || e.KeyCode == Keys.D0 || e.KeyCode == Keys.D1 || e.KeyCode == Keys.D2 || e.KeyCode == Keys.D3 || e.KeyCode == Keys.D4
                || e.KeyCode == Keys.D5 || e.KeyCode == Keys.D6 || e.KeyCode == Keys.D7 || e.KeyCode == Keys.D8 || e.KeyCode == Keys.D9
                || e.KeyCode == Keys.Oemplus || e.KeyCode == Keys.OemPeriod || e.KeyCode == Keys.OemMinus
                || e.KeyValue == 191 || e.KeyCode == Keys.Back)
            {
                FindIndex();
            }
        }


    }
}
