/*
 * Guards the closing of the form against unsaved or unregistered entries on whichever tab of
 * tabControl2 is selected, then clears the Dg grid filters and hides the form instead of letting
 * it close. For tab indexes 0 to 21, the handler runs two checks. Each check reads that tab's own
 * TId and TNameShakhash controls together with the SaveButton and EditButton that all tabs share.
 * An enabled ID field with a non-blank name while SaveButton is enabled brings up a Yes/No
 * question, and only Yes lets the close go on. A disabled ID field while EditButton is disabled
 * shows an error and always blocks the close. Any check that cancels returns at once, so the
 * filter reset, dgcount and Reset1 run only when every check has passed.
 */
using System;
using System.Windows.Forms;
using Microsoft.Win32;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using FarsiMessageBox;
using System.Media;
using Application = System.Windows.Forms.Application;
namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
  
        /// <summary>
        /// Handles FormClosing. Every decision reads only the Enabled flags and Text of controls,
        /// and the checks change none of them. Each tab has a pair of checks, and the two are
        /// mutually exclusive because one needs its TId enabled and the other needs it disabled.
        /// </summary>
        private void Form_ER_Adavat_FormClosing(object sender, FormClosingEventArgs e)
        {
            // Tab index 0 uses the unsuffixed TId and TNameShakhash. Every later index N uses
            // controls suffixed N+1, so index 3 checks TId4 and TNameShakhash4. Trim makes a name
            // of only spaces count as blank, so no question is shown for it.
            if (this.tabControl2.SelectedTabIndex == 0 && this.TId.Enabled == true && SaveButton.Enabled == true && TNameShakhash.Text.Trim() != "")
            {
                // The question has Yes and No buttons, with the first as default and right-aligned
                // text. MsgBox is not shown here, so what it does with the extra caption strings
                // is not stated.
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                // Any result other than Yes keeps the form open. On Yes, control falls through:
                // the next check for this tab needs TId disabled, and the checks for other indexes
                // do not match, so control reaches the filter reset.
                if (result != DialogResult.Yes)
                {
                    // Setting Cancel is what keeps the form open. Returning without it would let
                    // the close continue.
                    e.Cancel = true;
                    // Returning here skips the filter reset, dgcount and Reset1, so a form kept
                    // open keeps its filters and state.
                    return;
                }
            }
            // This check has no question. When both TId and EditButton are disabled, the close is
            // refused and the user has no way to override it from this dialog.
            if (this.tabControl2.SelectedTabIndex == 0 && this.TId.Enabled == false && this.EditButton.Enabled == false)
            {
                // The error text joins a fixed phrase with the trimmed ID. An empty TId gives the
                // phrase with nothing between its spaces. Only OK is offered, and the result is
                // not read.
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                // Cancel is set without regard to the answer, unlike the question branch above.
                e.Cancel = true;
                return;

            }
            // Tab index 1 runs the same question check with TId2 and TNameShakhash2. SaveButton is
            // the same shared control read by every tab's check.
            if (this.tabControl2.SelectedTabIndex == 1 && this.TId2.Enabled == true && SaveButton.Enabled == true && TNameShakhash2.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 1 runs the error check with TId2. EditButton is shared, just as in the
            // index 0 check.
            if (this.tabControl2.SelectedTabIndex == 1 && this.TId2.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId2.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 2 runs the question check with TId3 and TNameShakhash3.
            if (this.tabControl2.SelectedTabIndex == 2 && this.TId3.Enabled == true && SaveButton.Enabled == true && TNameShakhash3.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 2 runs the error check, showing the trimmed TId3 text.
            if (this.tabControl2.SelectedTabIndex == 2 && this.TId3.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId3.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 3 runs the question check with TId4 and TNameShakhash4, following the
            // offset of one described for index 0.
            if (this.tabControl2.SelectedTabIndex == 3 && this.TId4.Enabled == true && SaveButton.Enabled == true && TNameShakhash4.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 3 runs the error check with TId4.
            if (this.tabControl2.SelectedTabIndex == 3 && this.TId4.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId4.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 4 runs the question check with TId5 and TNameShakhash5.
            if (this.tabControl2.SelectedTabIndex == 4 && this.TId5.Enabled == true && SaveButton.Enabled == true && TNameShakhash5.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 4 runs the error check with TId5.
            if (this.tabControl2.SelectedTabIndex == 4 && this.TId5.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId5.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 5 runs the question check with TId6 and TNameShakhash6.
            if (this.tabControl2.SelectedTabIndex == 5 && this.TId6.Enabled == true && SaveButton.Enabled == true && TNameShakhash6.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 5 runs the error check with TId6.
            if (this.tabControl2.SelectedTabIndex == 5 && this.TId6.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId6.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 6 runs the question check with TId7 and TNameShakhash7.
            if (this.tabControl2.SelectedTabIndex == 6 && this.TId7.Enabled == true && SaveButton.Enabled == true && TNameShakhash7.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 6 runs the error check with TId7.
            if (this.tabControl2.SelectedTabIndex == 6 && this.TId7.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId7.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 7 runs the question check with TId8 and TNameShakhash8.
            if (this.tabControl2.SelectedTabIndex == 7 && this.TId8.Enabled == true && SaveButton.Enabled == true && TNameShakhash8.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 7 runs the error check with TId8.
            if (this.tabControl2.SelectedTabIndex == 7 && this.TId8.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId8.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 8 runs the question check with TId9 and TNameShakhash9.
            if (this.tabControl2.SelectedTabIndex == 8 && this.TId9.Enabled == true && SaveButton.Enabled == true && TNameShakhash9.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 8 runs the error check with TId9.
            if (this.tabControl2.SelectedTabIndex == 8 && this.TId9.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId9.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 9 runs the question check with TId10 and TNameShakhash10.
            if (this.tabControl2.SelectedTabIndex == 9 && this.TId10.Enabled == true && SaveButton.Enabled == true && TNameShakhash10.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 9 runs the error check with TId10.
            if (this.tabControl2.SelectedTabIndex == 9 && this.TId10.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId10.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 10 runs the question check with TId11 and TNameShakhash11.
            if (this.tabControl2.SelectedTabIndex == 10 && this.TId11.Enabled == true && SaveButton.Enabled == true && TNameShakhash11.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 10 runs the error check with TId11.
            if (this.tabControl2.SelectedTabIndex == 10 && this.TId11.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId11.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 11 runs the question check with TId12 and TNameShakhash12.
            if (this.tabControl2.SelectedTabIndex == 11 && this.TId12.Enabled == true && SaveButton.Enabled == true && TNameShakhash12.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 11 runs the error check with TId12.
            if (this.tabControl2.SelectedTabIndex == 11 && this.TId12.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId12.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 12 runs the question check with TId13 and TNameShakhash13.
            if (this.tabControl2.SelectedTabIndex == 12 && this.TId13.Enabled == true && SaveButton.Enabled == true && TNameShakhash13.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 12 runs the error check with TId13.
            if (this.tabControl2.SelectedTabIndex == 12 && this.TId13.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId13.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 13 runs the question check with TId14 and TNameShakhash14.
            if (this.tabControl2.SelectedTabIndex == 13 && this.TId14.Enabled == true && SaveButton.Enabled == true && TNameShakhash14.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 13 runs the error check with TId14.
            if (this.tabControl2.SelectedTabIndex == 13 && this.TId14.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId14.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 14 runs the question check with TId15 and TNameShakhash15.
            if (this.tabControl2.SelectedTabIndex == 14 && this.TId15.Enabled == true && SaveButton.Enabled == true && TNameShakhash15.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 14 runs the error check with TId15.
            if (this.tabControl2.SelectedTabIndex == 14 && this.TId15.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId15.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 15 runs the question check with TId16 and TNameShakhash16.
            if (this.tabControl2.SelectedTabIndex == 15 && this.TId16.Enabled == true && SaveButton.Enabled == true && TNameShakhash16.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 15 runs the error check with TId16.
            if (this.tabControl2.SelectedTabIndex == 15 && this.TId16.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId16.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 16 runs the question check with TId17 and TNameShakhash17.
            if (this.tabControl2.SelectedTabIndex == 16 && this.TId17.Enabled == true && SaveButton.Enabled == true && TNameShakhash17.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 16 runs the error check with TId17.
            if (this.tabControl2.SelectedTabIndex == 16 && this.TId17.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId17.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 17 runs the question check with TId18 and TNameShakhash18.
            if (this.tabControl2.SelectedTabIndex == 17 && this.TId18.Enabled == true && SaveButton.Enabled == true && TNameShakhash18.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 17 runs the error check with TId18.
            if (this.tabControl2.SelectedTabIndex == 17 && this.TId18.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId18.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 18 runs the question check with TId19 and TNameShakhash19.
            if (this.tabControl2.SelectedTabIndex == 18 && this.TId19.Enabled == true && SaveButton.Enabled == true && TNameShakhash19.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 18 runs the error check with TId19.
            if (this.tabControl2.SelectedTabIndex == 18 && this.TId19.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId19.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 19 runs the question check with TId20 and TNameShakhash20.
            if (this.tabControl2.SelectedTabIndex == 19 && this.TId20.Enabled == true && SaveButton.Enabled == true && TNameShakhash20.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 19 runs the error check with TId20.
            if (this.tabControl2.SelectedTabIndex == 19 && this.TId20.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId20.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 20 runs the question check with TId21 and TNameShakhash21.
            if (this.tabControl2.SelectedTabIndex == 20 && this.TId21.Enabled == true && SaveButton.Enabled == true && TNameShakhash21.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // Tab index 20 runs the error check with TId21.
            if (this.tabControl2.SelectedTabIndex == 20 && this.TId21.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId21.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }
            // Tab index 21 is the last index checked, using TId22 and TNameShakhash22. A selected
            // index above 21, or no selection, matches no check and goes straight to the reset
            // below.
            if (this.tabControl2.SelectedTabIndex == 21 && this.TId22.Enabled == true && SaveButton.Enabled == true && TNameShakhash22.Text.Trim() != "")
            {
                DialogResult result = MsgBox.ShowMessage(MessegeBoxValue.None, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (result != DialogResult.Yes)
                {
                    e.Cancel = true;
                    return;
                }
            }
            // The final error check uses TId22. Past this point the close has been allowed by
            // every check that applied.
            if (this.tabControl2.SelectedTabIndex == 21 && this.TId22.Enabled == false && this.EditButton.Enabled == false)
            {
                MsgBox.ShowMessage(MessegeBoxValue.None, "کد " + this.TId22.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                e.Cancel = true;
                return;

            }

         
            // Any exception in the filter reset is swallowed by the empty catch. If the loop
            // throws partway, the cells before the failing index stay cleared and the
            // FilterCondition assignment is skipped, but the close still goes on.
            try
            {
                // With no braces, the loop body is only the next statement. It expects FilterRow
                // to have a cell for each RootTable column index. With 5 columns, for example, it
                // nulls cells 0 to 4.
                for (int i = 0; i < Dg.RootTable.Columns.Count; i++)

                    Dg.FilterRow.Cells[i].Value = null;
                // Both the typed filter-row values and the table's FilterCondition are cleared, so
                // neither carries over when this form instance is shown again.
                Dg.RootTable.FilterCondition = null;

            }
            catch { }
            // dgcount is reset only on this path, so a cancelled close leaves its value as it was.
            dgcount = 0;

            // Reset1 runs after the filters are cleared and before the close decision. It
            // therefore runs both when the form is about to be hidden and when it really closes
            // for another reason.
            Reset1();
            // A close asked for by the user is cancelled even when nothing is unsaved. The form object
            // and its controls therefore survive, and the same instance can be shown again. Any
            // other CloseReason, such as shutdown or application exit, lets the form close.
            e.Cancel = e.CloseReason == CloseReason.UserClosing;

            // Hide only makes the form invisible. Because Cancel stays true, the close ends here
            // and the form is not closed.
            if (e.Cancel)
                this.Hide();
 
        }
    }
}
