/*
 * Handles editing on this form. Double-clicking a row in Dg stores the row's code in CodeList and
 * matches the trimmed text of its second cell against a fixed set of type names, then shows one
 * tab page, hides the others, sets tab1.SelectedTabIndex and calls a matching Reset method.
 * EditButton_Click later reads that same SelectedTabIndex to choose one Edit method per tab, so
 * the index chosen in the double-click handler decides which Edit routine runs. TId_TextChanged
 * looks up Table_ER_ZarayebList by the typed Id and switches the form between an
 * edit-an-existing-record state and a new-record state. The Edit methods shown each may refuse via
 * a settings flag and a usage query, then ask for confirmation, then unlock their tab's fields and
 * buttons.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using Fensaro;
using DevComponents.DotNetBar;
namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : System.Windows.Forms.Form
    {
        #region Define
        #endregion
        #region Event
        //***************Edit
        private void Dg_DoubleClick(object sender, EventArgs e)
        {

            // The whole handler sits in a try with an empty catch. If there is no current row, a
            // cell value is null, or cell 0 is not a number, the handler stops at that point
            // without a message, and any tab changes already made stay as they are.
            try
            {
                // The row's first cell is read as text and parsed to an int, so a cell holding
                // "12" gives CodeList 12. CodeList is form-level state that the Reset and Edit
                // methods can read after this handler returns.
                CodeList = Convert.ToInt32(Dg.CurrentRow.Cells[0].Value.ToString());
                // The type comparisons are separate ifs rather than else-ifs. The matched strings
                // are all different, so at most one branch runs per double-click. The cell text is
                // trimmed first, so leading or trailing spaces in the stored type name do not stop
                // a match.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "حصار کشی")
                {
                    // Each branch makes exactly one detail page visible and sets the rest to
                    // hidden, so only the page for the clicked type can be reached. Index 1 set
                    // below is routed by EditButton_Click to EditZarib.
                    tabItem5.Visible = true;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem19.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    // The tab is selected before the Reset call, so the reset runs with the
                    // matching page already active.
                    tab1.SelectedTabIndex = 1;
                    ResetDaftarche();

                }
                // This type has two layouts, chosen by the first two characters of
                // ClsFunction.code_dy. That prefix is read with Substring(0, 2), so code_dy must
                // be at least two characters long. If it is shorter, the call throws and the
                // handler exits through the catch.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "عوارض صدور پروانه ساختمان")
                {
                    tabItem5.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem19.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    // With prefix "26" the tabItem32 page at index 15 is used, which
                    // EditButton_Click sends to EditZaribparvaneQ. Any other prefix uses tabItem4
                    // at index 2, which goes to EditZaribparvane. Each layout has its own Reset
                    // method.
                    if (ClsFunction.code_dy.Substring(0,2) == "26")
                    {
                        tabItem32.Visible = true;
                        tabItem4.Visible = false;
                        tab1.SelectedTabIndex = 15;
                        ResetDarsadParvaneQ();
                    }
                    else
                    {
                        tabItem4.Visible = true;
                        tabItem32.Visible = false;
                        tab1.SelectedTabIndex = 2;
                        ResetDarsadParvane();
                    }
                    

                }
                // Index 3 is selected here, which EditButton_Click routes to EditZaribAtatash.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "عوارض آتش نشانی")
                {
                    tabItem8.Visible = true;
                    tabItem5.Visible = false;
                    tabItem4.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem19.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    // Selecting the tab and then resetting leaves the page showing its initial
                    // state for the new CodeList.
                    tab1.SelectedTabIndex = 3;
                    ResetDarsadAtash();

                }
                // Index 4 is selected here, which EditButton_Click routes to EditZaribPa.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "کارمزد پروانه المثنی")
                {
                    tabItem10.Visible = true;
                    tabItem4.Visible = false;
                    tabItem5.Visible = false;
                    tabItem8.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem19.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    tab1.SelectedTabIndex = 4;
                    ResetPalmosana();

                }
                // Index 5 is selected here, which EditButton_Click routes to EditZaribTa.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "تغییر کاربری اراضی")
                {
                    tabItem12.Visible = true;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem5.Visible = false;
                    tabItem10.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem19.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    tab1.SelectedTabIndex = 5;
                    ResetTA();

                }
                // Index 6 is selected here, which EditButton_Click routes to EditZaribFh.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "مبالغ فعالیت و حرفه")
                {
                    tabItem13.Visible = true;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem5.Visible = false;
                    tabItem12.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem19.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    tab1.SelectedTabIndex = 6;
                    ResetFH();

                }
                // Index 7 is selected here, which EditButton_Click routes to EditZaribTablo.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "ضریب تابلوهای تبلیغاتی")
                {
                    tabItem16.Visible = true;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem5.Visible = false;
                    tabItem13.Visible = false;
                    tabItem18.Visible = false;
                    tabItem19.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    tab1.SelectedTabIndex = 7;
                    ResetTablo();

                }
                // Index 8 is selected here, which EditButton_Click routes to EditZaribKm.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "کرایه ماشین آلات")
                {
                    tabItem18.Visible = true;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem5.Visible = false;
                    tabItem16.Visible = false;
                    tabItem19.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    tab1.SelectedTabIndex = 8;
                    ResetKM();

                }
                // Index 9 is selected here, which EditButton_Click routes to EditZaribJt.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "جریمه تخلیه نخاله")
                {
                    tabItem19.Visible = true;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem5.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    tab1.SelectedTabIndex = 9;
                    ResetJT();

                }
                // This type has two layouts, chosen by the code_dy prefix inside the branch. The
                // common hide list comes first and the page that the prefix picks is then made
                // visible.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "قطع درختان")
                {
                    tabItem19.Visible = false;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem5.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;

                    // With prefix "04" the tabItem36 page at index 17 is shown, its caption is set
                    // to the type name, and EditButton_Click later calls EditGDrakht_Or. Any other
                    // prefix shows tabItem22 at index 10, which leads to EditGDrakht.
                    if (ClsFunction.code_dy.Substring(0, 2) == "04")
                    {
                        tabItem36.Visible = true;
                        tab1.SelectedTabIndex = 17;
                        tabItem36.Text = "قطع درختان";
                        ResetGDrOR();
                    }
                    else
                    {
                        tabItem22.Visible = true;
                        tab1.SelectedTabIndex = 10;
                        ResetGDr();
                    }

                }
                // Index 11 is selected here, which EditButton_Click routes to EditZaribTafkikArse.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "تفکیک عرصه")
                {
                    tabItem19.Visible = false;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem5.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = true;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    tab1.SelectedTabIndex = 11;
                    ResetTafArse();

                }
                // Index 12 is selected here, which EditButton_Click routes to EditZaribHafari.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "حفاری")
                {
                    tabItem19.Visible = false;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem5.Visible = false;
                    tabItem24.Visible = true;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    tab1.SelectedTabIndex = 12;
                    ResetHafari();

                }
                // Index 13 is selected here, which EditButton_Click routes to EditMasagelFasli.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "عوارض فعالیت های فصلی و دائم")
                {
                    tabItem19.Visible = false;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem5.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = true;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    tab1.SelectedTabIndex = 13;
                    ResetMashgalF();

                }
                // Index 14 is selected here, which EditButton_Click routes to EditZaribElag.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "عوارض الحاق به محدوده روستا")
                {
                    tabItem19.Visible = false;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem5.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = true;
                    tabItem32.Visible = false;
                    tabItem34.Visible = false;
                    tabItem36.Visible = false;
                    tab1.SelectedTabIndex = 14;
                    ResetElhag();

                }
                // This branch and the three after it all share one page, tabItem34 at index 16,
                // all call ResetZaraibOR, and all lead to EditZaribOR. Only the page caption tells
                // them apart.
                if(Dg.CurrentRow.Cells[1].Value.ToString().Trim()== "عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی")
                {
                    tabItem19.Visible = false;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem5.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = true;
                    tabItem36.Visible = false;
                    // The caption is set to the exact type string just matched, so the shared page
                    // shows which of the four types is being worked on.
                    tabItem34.Text = "عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی";
                    tab1.SelectedTabIndex =16;
                    ResetZaraibOR();

                }
                // This is the second type that shares tabItem34 and index 16. Only the caption
                // text differs from the branch above.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی")
                {
                    tabItem19.Visible = false;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem5.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = true;
                    tabItem36.Visible = false;
                    tabItem34.Text = "عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی";
                    tab1.SelectedTabIndex = 16;
                    ResetZaraibOR();

                }
                // This is the third type that shares tabItem34. The caption is again set from the
                // matched string before ResetZaraibOR runs.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "عوارض مستحدثات واقع در محوطه املاک (آلاچیق، پارکینگ مسقف، استخر)")
                {
                    tabItem19.Visible = false;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem5.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = true;
                    tabItem36.Visible = false;
                    tabItem34.Text = "عوارض مستحدثات واقع در محوطه املاک (آلاچیق، پارکینگ مسقف، استخر)";
                    tab1.SelectedTabIndex = 16;
                    ResetZaraibOR();

                }
                // This is the fourth type that shares tabItem34. Like the other three, it ends at
                // index 16 and EditZaribOR.
                if (Dg.CurrentRow.Cells[1].Value.ToString().Trim() == "عوارض صدور مجوز احداث و نصب تاسیسات روستایی ( دکلها ، تجهیزات و آنتن های مخابراتی ، ترانسفورماتور ها و نظائر آنها )")
                {
                    tabItem19.Visible = false;
                    tabItem4.Visible = false;
                    tabItem8.Visible = false;
                    tabItem10.Visible = false;
                    tabItem12.Visible = false;
                    tabItem13.Visible = false;
                    tabItem16.Visible = false;
                    tabItem18.Visible = false;
                    tabItem5.Visible = false;
                    tabItem24.Visible = false;
                    tabItem23.Visible = false;
                    tabItem22.Visible = false;
                    tabItem28.Visible = false;
                    tabItem29.Visible = false;
                    tabItem32.Visible = false;
                    tabItem34.Visible = true;
                    tabItem36.Visible = false;
                    tabItem34.Text = "عوارض صدور مجوز احداث و نصب تاسیسات روستایی ( دکلها ، تجهیزات و آنتن های مخابراتی ، ترانسفورماتور ها و نظائر آنها )";
                    tab1.SelectedTabIndex = 16;
                    ResetZaraibOR();

                }

            }
            catch { }

        }
        //********Text chage
        private void TId_TextChanged(object sender, EventArgs e)
        {

            // The query runs again on every text change of TId. Single quotes in the typed Id are
            // doubled so they stay inside the SQL string literal; for example, a'b is sent as
            // a''b. The result is kept in the field dtr, which other code on the form can read.
            dtr= ClsFunction.FunQry(false, "select * from Table_ER_ZarayebList where  Id='" + TId.Text.Trim().Replace("'", "''") +"' ");
           // A found Id puts the form into the existing-record state. Name and description are
           // filled in and locked, Save is disabled and Edit is enabled, so this record can only
           // change through the edit path.
           if(dtr.Rows.Count>0)
           {
               TName.Text = dtr.Rows[0]["Name"].ToString();
               TSharh.Text= dtr.Rows[0]["Sharh"].ToString();
               TId.Enabled = true;
               TName.Enabled = false;
               TSharh.Enabled = false ;
               SaveButton.Enabled = false;
               EditButton.Enabled = true;
               // With code_dy prefix "04", the stored Noe value is mapped to a Co1 position
               // through a fixed table: 14→6, 15→7, 16→8, 17→9, 0→0, 1→1, 5→2, 6→3, 7→4, 10→5,
               // 9→10. A Noe outside this table leaves Co1 on whatever it showed before. A Noe
               // that is not numeric throws from Convert.ToInt16, and this handler has no catch.
               if (ClsFunction.code_dy.Substring(0, 2) == "04")
               {
                   if (Convert.ToInt16(dtr.Rows[0]["Noe"].ToString()) == 14) Co1.SelectedIndex = 6;
                   else if (Convert.ToInt16(dtr.Rows[0]["Noe"].ToString()) == 15) Co1.SelectedIndex = 7;
                   else if (Convert.ToInt16(dtr.Rows[0]["Noe"].ToString()) == 16) Co1.SelectedIndex = 8;
                   else if (Convert.ToInt16(dtr.Rows[0]["Noe"].ToString()) == 17) Co1.SelectedIndex = 9;
                   else if (Convert.ToInt16(dtr.Rows[0]["Noe"].ToString()) == 0) Co1.SelectedIndex = 0;
                   else if (Convert.ToInt16(dtr.Rows[0]["Noe"].ToString()) == 1) Co1.SelectedIndex = 1;
                   else if (Convert.ToInt16(dtr.Rows[0]["Noe"].ToString()) == 5) Co1.SelectedIndex = 2;
                   else if (Convert.ToInt16(dtr.Rows[0]["Noe"].ToString()) == 6) Co1.SelectedIndex = 3;
                   else if (Convert.ToInt16(dtr.Rows[0]["Noe"].ToString()) == 7) Co1.SelectedIndex = 4;
                   else if (Convert.ToInt16(dtr.Rows[0]["Noe"].ToString()) == 10) Co1.SelectedIndex = 5;
                   else if (Convert.ToInt16(dtr.Rows[0]["Noe"].ToString()) == 9) Co1.SelectedIndex = 10;
               }
               else
               {
                   // For other prefixes Noe is used directly as the list position, so Noe 3
                   // selects item 3. This needs the Co1 items to be in the same order as the Noe
                   // values.
                   Co1.SelectedIndex = Convert.ToInt16(dtr.Rows[0]["Noe"].ToString());
               }
               // The type selector is locked for an existing record, so editing cannot change its
               // Noe.
               Co1.Enabled = false;
           }
           // This branch is the exact complement of the one above, so one of the two always runs.
           // An unknown Id resets Co1 to item 0, clears and unlocks the name and description
           // fields, and enables only Save.
           if (dtr.Rows.Count < 1)
           {
               Co1.Enabled = true;
               Co1.SelectedIndex = 0;
               TId.Enabled = true;
               TName.Text = ""; ;
               TSharh.Text= "";
               TName.Enabled = true;
               TSharh.Enabled = true;
               SaveButton.Enabled = true;
               EditButton.Enabled = false;
           }

        }
        //******Edit Button
        private void EditButton_Click(object sender, EventArgs e)
        {
            // EditButton_Click routes by the tab index that the double-click handler chose. Index
            // 0 goes to EditList, and 1 through 17 each go to one Edit method. An index outside
            // 0–17 calls nothing. Adding a tab means extending both this table and the
            // double-click branches.
            if (tab1.SelectedTabIndex == 0) EditList();
            if (tab1.SelectedTabIndex == 1) EditZarib();
            if (tab1.SelectedTabIndex == 2) EditZaribparvane();
            if (tab1.SelectedTabIndex == 3) EditZaribAtatash();
            if (tab1.SelectedTabIndex == 4) EditZaribPa();
            if (tab1.SelectedTabIndex == 5) EditZaribTa();
            if (tab1.SelectedTabIndex == 6) EditZaribFh();
            if (tab1.SelectedTabIndex == 7) EditZaribTablo();
            if (tab1.SelectedTabIndex == 8) EditZaribKm();
            if (tab1.SelectedTabIndex == 9) EditZaribJt();
            if (tab1.SelectedTabIndex == 10) EditGDrakht();
            if (tab1.SelectedTabIndex == 11) EditZaribTafkikArse();
            if (tab1.SelectedTabIndex == 12) EditZaribHafari();
            if (tab1.SelectedTabIndex == 13) EditMasagelFasli();
            if (tab1.SelectedTabIndex == 14) EditZaribElag();
            if (tab1.SelectedTabIndex == 15) EditZaribparvaneQ();
            if (tab1.SelectedTabIndex == 16) EditZaribOR();
            if (tab1.SelectedTabIndex == 17) EditGDrakht_Or();
        }
        #endregion
        #region Function
        //***********************
        public void EditMasagelFasli()
        {
            // Like the two Edit methods after it, this runs only through EditButton_Click at tab
            // index 13.
            DataTable dt = new DataTable();
            // The lock check applies only when the code_dy prefix is "04"; other prefixes go
            // straight to the confirmation prompt. Editing is refused only when both conditions
            // hold: the setting flag reads "False", and this code_dy already has a calculation row
            // with this Noe inside the current year.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dt1 = new DataTable();
                DataTable dt2 = new DataTable();
                // Table_Setting must return at least one row, because the flag is read from row 0,
                // column 0. An empty result makes Rows[0] throw.
                dt1 = ClsFunction.FunQry( false,  " SELECT ZaribFlag From Table_Setting  ");
                // The year is the first four characters of Fensaro.set_data.date_roze. TDate2 is
                // compared against that year followed by /01/01 and by /12/30, which needs TDate2
                // to be stored in the same year/month/day text layout. Noe '10' limits the check
                // to this tab's kind of record.
                dt2 = ClsFunction.FunQry(false, "  select  Id  from Table_AR_MohasebeFardiParvane  where code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'  and  Noe='10'  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'");
                // The flag is compared by its text form, so a boolean false column read as "False"
                // turns the lock on. Any other value, including "True", lets editing go ahead even
                // if the year already has usage rows.
                if (dt1.Rows[0][0].ToString() == "False")
                {
                    // Only the presence of rows matters. A single matching calculation row in the
                    // year is enough to block the edit.
                    if (dt2.Rows.Count != 0)
                    {
                        // Returning after the error message skips the confirmation prompt, so no
                        // control changes state.
                        FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
            }
            // Declining the prompt only moves focus to the from-date field, and every field stays
            // locked.
            DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (result != DialogResult.Yes) TDateAs13.Focus();
            else
            {


                // Once confirmed, New and Edit are disabled and Save and Delete are enabled, so
                // the next action must finish or remove this record. Dg13 is disabled so the
                // selected row cannot change during the edit.
                NewButton.Enabled = false;
                SaveButton.Enabled = true;
                DeleteButton.Enabled = true;
                EditButton.Enabled = false;
                Dg13.Enabled = false;
                // Hiding tab 0 keeps the user on this detail page while the edit is open, so
                // EditButton_Click and the save logic keep seeing the same tab index.
                tab1.Tabs[0].Visible = false;
                // Under prefix "04" the date range stays locked and only the factor and
                // description can change. Other prefixes may also change both dates.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    TDateTa13.Enabled = false;
                    TDateAs13.Enabled = false;
                }
                else
                {
                    TDateTa13.Enabled = true;
                    TDateAs13.Enabled = true;
                }
                TZarib13.Enabled = true;
                TSharh13.Enabled = true;
                // Focus goes to the to-date field even when it was just disabled under prefix
                // "04".
                TDateTa13.Focus();
            }
        }
        //***************ویرایش
        public void EditZaribElag()
        {
            // This is reached from EditButton_Click at tab index 14. It follows the same
            // lock-check, confirm and unlock sequence as EditMasagelFasli, applied to the controls
            // suffixed 14.
            DataTable dt = new DataTable();
            // The lock check runs only for prefix "04". When the flag reads "False", any row in
            // the current year with Noe '7' for this code_dy blocks the edit.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dt1 = new DataTable();
                DataTable dt2 = new DataTable();
                dt1 = ClsFunction.FunQry(false,  " SELECT ZaribFlag From Table_Setting  ");
                // The year bounds come from the first four characters of date_roze, as in the
                // check above, and the query filters on Noe '7'.
                dt2 = ClsFunction.FunQry(false,  "  select  Id  from Table_AR_MohasebeFardiParvane  where code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'  and  Noe='7' and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'");
                if (dt1.Rows[0][0].ToString() == "False")
                {
                    if (dt2.Rows.Count != 0)
                    {
                        // After the error the method returns early, so Dg14 and the fields stay
                        // locked.
                        FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
            }
            DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            // If the user cancels, focus moves to TDateTa14 and nothing is unlocked.
            if (result != DialogResult.Yes) TDateTa14.Focus();
            else
            {


                // The buttons switch into editing state and Dg14 is disabled, so the row being
                // edited cannot change until the edit ends.
                NewButton.Enabled = false;
                SaveButton.Enabled = true;
                DeleteButton.Enabled = true;
                EditButton.Enabled = false;
                Dg14.Enabled = false;
                // Hiding tab 0 keeps the edit on this page so the tab index stays 14.
                tab1.Tabs[0].Visible = false;
                // Under prefix "04" the date range is fixed. Elsewhere both dates become editable.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    TDateTa14.Enabled = false;
                    TDateAs14.Enabled = false;
                }
                else
                {
                    TDateTa14.Enabled = true;
                    TDateAs14.Enabled = true;
                }

                // Besides the factor and description, this tab also unlocks the from and to values
                // of TMetraShAs14 and TMetraShTa14, so the whole range row can be changed.
                Tzarib14.Enabled = true;
                TSharh14.Enabled = true;
                TMetraShAs14.Enabled = true;
                TMetraShTa14.Enabled = true;
                TDateTa14.Focus();
            }
        }
        //*********************
        public void EditGDrakht()
        {

            // This is reached from EditButton_Click at tab index 10, which the double-click
            // handler selects only when the code_dy prefix is not "04". It follows the same
            // lock-check, confirm and unlock sequence on the A1 controls and DgGateD.
            DataTable dt = new DataTable();
            // The lock check is inside a prefix "04" test. It looks for calculation rows with Noe
            // '17' in the current year when the setting flag reads "False".
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                DataTable dt1 = new DataTable();
                DataTable dt2 = new DataTable();
                dt1 = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
                // Noe '17' limits the usage check to this record kind, and the same year bounds
                // from date_roze apply.
                dt2 = ClsFunction.FunQry(false, "  select  Id  from Table_AR_MohasebeFardiParvane  where code_dy='" + ClsFunction.code_dy.Replace("'", "''") + "'  and  Noe='17' and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'");
                if (dt1.Rows[0][0].ToString() == "False")
                {
                    if (dt2.Rows.Count != 0)
                    {
                        // A matching row stops the method here with an error message, and the form
                        // is left unchanged.
                        FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                }
            }
            DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            // If the user cancels, focus moves to TDateAsA1 and no control is unlocked.
            if (result != DialogResult.Yes) TDateAsA1.Focus();
            else
            {


                // After confirmation, New and Edit are disabled, Save and Delete are enabled, and
                // DgGateD is disabled so the selected record stays fixed.
                NewButton.Enabled = false;
                SaveButton.Enabled = true;
                DeleteButton.Enabled = true;
                EditButton.Enabled = false;
                DgGateD.Enabled = false;
                // Hiding tab 0 stops the user from leaving this page while the record is open.
                tab1.Tabs[0].Visible = false;
                // The dates are locked under prefix "04" and unlocked for every other prefix.
                if (ClsFunction.code_dy.Substring(0, 2) == "04")
                {
                    TDateTaA1.Enabled = false;
                    TDateAsA1.Enabled = false;
                }
                else
                {
                    TDateTaA1.Enabled = true;
                    TDateAsA1.Enabled = true;
                }
                // The editable values on this tab are the from and to values of TMOhitBAs and
                // TMOhitBTa, the base amount, the penalty amount and the description.
                TMOhitBAs.Enabled = true;
                TMOhitBAs.Enabled = true;
                TMOhitBTa.Enabled = true;
                TMabAsle.Enabled = true;
                TMabJarime.Enabled = true;
                TSharhGderakht.Enabled = true;
                TDateTaA1.Focus();
            }
        }
        #endregion
    }
}
