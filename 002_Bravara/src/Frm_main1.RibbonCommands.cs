/*
 * Hosts the program's working forms as pages of the uiTab1 tab strip and answers the ribbon's
 * commands. Most button handlers follow one pattern: if no entry in Articles has a title
 * containing the target form's Text, the form is reset, and then AddNewTab either selects the page
 * already showing that title or embeds the form in a new page and records it in Articles. Articles
 * and the tab pages are kept in step: the close button and the Escape key remove both only after
 * the hosted form has closed and hidden itself. Form_main1_FormClosing refuses to exit while a
 * listed form has both its save and delete buttons enabled. Other handlers copy the current
 * context into calriro before opening its dialogs, or run per-code_dy SQL updates and deletes
 * through ClsFunction.FunQry.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Janus.Windows.Ribbon;
using System.Data.SqlClient;
using DevComponents.DotNetBar;
using Janus.Windows.UI.Tab;
using FarsiMessageBox;

namespace Bravara
{
    public partial class Frm_main1 : Form
    {
        /// <summary>
        /// Shared slot for the form being closed by uiTab1_ClosingTab and uiTab1_KeyDown. Each pass
        /// of their loops overwrites it, so neither depends on a value left from an earlier call.
        /// </summary>
        Form n;
        /// <summary>
        /// Nine instances of the same lookup form: A to G, NoeSakhteman and childForm. Each opener
        /// gives its instance a fixed title before showing it, and that title is what AddNewTab and
        /// Form_main1_FormClosing use to tell the instances apart. The same field is used every
        /// time its button is pressed.
        /// </summary>
        Frm_EP_Adavat A = new Frm_EP_Adavat();
        Frm_EP_Adavat B = new Frm_EP_Adavat();
        Frm_EP_Adavat C = new Frm_EP_Adavat();
        Frm_EP_Adavat D = new Frm_EP_Adavat();
        Frm_EP_Adavat E = new Frm_EP_Adavat();
        Frm_EP_Adavat F = new Frm_EP_Adavat();
        Frm_EP_Adavat G = new Frm_EP_Adavat();
        Frm_EP_Adavat NoeSakhteman = new Frm_EP_Adavat();
        Frm_EP_Adavat childForm = new Frm_EP_Adavat();

        /// <summary>
        /// One entry per page in uiTab1. Entries are added only by AddNewTab and removed only when
        /// a page closes. FormTitle holds the trimmed form text, which AddNewTab also uses as the
        /// page's Text and Key.
        /// </summary>
        public List<Article> Articles = new List<Article>();

        public Frm_main1()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Pairs a page title with the form hosted in that page, so the closing code can find the
        /// form from the selected page's text.
        /// </summary>
        public class Article
        {
            public string FormTitle;
            public Form frm1;
        }

        /// <summary>
        /// Doubles each apostrophe so the value stays inside the surrounding quotes of the
        /// statements below; for example a'b becomes a''b. Convert.ToString turns null into an
        /// empty string.
        /// </summary>
        private static string SqlValue(object value)
        {
            return Convert.ToString(value).Replace("'", "''");
        }
        
        /// <summary>
        /// Contains is a substring test, so any open title that includes this form's Text counts as
        /// open, and Reset is skipped. The unbraced if guards only the Reset line; AddNewTab runs
        /// in every case.
        /// </summary>
        private void buttonCommand20_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SForm_ER_Khanevar.Text)))
            Classfrm.SForm_ER_Khanevar.Reset();
            AddNewTab(Classfrm.SForm_ER_Khanevar);
        }

        private void buttonCommand21_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SForm_ER_Amaken_Kh.Text)))
            Classfrm.SForm_ER_Amaken_Kh.Reset();
            AddNewTab(Classfrm.SForm_ER_Amaken_Kh);
        }

        private void buttonCommand24_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SForm_ER_Zamin.Text)))
            Classfrm.SForm_ER_Zamin.Reset();
            AddNewTab(Classfrm.SForm_ER_Zamin);
        }

        private void buttonCommand23_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SForm_ER_Amaken_OM.Text)))
            Classfrm.SForm_ER_Amaken_OM.Reset();
            AddNewTab(Classfrm.SForm_ER_Amaken_OM);
        }

        private void buttonCommand25_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SForm_ER_Adavat.Text)))
            Classfrm.SForm_ER_Adavat.Reset();
            AddNewTab(Classfrm.SForm_ER_Adavat);
        }

        private void buttonCommand26_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SForm_ER_Parvane.Text)))
            Classfrm.SForm_ER_Parvane.Reset();
            AddNewTab(Classfrm.SForm_ER_Parvane);
        }

        /// <summary>
        /// For the shared lookup instances the title must be set before the check, because both the
        /// Articles test and AddNewTab's page match read it.
        /// </summary>
        private void buttonCommand19_Click(object sender, CommandEventArgs e)
        {
            childForm.Text = "نسبت خانوادگی";
            if (!Articles.Any(Article => Article.FormTitle.Contains(childForm.Text)))
                childForm.Reset();
            AddNewTab(childForm);
        }

        /// <summary>
        /// Same flow as buttonCommand19_Click, for instance A. The title set here is also the one
        /// Form_main1_FormClosing compares against to find this instance.
        /// </summary>
        private void buttonCommand15_Click(object sender, CommandEventArgs e)
        {
            A.Text = "مدارک تحصیلی";
            if (!Articles.Any(Article => Article.FormTitle.Contains(A.Text)))
                A.Reset();
            AddNewTab(A);

        }

        /// <summary>
        /// The openers for B to G differ from the one above only in their instance and title.
        /// </summary>
        private void buttonCommand13_Click(object sender, CommandEventArgs e)
        {
            B.Text = "انواع شغل";
            if (!Articles.Any(Article => Article.FormTitle.Contains(B.Text)))
                B.Reset();
            AddNewTab(B);

        }

        private void buttonCommand17_Click(object sender, CommandEventArgs e)
        {
            C.Text = "انواع زمین";
            if (!Articles.Any(Article => Article.FormTitle.Contains(C.Text)))
                C.Reset();
            AddNewTab(C);

        }

        private void buttonCommand14_Click(object sender, CommandEventArgs e)
        {
            D.Text = "انواع کاربری";
            if (!Articles.Any(Article => Article.FormTitle.Contains(D.Text)))
                D.Reset();
            AddNewTab(D);

        }

        private void buttonCommand16_Click(object sender, CommandEventArgs e)
        {
            E.Text = "انواع اماکن";
            if (!Articles.Any(Article => Article.FormTitle.Contains(E.Text)))
                E.Reset();
            AddNewTab(E);

        }

        private void buttonCommand12_Click(object sender, CommandEventArgs e)
        {
            F.Text = "انواع ادوات";
            if (!Articles.Any(Article => Article.FormTitle.Contains(F.Text)))
                F.Reset();
            AddNewTab(F);

        }

        private void buttonCommand18_Click(object sender, CommandEventArgs e)
        {
            G.Text = "انواع صنف";
            if (!Articles.Any(Article => Article.FormTitle.Contains(G.Text)))
                G.Reset();
            AddNewTab(G);

        }

        /// <summary>
        /// Embeds frm in a new tab page, or only selects its page if one is already open. An
        /// existing page is found by comparing trimmed titles: " انواع شغل" and "انواع شغل" match.
        /// This exact comparison is stricter than the Contains test that callers use to decide on
        /// Reset.
        /// </summary>
        public void AddNewTab(Form frm)
        {
            short i = 0;
            if (uiTab1.TabPages.Count > 0)
            {
                for (i = 0; i <= uiTab1.TabPages.Count - 1; i++)
                {
                    if (uiTab1.TabPages[i].Text.Trim() == frm.Text.Trim())
                    {
                        // Selecting through the Key indexer works because new pages get the
                        // trimmed title as their Key below.
                        uiTab1.SelectedTab = uiTab1.TabPages[frm.Text.Trim()];
                        return;
                    }
                }
            }
            // The entry is recorded before the page is built. ClosingTab and KeyDown later find
            // the form through this trimmed title.
            Articles.Add(new Article { FormTitle = frm.Text.Trim(), frm1 = frm });
            UITabPage TP = new UITabPage(frm.Text);
            TP.Text = frm.Text.Trim();
            TP.Key = frm.Text.Trim();
            TP.Tag = frm;
            // WinForms rejects a top-level form as a child control, so TopLevel must be false
            // before Parent is assigned.
            frm.TopLevel = false;
            frm.Parent = TP;
            uiTab1.TabPages.Add(TP);
            // Places the form at the strip's bottom-right corner before it is maximized. For
            // example, a 903 by 109 strip and a 300 by 100 form give (603, 9).
            frm.Location = new Point(uiTab1.Width - frm.Width, uiTab1.Height - frm.Height);
            uiTab1.SelectedTab = TP;
            // Maximized is set before Visible and again after it, so the form ends up maximized
            // once it is shown.
            frm.WindowState = FormWindowState.Maximized;
            frm.Visible = true;
            frm.WindowState = FormWindowState.Maximized;
        }

        /// <summary>
        /// Cancels the strip's own removal, so a page disappears only after its form has actually
        /// closed. The handler finds the selected page's title in Articles and calls Close on that
        /// form. It removes the page and the entry only if the form is then hidden; a form still
        /// visible after Close keeps its page.
        /// </summary>
        public void uiTab1_ClosingTab(object sender, TabCancelEventArgs e)
        {
            e.Cancel = true;

            n = null;
            try
            {
                // The walk ends at the first removal. Removing from Articles inside the foreach
                // makes the next step throw, and the empty catch absorbs that exception and any
                // other.
                foreach (Article A in Articles)
                {
                    if (A.FormTitle == uiTab1.SelectedTab.Text)
                    {
                        n = A.frm1;
                        n.Close();
                    }
                    else
                    {
                        n = null;
                    }
                    // n is non-null only on the pass whose title matched and whose form was
                    // closed.
                    if (n != null)
                    {
                        // A form whose closing was cancelled stays visible, so its page and entry
                        // remain.
                        if (!n.Visible)
                        {
                            // Removes by the selected page's index, which is the page whose title
                            // just matched.
                            uiTab1.TabPages.RemoveAt(uiTab1.SelectedTab.Index);
                            Articles.Remove(A);
                            n = null;
                        }
                    }
                }
            }
            catch
            { }
            // With no pages left, the ribbon is expanded again.
            if (uiTab1.TabPages.Count < 1)
            {
                ribbon1.Minimized = false;
            }
        }

        /// <summary>
        /// Blocks closing the main window while any open page's form has its save and delete
        /// buttons both enabled; otherwise it empties the tab strip. Titles are compared with ==
        /// against the exact strings AddNewTab stored, so each branch fires only for the page with
        /// that title.
        /// </summary>
        private void Form_main1_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (uiTab1.TabPages.Count > 0)
            {
                // The loop variable A hides the field A, which is why the branch for that instance
                // writes this.A. The names B to G still refer to the fields.
                foreach (Article A in Articles)
                {
                    if (A.FormTitle == "ارزش معاملاتی اراضی")
                    {
                        // Each branch checks the Classfrm form directly, not the frm1 stored in
                        // the entry.
                        if (Classfrm.SFrm_AR_Am_Arse.SaveButton.Enabled && Classfrm.SFrm_AR_Am_Arse.DeleteButton.Enabled) e.Cancel = true;
                    }
                    if (A.FormTitle == "ضریب اراضی")
                    {
                        if (Classfrm.SFrm_AR_Am_Arse_Darsad.SaveButton.Enabled && Classfrm.SFrm_AR_Am_Arse_Darsad.DeleteButton.Enabled) e.Cancel = true;
                    }
                    if (A.FormTitle == "ارزش معاملاتی ساختمان ها")
                    {
                        if (Classfrm.SFrm_AR_Am_Ayan.SaveButton.Enabled && Classfrm.SFrm_AR_Am_Ayan.DeleteButton.Enabled) e.Cancel = true;
                    }
                    if (A.FormTitle == "مانده اول دوره اشخاص")
                    {
                        if (Classfrm.SFrm_AR_Avaledore.SaveButton.Enabled && Classfrm.SFrm_AR_Avaledore.DeleteButton.Enabled) e.Cancel = true;
                    }
                    if (A.FormTitle == "بلوک بندی روستا")
                    {
                        if (Classfrm.Sform_AR_Blok.SaveButton.Enabled && Classfrm.Sform_AR_Blok.DeleteButton.Enabled) e.Cancel = true;
                    }
                    if (A.FormTitle == "مدیریت عوارض")
                    {
                        if (Classfrm.SFrm_AR_M_Avarez.SaveButton.Enabled && Classfrm.SFrm_AR_M_Avarez.DeleteButton.Enabled) e.Cancel = true;
                    }
                    if (A.FormTitle == "محاسبه عوارض")
                    {
                        if (Classfrm.SFrm_AR_Mohasebe.SaveButton.Enabled && Classfrm.SFrm_AR_Mohasebe.DeleteButton.Enabled) e.Cancel = true;
                    }
                    // The same title is tested a second time. This test also cancels when the save
                    // button is enabled and the first inner tab of tab1 is hidden, whatever the
                    // delete button's state.
                    if (A.FormTitle == "محاسبه عوارض")
                    {
                        if (Classfrm.SFrm_AR_Mohasebe.SaveButton.Enabled && Classfrm.SFrm_AR_Mohasebe.tab1.Tabs[0].Visible==false) e.Cancel = true;
                    }
                    if (A.FormTitle == "ادوات")
                    {
                        if (Classfrm.SForm_ER_Adavat.SaveButton.Enabled && Classfrm.SForm_ER_Adavat.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "اماکن خصوصی")
                    {
                        if (Classfrm.SForm_ER_Amaken_Kh.SaveButton.Enabled && Classfrm.SForm_ER_Amaken_Kh.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "اماکن عمومی")
                    {
                        if (Classfrm.SForm_ER_Amaken_OM.SaveButton.Enabled && Classfrm.SForm_ER_Amaken_OM.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "معرفی خانوارها")
                    {
                        if (Classfrm.SForm_ER_Khanevar.SaveButton.Enabled && Classfrm.SForm_ER_Khanevar.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "پروانه کسب")
                    {
                        if (Classfrm.SForm_ER_Parvane.SaveButton.Enabled && Classfrm.SForm_ER_Parvane.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "زمین ها")
                    {
                        if (Classfrm.SForm_ER_Zamin.SaveButton.Enabled && Classfrm.SForm_ER_Zamin.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "نسبت خانوادگی")
                    {
                        // The lookup instances are tested through SaveToolStripButton instead of
                        // SaveButton.
                        if (childForm.SaveToolStripButton.Enabled && childForm.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "مدارک تحصیلی")
                    {
                        if (this.A.SaveToolStripButton.Enabled && this.A.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "انواع شغل")
                    {
                        if (B.SaveToolStripButton.Enabled && B.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "انواع زمین")
                    {
                        if (C.SaveToolStripButton.Enabled && C.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "انواع کاربری")
                    {
                        if (D.SaveToolStripButton.Enabled && D.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "انواع اماکن")
                    {
                        if (E.SaveToolStripButton.Enabled && E.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "انواع ادوات")
                    {
                        if (F.SaveToolStripButton.Enabled && F.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "انواع صنف")
                    {
                        if (G.SaveToolStripButton.Enabled && G.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    if (A.FormTitle == "نوع ساختمان")
                    {
                        if (NoeSakhteman.SaveToolStripButton.Enabled && NoeSakhteman.DeleteButton.Enabled)
                            e.Cancel = true;
                    }
                    // Checked after every entry, so the first blocking form ends the scan with a
                    // single message.
                    if (e.Cancel == true)
                    {
                        MsgBox.ShowMessage(0, "اطلاعات برخی از فرم ها ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error,
                                                                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        e.Cancel = true;
                        return;
                    }
                }
            }

            // Reached only when nothing cancelled. uiTab1 is hidden and the selected page is
            // removed until none remain; Articles is left as it is.
            while (uiTab1.TabPages.Count > 0)
            {
                uiTab1.Visible = false;
                uiTab1.TabPages.RemoveAt(uiTab1.SelectedTab.Index);
            }
        }

        /// <summary>
        /// Fetches the server date, then hides admin parts of the ribbon. The data-delete group
        /// depends on calriro.set_data.code, while the settings group depends on
        /// Chekad.set_data.IdKarbar, and both compare against the string "110".
        /// </summary>
        private void Form_main1_Load(object sender, EventArgs e)
        {
            // ClsFunction.ParvaneInInternet is copied from Fensaro.set_narmafzar.SystemParvane
            // here. buttonCommand49_Click tests it before opening ConEnternet.
            ClsFunction.ParvaneInInternet = Fensaro.set_narmafzar.SystemParvane;
            Classfrm.dRemoteDate = Fensaro.ClassGetDateServer.GetNetRemoteTOD(Fensaro.set_data.ServerName);
            // The village and year pickers (calriro) take this year's fiscal year by calriro's server date,
            // which only calriro's own main window sets as it opens.
            calriro.modPublic.dRemoteDate = Classfrm.dRemoteDate;
            if (calriro.set_data.code != "110")
                ribbonGroup18.Visible = false;

            uiTab1.Visible = true;
            // The first status label gets the Getroz text and the third gets the user name after a
            // fixed prefix. The second is the clock that Timer1_Tick fills.
            ToolStripStatusLabel1.Text = Fensaro.set_data.Getroz();
            ToolStripStatusLabel3.Text = "کاربر : " + Fensaro.set_data.name_karbar;

            // Timer1_Tick rewrites these two labels on every tick, so later changes to the names
            // appear without calling this again.
            labelCommand2.Text = ClsFunction.Name_dy;
            labelCommand7.Text = ClsFunction.NameSalmali;
            ClassCreatData.CreatData();
            if (Fensaro.set_data.IdKarbar.ToString() != "110")
            {
                this.buttonCommand69.Visible = false;
                this.ribbonGroup59.Visible = false;
            }
        }

        private void buttonCommand47_Click(object sender, CommandEventArgs e)
        {

            // Reset and the switch to the first inner tab happen only when no open page matches,
            // so an already open page keeps its current tab.
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.Sform_AR_Blok.Text)))
            {
                Classfrm.Sform_AR_Blok.Reset();
                Classfrm.Sform_AR_Blok.Tab1.SelectedTabIndex = 0;
            }
            AddNewTab(Classfrm.Sform_AR_Blok);
        }

        private void buttonCommand3_Click(object sender, CommandEventArgs e)
        {
            NoeSakhteman.Text = "نوع ساختمان";

            if (!Articles.Any(Article => Article.FormTitle.Contains(NoeSakhteman.Text)))
                NoeSakhteman.Reset();
            AddNewTab(NoeSakhteman);
        }

        /// <summary>
        /// Escape on the strip closes the selected page by the same steps as uiTab1_ClosingTab. The
        /// matching form is closed, and its page and entry are dropped only if the form is hidden
        /// afterwards. e.Handled stops further handling of the key.
        /// </summary>
        private void uiTab1_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                e.Handled = true;
                try
                {
                    foreach (Article A in Articles)
                    {
                        if (A.FormTitle == uiTab1.SelectedTab.Text)
                        {
                            n = A.frm1;
                            n.Close();
                        }
                        else
                        {
                            n = null;
                        }
                        if (n != null)
                        {
                            if (!n.Visible)
                            {
                                uiTab1.TabPages.RemoveAt(uiTab1.SelectedTab.Index);
                                Articles.Remove(A);
                                n = null;
                            }
                        }
                    }
                }
                catch
                { }
                if (uiTab1.TabPages.Count < 1)
                {
                    ribbon1.Minimized = false;
                }
            }
        }

        /// <summary>
        /// Runs only for a form that is not already open. This form is reset through ResetAvarez
        /// rather than Reset.
        /// </summary>
        private void buttonCommand31_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_M_Avarez.Text)))
            {
                Classfrm.SFrm_AR_M_Avarez.tab1.SelectedTabIndex = 0;
                Classfrm.SFrm_AR_M_Avarez.ResetAvarez();
            }
            AddNewTab(Classfrm.SFrm_AR_M_Avarez);
        }

        private void buttonCommand54_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_Am_Ayan.Text)))
            {
                Classfrm.SFrm_AR_Am_Ayan.tab1.SelectedTabIndex = 0;
                Classfrm.SFrm_AR_Am_Ayan.Resetarzesh();
            }
            AddNewTab(Classfrm.SFrm_AR_Am_Ayan);
        }

        private void buttonCommand53_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_Am_Arse_Darsad.Text)))
            {
                Classfrm.SFrm_AR_Am_Arse_Darsad.tab1.SelectedTabIndex = 0;
                Classfrm.SFrm_AR_Am_Arse_Darsad.Resetarzesh();
            }
            AddNewTab(Classfrm.SFrm_AR_Am_Arse_Darsad);
        }

        /// <summary>
        /// Resetarzesh runs here before the inner tab is set back to 0, the opposite order from
        /// buttonCommand53_Click.
        /// </summary>
        private void buttonCommand46_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_Am_Arse_Darsad2.Text)))
            {
                Classfrm.SFrm_AR_Am_Arse_Darsad2.Resetarzesh();
                Classfrm.SFrm_AR_Am_Arse_Darsad2.tab1.SelectedTabIndex = 0;
            }
            AddNewTab(Classfrm.SFrm_AR_Am_Arse_Darsad2);
        }

        private void buttonCommand30_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_Mohasebe.Text)))
            {
                Classfrm.SFrm_AR_Mohasebe.Reset();
                Classfrm.SFrm_AR_Mohasebe.tab1.SelectedTabIndex = 0;
            }
            AddNewTab(Classfrm.SFrm_AR_Mohasebe);
        }

        private void buttonCommand50_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_Avaledore.Text)))
            {
                Classfrm.SFrm_AR_Avaledore.Reset();
            }
            AddNewTab(Classfrm.SFrm_AR_Avaledore);
        }

        private void buttonCommand48_Click_1(object sender, CommandEventArgs e)
        {

        }

        /// <summary>
        /// Wired to buttonCommand28. Sets Flag to '0' in 24 tables for the current code_dy, one
        /// FunQry call per table in the order written, then reports completion. Rows with another
        /// code_dy are untouched.
        /// </summary>
        private void buttonCommand49_Click_1(object sender, CommandEventArgs e)
        {
            ClsFunction.FunQry(false, " update  Table_AR_Am_Arse set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_Am_Arse_Daftarche set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_Am_Arse_Darsad set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_Am_Arse_Darsad_Zarib set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_Am_Ayan set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_Am_Ayan_Daftarche set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_Blok set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_M_Avarez set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_M_Avarez_Formul set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_M_Avarez_nahvemohasebe set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_Mohasebe set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_Mohasebe_ZirList set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_ZirBlok set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");

            ClsFunction.FunQry(false, " update Table_EP_Tarif set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_ER_Adavat set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_ER_Amaken_Kh set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_ER_Amaken_Om set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_ER_Khanevar set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_ER_Khanevar_Afrad set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_ER_Parvane set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_ER_Zamin set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_ER_Zamin_Chah set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_ER_Zamin_Sanad set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            ClsFunction.FunQry(false, " update Table_AR_Avaledore set Flag='0' where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
            MsgBox.ShowMessage(0, "باز کردن قفل شبکه انجام شد", "پیغام", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Information,
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
        }

        private void buttonCommand55_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_Daftar.Text)))
            {
                Classfrm.SFrm_AR_Daftar.Reset();
            }
            AddNewTab(Classfrm.SFrm_AR_Daftar);

        }

        private void buttonCommand56_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_Taraz.Text)))
                Classfrm.SFrm_AR_Taraz.Reset();
            AddNewTab(Classfrm.SFrm_AR_Taraz);
        }

        /// <summary>
        /// Wired to buttonCommand48, whose group Form_main1_Load hides unless calriro.set_data.code
        /// is "110". After a Yes answer, it deletes the current code_dy's rows from the same 24
        /// tables the flag reset touches, one statement each, and then reports. Any other answer
        /// does nothing.
        /// </summary>
        private void buttonCommand9_Click(object sender, CommandEventArgs e)
        {
            DialogResult result = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات پایگاه داده حذف شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            if (result == DialogResult.Yes)
            {
                //---->حذف اطلاعات های پایگاه داده
                ClsFunction.FunQry(false, "  delete  from Table_AR_Am_Arse where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_Am_Arse_Daftarche where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, "  delete  from Table_AR_Am_Arse_Darsad where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_Am_Arse_Darsad_Zarib where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_Am_Ayan where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_Am_Ayan_Daftarche where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_Blok where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_M_Avarez where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_M_Avarez_Formul where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_M_Avarez_nahvemohasebe where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_Mohasebe where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_Mohasebe_ZirList where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_ZirBlok where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");

                ClsFunction.FunQry(false, " delete  from Table_EP_Tarif where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_ER_Adavat where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_ER_Amaken_Kh where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_ER_Amaken_Om where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_ER_Khanevar where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_ER_Khanevar_Afrad where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_ER_Parvane where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_ER_Zamin where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_ER_Zamin_Chah where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_ER_Zamin_Sanad where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");
                ClsFunction.FunQry(false, " delete  from Table_AR_Avaledore where code_dy='" + SqlValue(ClsFunction.code_dy) + "'");

                MsgBox.ShowMessage(0, "اطلاعات پایگاه داده حذف شد", "پیغام", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Information,
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        /// <summary>
        /// ClsFunction.frmShow records whether pages are open before the guard runs. The year
        /// picker is reached only when the tab strip is empty.
        /// </summary>
        private void buttonCommand1_Click(object sender, CommandEventArgs e)
        {
            if (uiTab1.TabPages.Count > 0)
                ClsFunction.frmShow = true;
            else
                ClsFunction.frmShow = false;

            if (uiTab1.TabPages.Count > 0)
            {
                MsgBox.ShowMessage(0, "برای انتخاب سال مالی لطفا فرم ها رو ببندید", "پیغام", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Information,
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }

            calriro.set_narmafzar.NoeMali = 3;
            calriro.set_data.NoeBarname = "Dehyari";
            calriro.set_data.LodeSalmali();
            // Under Mono a modal picker that hides itself (calriro's pickers do) leaves this window disabled.
            Enabled = true;
            // Refreshes the village and year labels at once instead of waiting for the next timer
            // tick.
            labelCommand2.Text = ClsFunction.Name_dy;
            labelCommand7.Text = ClsFunction.NameSalmali;
        }

        /// <summary>
        /// Same guard and calriro settings as buttonCommand1_Click, but it calls Lode and leaves
        /// the labels to Timer1_Tick.
        /// </summary>
        private void buttonCommand2_Click(object sender, CommandEventArgs e)
        {
            if (uiTab1.TabPages.Count > 0)
                ClsFunction.frmShow = true;
            else
                ClsFunction.frmShow = false;

            if (uiTab1.TabPages.Count > 0)
            {
                MsgBox.ShowMessage(0, "برای انتخاب دهیاری لطفا فرم ها رو ببندید", "پیغام", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Information,
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            calriro.set_narmafzar.NoeMali = 3;
            calriro.set_data.NoeBarname = "Dehyari";
            calriro.set_data.Lode();
            Enabled = true;

        }

        /// <summary>
        /// Runs on every tick of Timer1, whose interval is left at the WinForms default of 100 ms.
        /// Minutes and seconds are zero-padded but the hour is not: 9:05:07 shows as "9 : 05 : 07",
        /// and 14:30:00 shows as "14 : 30 : 00".
        /// </summary>
        private void Timer1_Tick(object sender, EventArgs e)
        {
            DateTime now = DateTime.Now;
            labelCommand2.Text = ClsFunction.Name_dy;
            labelCommand7.Text = ClsFunction.NameSalmali;
            string second = "";
            string minute = "";
            if (now.Second.ToString().Length == 1)
                second = "0" + now.Second.ToString();
            else
                second = now.Second.ToString();
            if (now.Minute.ToString().Length == 1)
                minute = "0" + now.Minute.ToString();
            else
                minute = now.Minute.ToString();
            ToolStripStatusLabel2.Text = now.Hour.ToString() + " : " + minute + " : " + second;
        }

        /// <summary>
        /// KeyPreview lets the dialog see Escape before its child controls do, so A_KeyDown can
        /// close it.
        /// </summary>
        private void buttonCommand11_Click(object sender, CommandEventArgs e)
        {
            Fensaro.Frm_darbare A = new Fensaro.Frm_darbare();
            A.KeyPreview = true;
            A.KeyDown += A_KeyDown;
            A.ShowDialog();
        }

        /// <summary>
        /// Closes whichever form raised the event; only the about dialog subscribes to it.
        /// </summary>
        void A_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                ((Form)sender).Close();
            }
        }

        /// <summary>
        /// Opens the same form as buttonCommand55_Click by the same steps.
        /// </summary>
        private void buttonCommand4_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_Daftar.Text)))
            {
                Classfrm.SFrm_AR_Daftar.Reset();
            }
            AddNewTab(Classfrm.SFrm_AR_Daftar);
        }

        private void buttonCommand22_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_Taraz.Text)))
                Classfrm.SFrm_AR_Taraz.Reset();
            AddNewTab(Classfrm.SFrm_AR_Taraz);
        }

        /// <summary>
        /// Copies the current context into calriro.set_data before showing the dialog. code_dy
        /// comes from ClsFunction.code_dya. Convert.ToInt32 throws if IdSalmali is not numeric.
        /// </summary>
        private void buttonCommand29_Click(object sender, CommandEventArgs e)
        {
            calriro.Form_Tanzimat1 A = new calriro.Form_Tanzimat1();
            calriro.set_data.id_salmali = Convert.ToInt32(ClsFunction.IdSalmali.ToString());
            calriro.set_data.code_b = ClsFunction.code_b;
            calriro.set_data.code_a = ClsFunction.code_a;
            calriro.set_data.code_da = ClsFunction.code_da;
            calriro.set_data.code_dy = ClsFunction.code_dya;
            calriro.set_data.code_sh = ClsFunction.code_sh;
            A.Tag = -2;
            A.ShowDialog();
        }

        /// <summary>
        /// Permit page. When ClsFunction.ParvaneInInternet is true, ConEnternet must be open: a
        /// closed connection gets one open attempt, any failure is swallowed, and the state is
        /// checked again. If it is still closed, a message is shown and the page is not opened.
        /// </summary>
        private void buttonCommand49_Click(object sender, CommandEventArgs e)
        {
            if (ClsFunction.ParvaneInInternet == true)
            {
                if (ClsFunction.ConEnternet.State == System.Data.ConnectionState.Closed)
                {
                    try
                    {
                        ClsFunction.ConEnternet.Open();
                    }
                    catch
                    {
                    }
                }
                if (ClsFunction.ConEnternet.State == System.Data.ConnectionState.Closed)
                {
                    MsgBox.ShowMessage(0, "ارتباط با پایگاه داده برقرار نمی باشد", "پیغام", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Information,
                                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
            }
            // The if governs only the Reset statement below it. AddNewTab runs whenever the
            // connection check passed.
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_parvane.Text)))
                
            Classfrm.SFrm_parvane.Reset();
            AddNewTab(Classfrm.SFrm_parvane);
        }

        private void buttonCommand55_Click_1(object sender, CommandEventArgs e)
        {

        }

        private void buttonCommand56_Click_1(object sender, CommandEventArgs e)
        {

        }

        /// <summary>
        /// Wired to buttonCommand55.
        /// </summary>
        private void buttonCommand55_Click_2(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_ER_SMS.Text)))
                Classfrm.SFrm_ER_SMS.Reset();
            AddNewTab(Classfrm.SFrm_ER_SMS);
        }

        /// <summary>
        /// Wired to buttonCommand56.
        /// </summary>
        private void buttonCommand56_Click_2(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_SMS_Riz.Text)))
                Classfrm.SFrm_AR_SMS_Riz.Reset();
            AddNewTab(Classfrm.SFrm_AR_SMS_Riz);
        }

        /// <summary>
        /// Shown is raised only the first time the window appears. So for each window, this runs
        /// once: Articles starts empty, ClsFunction.SetData runs, and the two views are created.
        /// </summary>
        private void Frm_main1_Shown(object sender, EventArgs e)
        {
            Articles.Clear();
            ClsFunction.SetData();

            // The view pairs each Table_ER_Zarayeb row with Noe from Table_ER_ZarayebList, joined
            // on ZarayebList.Id = Zarayeb.IdZ.
            ClsFunction.FunQry(false, " CREATE VIEW [dbo].[Table_ER_ZarayebShow] AS SELECT        dbo.Table_ER_Zarayeb.IdZ, dbo.Table_ER_Zarayeb.Id, dbo.Table_ER_ZarayebList.Noe, dbo.Table_ER_Zarayeb.NoeGroh, dbo.Table_ER_Zarayeb.Darsad, dbo.Table_ER_Zarayeb.DateAs,      dbo.Table_ER_Zarayeb.DateTa FROM            dbo.Table_ER_ZarayebList INNER JOIN   dbo.Table_ER_Zarayeb ON dbo.Table_ER_ZarayebList.Id = dbo.Table_ER_Zarayeb.IdZ ");
            // The view joins Table_AR_M_Avarez to its _nahvemohasebe rows on the same code_dy and
            // Id = CodeAvarez. It joins those to _Formul rows on the same code_dy and CodeAvarez,
            // with nahvemohasebe Id = CodeAvarezNahve. It exposes Name, NoeMablagh, the three
            // dates, FormulEn and MabnayeMohasebe.
            ClsFunction.FunQry(false, " CREATE VIEW [dbo].[Table_AR_M_AvarezShow] AS SELECT         dbo.Table_AR_M_Avarez_Formul.CodeAvarez, dbo.Table_AR_M_Avarez_Formul.CodeAvarezNahve, dbo.Table_AR_M_Avarez_Formul.Id, dbo.Table_AR_M_Avarez_Formul.code_dy,        dbo.Table_AR_M_Avarez_Formul.FormulEn, dbo.Table_AR_M_Avarez.Name, dbo.Table_AR_M_Avarez_nahvemohasebe.DateSodur, dbo.Table_AR_M_Avarez_nahvemohasebe.DateEjra,        dbo.Table_AR_M_Avarez_nahvemohasebe.DateEtebar, dbo.Table_AR_M_Avarez.NoeMablagh, dbo.Table_AR_M_Avarez_nahvemohasebe.MabnayeMohasebe FROM            dbo.Table_AR_M_Avarez INNER JOIN       dbo.Table_AR_M_Avarez_nahvemohasebe ON dbo.Table_AR_M_Avarez.code_dy = dbo.Table_AR_M_Avarez_nahvemohasebe.code_dy AND        dbo.Table_AR_M_Avarez.Id = dbo.Table_AR_M_Avarez_nahvemohasebe.CodeAvarez INNER JOIN    dbo.Table_AR_M_Avarez_Formul ON dbo.Table_AR_M_Avarez_nahvemohasebe.CodeAvarez = dbo.Table_AR_M_Avarez_Formul.CodeAvarez AND   dbo.Table_AR_M_Avarez_nahvemohasebe.code_dy = dbo.Table_AR_M_Avarez_Formul.code_dy AND dbo.Table_AR_M_Avarez_nahvemohasebe.Id = dbo.Table_AR_M_Avarez_Formul.CodeAvarezNahve ");
        }

        /// <summary>
        /// Under Mono a modal window disables every form the program has opened, hidden ones too,
        /// while it is shown: the windows an earlier opening of this one showed are enabled again.
        /// </summary>
        private void Frm_main1_VisibleChanged(object sender, EventArgs e)
        {
            if (Visible)
                foreach (Form f in Application.OpenForms)
                    if (!f.Visible) f.Enabled = true;
        }

        private void buttonCommand57_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_AR_MohasebeFardi.Text)))
            {
                Classfrm.SFrm_AR_MohasebeFardi.Reset();
            }
            AddNewTab(Classfrm.SFrm_AR_MohasebeFardi);
        }

        /// <summary>
        /// Copies the current context into calriro.set_data and shows the shared bank form modally.
        /// Unlike buttonCommand29_Click, it passes IdSalmali straight to Convert.ToInt32.
        /// </summary>
        private void buttonCommand58_Click(object sender, CommandEventArgs e)

        {
            calriro.set_data.code_a = ClsFunction.code_a;
            calriro.set_data.code_sh = ClsFunction.code_sh;
            calriro.set_data.code_b = ClsFunction.code_b;
            calriro.set_data.code_da = ClsFunction.code_da;
            calriro.set_data.code_dy = ClsFunction.code_dya;
            calriro.set_data.id_salmali = Convert.ToInt32(ClsFunction.IdSalmali);
            Classfrm.SForm_Tarif_Bank.ShowDialog();
        }

        /// <summary>
        /// SFrm_parvaneForm, SFrm_parvaneForm2 and SFrm_parvaneForm3 get Noe 0, 1 and 2 and
        /// distinct titles in their handlers, so each opens in its own page.
        /// </summary>
        private void buttonCommand59_Click(object sender, CommandEventArgs e)
        {
            Classfrm.SFrm_parvaneForm.Noe = 0;
            Classfrm.SFrm_parvaneForm.Text = "فرم های صدور پروانه";
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_parvaneForm.Text)))
            {
                Classfrm.SFrm_parvaneForm.Reset();
            }
            AddNewTab(Classfrm.SFrm_parvaneForm);
        }

        private void ribbonGroup50_Click(object sender, CommandEventArgs e)
        {

        }

        private void buttonCommand60_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_parvanegozaresh.Text)))
            {
                Classfrm.SFrm_parvanegozaresh.Reset();
            }
            AddNewTab(Classfrm.SFrm_parvanegozaresh);
        }

        private void buttonCommand61_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_parvanegozareshAshgas.Text)))
            {
                Classfrm.SFrm_parvanegozareshAshgas.Reset();
            }
            AddNewTab(Classfrm.SFrm_parvanegozareshAshgas);
        }

        /// <summary>
        /// Every click replaces Classfrm.SForm_ER_Proje with a new Form_ER_Proje. If a page with
        /// its title is already open, AddNewTab only selects that page, and the new instance is
        /// never shown.
        /// </summary>
        private void buttonCommand62_Click(object sender, CommandEventArgs e)
        {
            Classfrm.SForm_ER_Proje = new Form_ER_Proje();
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SForm_ER_Proje.Text)))
            {
                Classfrm.SForm_ER_Proje.Reset();
            }
            AddNewTab(Classfrm.SForm_ER_Proje);
        }

        private void buttonCommand63_Click(object sender, CommandEventArgs e)
        {
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SForm_MS_Jalase.Text)))
            {
                Classfrm.SForm_MS_Jalase.Reset();
            }
            AddNewTab(Classfrm.SForm_MS_Jalase);
        }

        /// <summary>
        /// Wired to buttonCommand66. Shows a new form modally with Id cleared, outside the tab
        /// strip.
        /// </summary>
        private void buttonCommand64_Click(object sender, CommandEventArgs e)
        {
            Form_MS_Mosavabe A = new Form_MS_Mosavabe();
            A.Id.Text = "";
            A.ShowDialog();
        }

        /// <summary>
        /// Wired to buttonCommand67. BtnEsho is set to false on every click, whether or not the
        /// form is already open.
        /// </summary>
        private void buttonCommand65_Click(object sender, CommandEventArgs e)
        {
            Classfrm.SForm_MS_Ashgas.BtnEsho = false;
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SForm_MS_Ashgas.Text)))
            {
                Classfrm.SForm_MS_Ashgas.Reset();
            }
            AddNewTab(Classfrm.SForm_MS_Ashgas);
        }

        private void buttonCommand64_Click_1(object sender, CommandEventArgs e)
        {
            Classfrm.SFrm_parvaneForm2.Noe = 1;
            Classfrm.SFrm_parvaneForm2.Text = "فرم های خارج از حریم";
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_parvaneForm2.Text)))
            {
                Classfrm.SFrm_parvaneForm2.Reset();
            }
            AddNewTab(Classfrm.SFrm_parvaneForm2);
        }

        private void buttonCommand65_Click_1(object sender, CommandEventArgs e)
        {
            Classfrm.SFrm_parvaneForm3.Noe = 2;
            Classfrm.SFrm_parvaneForm3.Text = "فرم های اخطاریه";
            if (!Articles.Any(Article => Article.FormTitle.Contains(Classfrm.SFrm_parvaneForm3.Text)))
            {
                Classfrm.SFrm_parvaneForm3.Reset();
            }
            AddNewTab(Classfrm.SFrm_parvaneForm3);
        }

        private void ribbon1_CommandClick(object sender, CommandEventArgs e)
        {

        }

        /// <summary>
        /// Same context copy as buttonCommand29_Click, but Tag is 1 while the dialog is open and is
        /// set to 0 once ShowDialog returns.
        /// </summary>
        private void buttonCommand68_Click(object sender, CommandEventArgs e)
        {
            calriro.Form_Tanzimat1 A = new calriro.Form_Tanzimat1();
            calriro.set_data.id_salmali = Convert.ToInt32(ClsFunction.IdSalmali.ToString());
            calriro.set_data.code_b = ClsFunction.code_b;
            calriro.set_data.code_a = ClsFunction.code_a;
            calriro.set_data.code_da = ClsFunction.code_da;
            calriro.set_data.code_dy = ClsFunction.code_dya;
            calriro.set_data.code_sh = ClsFunction.code_sh;
            A.Tag = 1;
            A.ShowDialog();
            A.Tag = 0;

        }

        /// <summary>
        /// Its button, buttonCommand69, is hidden by Form_main1_Load unless IdKarbar is "110".
        /// </summary>
        private void buttonCommand69_Click(object sender, CommandEventArgs e)
        {
            Bravara.Form_Deh.Setting frm = new Bravara.Form_Deh.Setting();
            frm.Tag = -2;
            frm.ShowDialog();
        }
    }
}
