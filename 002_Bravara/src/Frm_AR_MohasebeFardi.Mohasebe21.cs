/*
 * Computes a levy amount from the inputs whose names end in 21 and can open a record's
 * Miritor.set_data.SFormZamayem dialog. BtnMohasebe21_Click checks the required fields and picks a
 * formula by the exact text of TAvarez. It reads rates through QryByDate or ClsFunction.FunQry
 * over the shared Fensaro.set_data.con connection. It writes the gross amount to TMabAvarez21 and
 * the net amount (gross minus TMT21) to TMabkol21. For two titles it also inserts a
 * Table_AR_MohasebeFardiParvane row and keeps its id in IdPI, which toolStripButton4_Click later
 * prefers when locating the record for tabs 17 and 20 to 22. The key and selection handlers blank
 * the result fields so amounts from earlier inputs are not left on screen.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows;
using System.Web;
using System.Windows.Forms;
using System.Security.Cryptography;
using System.Net.Mail;
using System.Data.SqlClient;
using System.Security.Principal;
using System.Windows.Forms.VisualStyles;
using Microsoft.Win32;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using BarcodeLib;
using DevComponents.DotNetBar.Controls;
using Newtonsoft.Json;
using Janus.Windows.GridEX;
using System.Data.OleDb;
using System.Data.SqlTypes;
using System.Xml.Serialization;
using Janus.Windows.GridEX.EditControls;
namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi: Form
    {
        private void BtnMohasebe21_Click(object sender, EventArgs e)
        {
            // Any exception here, whether from a query, a null Tag or the insert, is caught below.
            // The form then shows the error message and clears the result fields.
            try
            {

                // These three fields are needed by every formula below, so they are checked before
                // any branch runs; each branch then checks its own extra inputs.
                if (TNameShakhash21.Text.Trim() == "" || TAvarez.Text.Trim() == "" || TDate21.Text.Trim() == "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                // The date is checked before any query because it becomes the @Tarikh value that
                // picks which rate row is in force.
                if (ClsFunction.IsDate(TDate21.Text) == false)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
                DataTable dt = new DataTable();
                DataTable dtt = new DataTable();
                // avarez holds the DarsadZ percentage read for the chosen title; every formula
                // divides it by 100 before using it.
                double avarez;

                // Each branch fires only when the trimmed TAvarez text equals its literal exactly.
                // A title that matches no literal leaves the result fields untouched and shows no
                // message. The titles differ, so at most one branch runs even though they are
                // separate ifs rather than else-ifs.
                if (TAvarez.Text.Trim() == "عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی")
                {
                    if (MablaghOr.Text.Trim() == "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                    // The query takes rows whose Tarikh_Az is not after the date and whose
                    // Tarikh_Ta is not before it, with an empty Tarikh_Ta meaning no end. ORDER BY
                    // Id DESC puts the highest Id first, and only Rows[0] is read, so that row
                    // wins when several periods overlap.
                    dt = QryByDate("select  DarsadZ  from Table_ER_ZarayebOr where  NoeZarib='15' and code_dy='" + ClsFunction.code_dy + "'  and  Tarikh_Az<=@Tarikh  and (  Tarikh_Ta>=@Tarikh or Tarikh_Ta='') ORDER BY Id DESC", TDate21.Text.Trim());
                    // No rate row for this code_dy and date stops the calculation with a message.
                    // Without this check, Rows[0] below would throw.
                    if (dt.Rows.Count < 1)
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب عوارض را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    avarez = ClsFunction.Val(dt.Rows[0][0].ToString());

                    // Gross equals MablaghOr times DarsadZ percent. Example: MablaghOr 1000000
                    // with DarsadZ 5 gives 1000000 * (5/100) = 50000.
                    TMabAvarez21.Text = ((ClsFunction.Val(MablaghOr.Text.Trim())*(avarez/100))).ToString();
                    // The net amount is recomputed from the text just written, minus TMT21.
                    // Continuing the example, TMT21 of 10000 gives 50000 - 10000 = 40000.
                    TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text) - ClsFunction.Val(TMT21.Text)).ToString();

                }
                if (TAvarez.Text.Trim() == "عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی")
                {
                    if (MablaghOr.Text.Trim() == "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    // This uses the same rate lookup as the branch above but with NoeZarib '16';
                    // the formula that follows is identical.
                    dt = QryByDate("select  DarsadZ  from Table_ER_ZarayebOr where  NoeZarib='16' and code_dy='" + ClsFunction.code_dy + "' and  Tarikh_Az<=@Tarikh  and (  Tarikh_Ta>=@Tarikh or Tarikh_Ta='') ORDER BY Id DESC", TDate21.Text.Trim());
                    if (dt.Rows.Count < 1 )
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب عوارض را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    avarez = ClsFunction.Val(dt.Rows[0][0].ToString());

                    TMabAvarez21.Text = ((ClsFunction.Val(MablaghOr.Text.Trim()) * (avarez / 100))).ToString();
                    TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text) - ClsFunction.Val(TMT21.Text)).ToString();

                }
                if (TAvarez.Text.Trim() == "عوارض مستحدثات واقع در محوطه املاک (آلاچیق، پارکینگ مسقف، استخر)")
                {
                    // This title also needs a selection in Co1_21, because the second lookup is
                    // keyed on it.
                    if (MablaghOr.Text.Trim() == "" || Co1_21.Text.Trim() == "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    // This is the rate row for NoeZarib '17', chosen by the same date-window rule
                    // as the other branches.
                    dt = QryByDate("select DarsadZ  from Table_ER_ZarayebOr where  NoeZarib='17' and code_dy='" + ClsFunction.code_dy + "' and  Tarikh_Az<=@Tarikh  and (  Tarikh_Ta>=@Tarikh or Tarikh_Ta='')ORDER BY Id DESC", TDate21.Text.Trim());
                    if (dt.Rows.Count < 1 )
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب عوارض را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }
                    // The second lookup matches Noe against Co1_21.SelectedIndex, the item's
                    // position in the combo. Reordering the combo's items therefore changes which
                    // Table_ER_ArzeshMamelat rows match. Its own date window uses DateAs and
                    // DateTa, with an empty DateTa meaning no end.
                    dtt = QryByDate(" select Mab from Table_ER_ArzeshMamelat where    code_dy='" + ClsFunction.code_dy + "'  and    Noe='" + Co1_21.SelectedIndex + "'   and    DateAs <=@Tarikh  and  (DateTa >=@Tarikh or DateTa='')  ORDER BY   Id DESC  ", TDate21.Text);
                    if (dtt.Rows.Count < 1 )
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا عرصه را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    avarez = ClsFunction.Val(dt.Rows[0][0].ToString());

                    // Gross equals MablaghOr times DarsadZ percent times Mab. Example: MablaghOr
                    // 200, DarsadZ 10 and Mab 50000 give 200 * 0.1 * 50000 = 1000000.
                    TMabAvarez21.Text = ((ClsFunction.Val(MablaghOr.Text.Trim()) * (avarez / 100)* ClsFunction.Val(dtt.Rows[0][0].ToString()))).ToString();
                    TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text) - ClsFunction.Val(TMT21.Text)).ToString();

                }
                if (TAvarez.Text.Trim() == "عوارض صدور مجوز احداث و نصب تاسیسات روستایی ( دکلها ، تجهیزات و آنتن های مخابراتی ، ترانسفورماتور ها و نظائر آنها )")
                {
                    // Besides the amount and the combo, this title needs TNSOr, whose Tag supplies
                    // the building-type key for the next lookup.
                    if (MablaghOr.Text.Trim() == "" || Co1_21.Text.Trim() == "" || TNSOr.Text.Trim() == "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    dt = QryByDate("select DarsadZ  from Table_ER_ZarayebOr where  NoeZarib='18' and code_dy='" + ClsFunction.code_dy + "' and  Tarikh_Az<=@Tarikh  and (  Tarikh_Ta>=@Tarikh or Tarikh_Ta='') ORDER BY Id DESC", TDate21.Text.Trim());
                    if (dt.Rows.Count < 1 )
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب عوارض را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    // This lookup has no date window; it takes the highest-Id row for code_dy, the
                    // combo position and the value of TNSOr.Tag. The emptiness check above looks
                    // only at TNSOr's text, so a null Tag throws here and lands in the catch
                    // block.
                    dtt = ClsFunction.FunQry(false, " select Mablagh  from Table_AR_Am_Ayan_Sakhteman where  code_dy='" + ClsFunction.code_dy + "'  and  IdCom='" + Co1_21.SelectedIndex + "'  and  NoeSakhteman='" + ClsFunction.Val(TNSOr.Tag.ToString()) + "'  ORDER BY Id DESC  ");
                    if (dtt.Rows.Count < 1 )
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ضریب ساختمان را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    // Ams defaults to 0, but the return just above means this point is reached
                    // only when dtt has a row.
                    double Ams = 0;
                    if (dtt.Rows.Count > 0)
                        Ams = ClsFunction.Val(dtt.Rows[0][0].ToString());

                    avarez = ClsFunction.Val(dt.Rows[0][0].ToString());

                    // Gross equals MablaghOr times Ams times DarsadZ percent. Example: MablaghOr
                    // 3, Ams 400000 and DarsadZ 2 give 3 * 400000 * 0.02 = 24000.
                    TMabAvarez21.Text = ((ClsFunction.Val(MablaghOr.Text.Trim()) * Ams * (avarez / 100))).ToString();
                    TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text) - ClsFunction.Val(TMT21.Text)).ToString();

                }


                if (TAvarez.Text.Trim() == "عوارض چشمه های معدنی")
                {
                    if (MablaghOr.Text.Trim() == "" )
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    // For this title no rate is applied: the trimmed MablaghOr text is copied as
                    // typed. Only the net line parses it through ClsFunction.Val.
                    TMabAvarez21.Text = (MablaghOr.Text.Trim()).ToString();
                    TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text) - ClsFunction.Val(TMT21.Text)).ToString();

                }
                if (TAvarez.Text.Trim() == "بهای خدمات ایمنی و آتش نشانی")
                {
                    if (MablaghOr.Text.Trim() == "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    // As with the previous title, the entered amount is taken as the gross with no
                    // rate lookup.
                    TMabAvarez21.Text = (MablaghOr.Text.Trim()).ToString();
                    TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text) - ClsFunction.Val(TMT21.Text)).ToString();

                }
                if (TAvarez.Text.Trim() == "بهای خدمات استفاده از پارکینگ های عمومی")
                {
                    // This title multiplies by TimeOr, so that field is required as well.
                    if (MablaghOr.Text.Trim() == "" || TimeOr.Text.Trim() == "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    // Gross equals MablaghOr times TimeOr. Example: 20000 with TimeOr 3 gives
                    // 60000 before TMT21 is subtracted.
                    TMabAvarez21.Text = (ClsFunction.Val(MablaghOr.Text.Trim())* ClsFunction.Val(TimeOr.Text)).ToString();
                    TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text) - ClsFunction.Val(TMT21.Text)).ToString();

                }
                if (TAvarez.Text.Trim() == "بهای خدمات مهاجرین و اتباع خارجی")
                {
                    if (MablaghOr.Text.Trim() == "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    // The entered amount is used directly as the gross here too.
                    TMabAvarez21.Text = (MablaghOr.Text.Trim()).ToString();
                    TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text) - ClsFunction.Val(TMT21.Text)).ToString();

                }
                if (TAvarez.Text.Trim() == "بهای خدمات استفاده از مراکز رفاهی ، تفریحی ، فرهنگی ، ورزشی ، اجتمائی و خدماتی")
                {
                    if (MablaghOr.Text.Trim() == "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                    }

                    // This is the last flat-amount title; like the others it needs only MablaghOr.
                    TMabAvarez21.Text = (MablaghOr.Text.Trim()).ToString();
                    TMabkol21.Text = (ClsFunction.Val(TMabAvarez21.Text) - ClsFunction.Val(TMT21.Text)).ToString();

                }


                // Only the first two titles store a header row and switch the toolbar buttons. The
                // other titles just fill in the amounts and leave the record state as it was.
                if (TAvarez.Text.Trim() == "عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی" || TAvarez.Text.Trim() == "عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی")
                {

                    // The candidate id comes from ClsFunction.MaxId for the Parvane table, given
                    // TId21's text. It is computed on every click, even when no insert follows.
                    string id = ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId21.Text.Trim(), "");
                    // A row is inserted only while TId21 is enabled and IdPI is still empty. Once
                    // IdPI holds an id, later clicks recompute the amounts but add no further row.
                    if (TId21.Enabled == true && IdPI.ToString() == "")
                    {
                        // The values go in as parameters. Noe is fixed at 21, which marks the row
                        // as belonging to this calculation.
                        SqlCommand command = new SqlCommand(@" insert into Table_AR_MohasebeFardiParvane (code_dy, Id, Avarez,Noe )  values (@code_dy, @Id,  @Avarez, @Noe)", Fensaro.set_data.con);
                        command.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                        command.Parameters.AddWithValue("Id", id);
                        // The Avarez column takes TAvarez.Tag rather than its text; a null Tag
                        // throws here and the catch block clears the results.
                        command.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString() );
                        command.Parameters.AddWithValue("Noe", 21);
                        // IdPI is assigned before ExecuteNonQuery runs. If the insert throws, IdPI
                        // already holds id, so a later click skips the insert.
                        IdPI = id.ToString();

                        // ExecuteNonQuery, unlike SqlDataAdapter.Fill, does not open a closed
                        // connection, so Fensaro.set_data.con must already be open at this point.
                        command.ExecuteNonQuery();
                    }

                    // Once a row exists, saving and deleting become available while New and Edit
                    // are switched off, so no second record is started on this one.
                    SaveButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    NewButton.Enabled = false;
                    EditButton.Enabled = false;
                }
            }
            catch (Exception ex)
            {
                // Clearing both results on failure makes sure no partial amount remains on screen
                // alongside the error message.
                TMabAvarez21.Text = "";
                TMabkol21.Text = "";
                FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }
       
        private DataTable QryByDate(string sql, string tarikh)
        {
            DataTable table = new DataTable();
            using (SqlCommand command = new SqlCommand(sql, Fensaro.set_data.con))
            {
                // Each @Tarikh occurrence in the SQL text binds to this one parameter, so both
                // ends of a date-window comparison receive the same value.
                command.Parameters.AddWithValue("Tarikh", tarikh);
                using (SqlDataAdapter adapter = new SqlDataAdapter(command))
                    adapter.Fill(table);
            }
            return table;
        }

        /// <summary>
        /// Blanks the four result fields for this calculation; the input fields are left as they
        /// are.
        /// </summary>
        private void BtnDel21_Click(object sender, EventArgs e)
        {
            TMabAvarez21.Text = "";
            TDT21.Text = "";
            TMT21.Text = "";
            TMabkol21.Text = "";
        }

       

        /// <summary>
        /// On F1 the shared Classfrm.SForm_EP_F1 picker is retitled and given formtype 323, then
        /// shown modally. These settings must be made before ShowDialog because the picker instance
        /// is shared with other callers.
        /// </summary>
        private void TNSOr_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "انتخاب نوع ساختمان";
                Classfrm.SForm_EP_F1.Text = "انتخاب نوع ساختمان";
                Classfrm.SForm_EP_F1.formtype = 323;
                Classfrm.SForm_EP_F1.ShowDialog();
            }
            // The results are cleared on every key, F1 or not, because any edit to TNSOr can
            // change the building-type lookup used by the calculation.
            TMabAvarez21.Text = "";
            TDT21.Text = "";
            TMT21.Text = "";
            TMabkol21.Text = "";
        }

        private void tabControl2_Click(object sender, EventArgs e)
        {

        }
    

        /// <summary>
        /// Maps the selected tab of tabControl2 to a table and record id, checks that the record
        /// exists, and then opens Miritor.set_data.SFormZamayem for it. Tab 0 uses
        /// Table_AR_MohasebeFardi with TId, and tabs 1 to 22 use Table_AR_MohasebeFardiParvane with
        /// TId2 to TId23.
        /// </summary>
        private void toolStripButton4_Click(object sender, EventArgs e)
        {
            string db_name = "";
            string id = "";



            if (this.tabControl2.SelectedTabIndex == 0)
            {
                db_name = "Table_AR_MohasebeFardi";
                id = TId.Text.Trim();
            }

            if (this.tabControl2.SelectedTabIndex == 1)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id = TId2.Text.Trim();
            }

            if (this.tabControl2.SelectedTabIndex == 2)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =TId3.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 3)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId4.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 4)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId5.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 5)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id = TId6.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 6)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId7.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 7)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId8.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 8)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId9.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 9)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId10.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 10)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId11.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 11)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId12.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 12)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId13.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 13)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId14.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 14)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId15.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 15)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId16.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 16)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id =  TId17.Text.Trim();
            }
            // Tabs 17, 20, 21 and 22 first try IdPI, the id stored after an insert such as the one
            // in BtnMohasebe21_Click, and fall back to the tab's own id box only when IdPI is
            // empty.
            if (this.tabControl2.SelectedTabIndex == 17)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                if (IdPI != "")
                    id = IdPI;
                else
                    id = TId18.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 18)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                    id = TId19.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 19)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                id = TId20.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 20)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                if (IdPI != "")
                    id = IdPI;
                else
                    id = TId21.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 21)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                if (IdPI != "")
                    id = IdPI;
                else
                    id = TId22.Text.Trim();
            }
            if (this.tabControl2.SelectedTabIndex == 22)
            {
                db_name = "Table_AR_MohasebeFardiParvane";
                if (IdPI != "")
                    id = IdPI;
                else
                    id = TId23.Text.Trim();
            }

            DataTable dt88 = new DataTable();

            // The row is looked up by ClsFunction.Val of the id together with code_dy. Only the
            // row count is used; no column values are read.
            dt88 = ClsFunction.FunQry(false, "select * from " + db_name + "  where Id='" + ClsFunction.Val(id.Trim()) + "'  and code_dy='" + ClsFunction.code_dy.Trim() + "'");

            // If no row matches, the dialog is not opened and the user is asked to save and select
            // a row first.
            if (dt88.Rows.Count < 1 )
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا اطلاعات را ثبت کرده و سطری را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK,MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            else
            {
                // The dialog's settings are held in static Miritor.set_data fields, so they are
                // all assigned here before ShowDialog reads them.
                Miritor.set_data.FrmName = TAvarez.Text.Trim();
                Miritor.set_data.code_dy = ClsFunction.code_dy.Trim();
                // A blank id clears CodeRadif and sets HasId to false; otherwise CodeRadif carries
                // the chosen id.
                if (id.Trim() == "")
                {
                    Miritor.set_data.CodeRadif = "";
                    Miritor.set_data.HasId = false;

                    Miritor.set_data.OnlyShow = false;
                }
                else
                {
                    Miritor.set_data.CodeRadif = id;
                    Miritor.set_data.HasId = true;

                    // Both branches assign the same value, so OnlyShow ends up false whichever
                    // state EditButton is in.
                    if (EditButton.Enabled == true)
                    {
                        Miritor.set_data.OnlyShow = false;

                    }
                    else
                    {
                        Miritor.set_data.OnlyShow = false;

                    }
                    // HasRecordInDb is set to false on both paths, whatever the state of
                    // TId.Enabled.
                    if (TId.Enabled == true)
                    {
                        Miritor.set_data.HasRecordInDb = false;
                    }
                    else
                    {
                        Miritor.set_data.HasRecordInDb = false;

                    }
                }

                // sharh is reset to an empty string so that text from an earlier call does not
                // reach this dialog.
                Miritor.set_data.sharh = "";

                Miritor.set_data.SFormZamayem.ShowDialog();

            }
        }

        /// <summary>
        /// Changing this selection invalidates the main tab's results, so its four result fields
        /// are blanked; the fields ending in 21 are not affected.
        /// </summary>
        private void Co2_SelectedIndexChanged(object sender, EventArgs e)
        {
            TMabAvarez.Text = "";
            TDT.Text = "";
            TMT.Text = "";
            TMabkol.Text = "";
        }

        /// <summary>
        /// This does the same reset as Co2_SelectedIndexChanged for the main tab's result fields.
        /// </summary>
        private void comboAV_SelectedIndexChanged(object sender, EventArgs e)
        {
            TMabAvarez.Text = "";
            TDT.Text = "";
            TMT.Text = "";
            TMabkol.Text = "";
        }

        /// <summary>
        /// The Co1_21 selection index keys two lookups in BtnMohasebe21_Click, so changing it
        /// clears the results that were computed with the old index.
        /// </summary>
        private void Co1_21_SelectedIndexChanged(object sender, EventArgs e)
        {
            TMabAvarez21.Text = "";
            TDT21.Text = "";
            TMT21.Text = "";
            TMabkol21.Text = "";
        }
        

        /// <summary>
        /// Any key pressed in TNameShakhash21 blanks the results, so the amounts shown always
        /// belong to the inputs as they currently stand.
        /// </summary>
        private void TNameShakhash21_KeyDown_1(object sender, KeyEventArgs e)
        {
            TMabAvarez21.Text = "";
            TDT21.Text = "";
            TMT21.Text = "";
            TMabkol21.Text = "";
        }
    }
}
