/*
 * Deletes a council meeting with all its dependent rows, loads or resets the form when it is
 * shown, opens the attachment dialog for a saved meeting, and saves the rows edited in four grids.
 * Each CellEdited handler first makes sure the meeting's header row exists in H_Table_Jalase. If
 * it does not, the handler inserts it from the form's fields and puts the new Id in Id.Text. The
 * handler then inserts or updates the edited grid row, keyed by IdJ equal to that Id and by the
 * row's own Id, and finally calls SetEdite. The key handlers also call these methods with null
 * sender and args, so the methods read neither, and every exception inside them is dropped
 * silently.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Linq;
using Fensaro;

namespace Bravara
{
    public partial class Form_MS_Mosavabe
    {
        /// <summary>
        /// Doubles single quotes so the text can sit inside a quoted SQL literal: O'Neil becomes
        /// O''Neil. A null value throws, which is why the grid handlers replace null cells with ""
        /// or false first.
        /// </summary>
        private static string SqlLiteral(object value)
        {
            return value.ToString().Replace("'", "''");
        }

        /// <summary>
        /// On anything but Yes, focus returns to DateJs and nothing is deleted. The seven deletes
        /// then run one after another as separate FunQry calls: the header, the attachment rows,
        /// and five tables keyed by IdJ.
        /// </summary>
        public void Delete()
        {
            DialogResult R=FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد" + (Id.Text.Trim()).ToString() + "حذف شود؟ " , "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (R != DialogResult.Yes) { DateJs.Focus(); return; }

            bool blank = false;
            ClsFunction.FunQry(blank, "delete from H_Table_Jalase  where Id='" + SqlLiteral(Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
            // Attachment rows are matched on CodeRadif equal to the meeting Id and on FrmName
            // equal to DateJs.ToString(), not DateJs.Text. toolStripButton2_Click stores the same
            // value in Miritor.set_data.FrmName, so the two must stay in step.
            ClsFunction.FunQry(blank, "delete from Table_P_zamayem  where CodeRadif='" + SqlLiteral(Id.Text.Trim()) + "' and  FrmName = N'" + SqlLiteral(DateJs.ToString().Trim())+"' and code_dy='" + ClsFunction.code_dy + "'");
            ClsFunction.FunQry(blank, "delete from H_Table_JalaseDastorKar  where IdJ='" + SqlLiteral(Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
            ClsFunction.FunQry(blank, "delete from H_Table_JalaseMadoein  where IdJ='" + SqlLiteral(Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
            ClsFunction.FunQry(blank, "delete from H_Table_JalaseMBahs  where IdJ='" + SqlLiteral(Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
            ClsFunction.FunQry(blank, "delete from H_Table_JalaseMMosavabe  where IdJ='" + SqlLiteral(Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
            ClsFunction.FunQry(blank, "delete from H_Table_JalaseShekatkonandegan  where IdJ='" + SqlLiteral(Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");

            // Same preparation as the Shown handler's path for a new meeting: dgcount goes to 0,
            // then Reset runs.
            dgcount = 0;

            Reset();
        }
     

        /// <summary>
        /// Logs a view through Amalkard, with the server date converted to a Shamsi date and the
        /// time joined from unpadded parts, so 09:05:03 is logged as "9:5:3". An empty Id starts a
        /// new meeting; otherwise IdShow loads the existing one.
        /// </summary>
        private void Form_EP_Adavat_Shown(object sender, EventArgs e)
        {

            TDeh.Text = ClsFunction.Name_dy;
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(),Classfrm.dRemoteDate.Month.ToString(),Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second.ToString(), "مشاهده", "دهیاری", this.Text.Trim(), "", "");
            if (Id.Text == "")
            {
                dgcount = 0;
                Reset();
                DateJs.Focus();
            }
            else
                IdShow();
        }
        private void toolStripButton2_Click(object sender, EventArgs e)
        {
                DataTable dt = new DataTable();
                // The attachment dialog opens only for a meeting whose header row is already
                // stored for this code_dy.
                dt = ClsFunction.FunQry(false, "select * from H_Table_Jalase where Id='" + ClsFunction.Val(Id.Text.Trim()).ToString() + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dt.Rows.Count < 1)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات فوق ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
                else
                {   //' زمایم 
                    // Every Miritor.set_data value is assigned before ShowDialog, so the dialog
                    // always receives this meeting's values and never those of a previous opening.
                    Miritor.set_data.code_dy = (ClsFunction.code_dy).ToString().Trim();
                    Miritor.set_data.FrmName = (DateJs).ToString().Trim();
                    if (Id.Text.Trim() == "")
                    {
                        Miritor.set_data.CodeRadif = "";
                        Miritor.set_data.HasId = false;
                        Miritor.set_data.OnlyShow = false;

                    }
                    else
                    {
                        Miritor.set_data.CodeRadif = Id.Text.Trim();
                        Miritor.set_data.HasId = true;
                        Miritor.set_data.OnlyShow = false;

                        if (Id.Enabled)
                        {
                            Miritor.set_data.HasRecordInDb = false;
                        }
                        else
                        {
                            Miritor.set_data.HasRecordInDb = false;
                        }

                    }


                    // The remark is cleared on each opening.
                    Miritor.set_data.sharh = "";
                    Miritor.set_data.SFormZamayem.ShowDialog();

                }
        }

        /// <summary>
        /// Cell 2 holds the agenda row's Id and cell 1 its text. Unlike the other grids, this
        /// handler does not replace null cells, so a null cell throws and the edit is dropped
        /// without a message.
        /// </summary>
        private void Dg1_CellEdited(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            
           

            try
            {
                DataTable dt = new DataTable();

                dt = ClsFunction.FunQry(false, "select * from H_Table_Jalase where Id='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dt.Rows.Count < 1)
                {
                    // The header is built from the form: times pass through Val, the date text
                    // through SqlLiteral, and the title, place and remark through toPersianSQL
                    // inside N'' literals.
                    String str = ClsFunction.MaxId("H_Table_Jalase", Id.Text.Trim());
                    ClsFunction.FunQry(false, " insert into H_Table_Jalase( Id, code_dy, DateJs, SaatS1, SaatS2, SaatP1, SaatP2, OnvanJs, Mahal, Sharh)values('" + SqlLiteral(str) + "','" + ClsFunction.code_dy + "','" + SqlLiteral(DateJs.Text) + "','" + ClsFunction.Val(SaatS1.Text) + "','" + ClsFunction.Val(SaatS2.Text) + "','" + ClsFunction.Val(SaatP1.Text) + "','" + ClsFunction.Val(SaatP2.Text) + "',N'" + ClsFunction.toPersianSQL(OnvanJs.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Mahal.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Sharh.Text.Trim()) + "')  ");
                    // Later edits find the header by this Id and skip the insert, and the grid row
                    // below attaches to it.
                    Id.Text = str;

                }

                DataTable dt1 = new DataTable();
                dt1 = ClsFunction.FunQry(false, "select Id from H_Table_JalaseDastorKar where Id='" + ClsFunction.Val(Dg1.CurrentRow.Cells[2].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                //' حالت افزودن سطر جدید در گرید
                if (dt1.Rows.Count < 1)
                {
                    // A new agenda row's Id comes from MaxId scoped to this meeting's IdJ, so Ids
                    // count per meeting.
                    ClsFunction.FunQry(false, " insert into H_Table_JalaseDastorKar( IdJ, Id, code_dy, DastorKar)values('"
                        + ClsFunction.Val(Id.Text) + "','"
                        + ClsFunction.MaxId("H_Table_JalaseDastorKar", "", " and IdJ='" + SqlLiteral(Id.Text.Trim()) + "' ")
                        + "','" + ClsFunction.code_dy + "',N'" + SqlLiteral(Dg1.CurrentRow.Cells[1].Value) + "')  ");
                }
                else
                {
                    ClsFunction.FunQry(false, "update H_Table_JalaseDastorKar set DastorKar = N'" + SqlLiteral(Dg1.CurrentRow.Cells[1].Value) + "' where  Id='" + ClsFunction.Val(Dg1.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");
                }
                // Reached only when every statement succeeded; any exception skips it.
                SetEdite();

            }
            catch
            {
            }

        }

        /// <summary>
        /// Cells 1 to 6 map to CodeMeli, Name, Famili, Telphon, ErsalDavatName and DateErsal, and
        /// cell 7 holds the row Id. Null cells become "" and the checkbox in cell 5 becomes false,
        /// so SqlLiteral never gets null.
        /// </summary>
        private void Dg2_CellEdited(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {

            try
            {

                if (Dg2.CurrentRow.Cells[5].Value == null) Dg2.CurrentRow.Cells[5].Value = false;
                if (Dg2.CurrentRow.Cells[1].Value == null) Dg2.CurrentRow.Cells[1].Value = "";
                if (Dg2.CurrentRow.Cells[2].Value == null) Dg2.CurrentRow.Cells[2].Value = "";
                if (Dg2.CurrentRow.Cells[3].Value == null) Dg2.CurrentRow.Cells[3].Value = "";
                if (Dg2.CurrentRow.Cells[4].Value == null) Dg2.CurrentRow.Cells[4].Value = "";
                if (Dg2.CurrentRow.Cells[6].Value == null) Dg2.CurrentRow.Cells[6].Value = "";

                DataTable dt = new DataTable();
                dt = ClsFunction.FunQry(false, "select * from H_Table_Jalase where Id='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dt.Rows.Count < 1)
                {
                    String str = ClsFunction.MaxId("H_Table_Jalase", Id.Text.Trim());
                    ClsFunction.FunQry(false, " insert into H_Table_Jalase( Id, code_dy, DateJs, SaatS1, SaatS2, SaatP1, SaatP2, OnvanJs, Mahal, Sharh)values('" + SqlLiteral(str) + "','" + ClsFunction.code_dy + "','" + SqlLiteral(DateJs.Text) + "','" + ClsFunction.Val(SaatS1.Text) + "','" + ClsFunction.Val(SaatS2.Text) + "','" + ClsFunction.Val(SaatP1.Text) + "','" + ClsFunction.Val(SaatP2.Text) + "',N'" + ClsFunction.toPersianSQL(OnvanJs.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Mahal.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Sharh.Text.Trim()) + "')  ");
                    Id.Text = str;

                }
                DataTable dt1 = new DataTable();
                // A missing row under this Id for this meeting means the grid row is new, so it is
                // inserted; otherwise it is updated.
                dt1 = ClsFunction.FunQry(false, "select Id from H_Table_JalaseMadoein where Id='" + ClsFunction.Val(Dg2.CurrentRow.Cells[7].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                //' حالت افزودن سطر جدید در گرید
                if (dt1.Rows.Count < 1)
                {



                    // The checkbox value is written as its ToString, "True" or "False", inside an
                    // N'' literal like the text cells.
                    ClsFunction.FunQry(false, " insert  into H_Table_JalaseMadoein ( IdJ, Id, code_dy, CodeMeli, Name, Famili, Telphon, ErsalDavatName, DateErsal)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.MaxId("H_Table_JalaseMadoein", "", " and IdJ='" + SqlLiteral(Id.Text.Trim()) + "' ") + "','" + ClsFunction.code_dy + "',N'" + SqlLiteral(Dg2.CurrentRow.Cells[1].Value) + "',N'" + SqlLiteral(Dg2.CurrentRow.Cells[2].Value) + "',N'" + SqlLiteral(Dg2.CurrentRow.Cells[3].Value) + "',N'" + SqlLiteral(Dg2.CurrentRow.Cells[4].Value) + "',N'" + SqlLiteral(Dg2.CurrentRow.Cells[5].Value) + "',N'" + SqlLiteral(Dg2.CurrentRow.Cells[6].Value) + "')  ");





                }
                else
                {
                    ClsFunction.FunQry(false, "update  H_Table_JalaseMadoein  set  CodeMeli = N'" + SqlLiteral(Dg2.CurrentRow.Cells[1].Value) + "',Name = N'" + SqlLiteral(Dg2.CurrentRow.Cells[2].Value) + "',Famili = N'" + SqlLiteral(Dg2.CurrentRow.Cells[3].Value) + "',Telphon = N'" + SqlLiteral(Dg2.CurrentRow.Cells[4].Value) + "',ErsalDavatName = N'" + SqlLiteral(Dg2.CurrentRow.Cells[5].Value) + "',DateErsal = N'" + SqlLiteral(Dg2.CurrentRow.Cells[6].Value) + "' where  Id='" + ClsFunction.Val(Dg2.CurrentRow.Cells[7].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");


                }

                SetEdite();
            }
            catch
            {


            }

        }
        /// <summary>
        /// Cells 1 to 10 map to CodeMeli, Name, Famili, DateDavat, Semat, Vorod, Khoroj, geybat,
        /// Movajah and Dalilegeybat. The two checkboxes, cells 8 and 9, default to false and the
        /// rest to "".
        /// </summary>
        private void Dg3_CellEdited(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {

            try
            {

                if (Dg3.CurrentRow.Cells[1].Value == null) Dg3.CurrentRow.Cells[1].Value = "";
                if (Dg3.CurrentRow.Cells[2].Value == null) Dg3.CurrentRow.Cells[2].Value = "";
                if (Dg3.CurrentRow.Cells[3].Value == null) Dg3.CurrentRow.Cells[3].Value = "";
                if (Dg3.CurrentRow.Cells[4].Value == null) Dg3.CurrentRow.Cells[4].Value = "";
                if (Dg3.CurrentRow.Cells[5].Value == null) Dg3.CurrentRow.Cells[5].Value = "";
                if (Dg3.CurrentRow.Cells[6].Value == null) Dg3.CurrentRow.Cells[6].Value = "";
                if (Dg3.CurrentRow.Cells[7].Value == null) Dg3.CurrentRow.Cells[7].Value = "";
                if (Dg3.CurrentRow.Cells[8].Value == null) Dg3.CurrentRow.Cells[8].Value = false;
                if (Dg3.CurrentRow.Cells[9].Value == null) Dg3.CurrentRow.Cells[9].Value = false;
                if (Dg3.CurrentRow.Cells[10].Value == null) Dg3.CurrentRow.Cells[10].Value = "";
                DataTable dt = new DataTable();
                dt = ClsFunction.FunQry(false, "select * from H_Table_Jalase where Id='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dt.Rows.Count < 1)
                {
                    String str = ClsFunction.MaxId("H_Table_Jalase", Id.Text.Trim());
                    ClsFunction.FunQry(false, " insert into H_Table_Jalase( Id, code_dy, DateJs, SaatS1, SaatS2, SaatP1, SaatP2, OnvanJs, Mahal, Sharh)values('" + SqlLiteral(str) + "','" + ClsFunction.code_dy + "','" + SqlLiteral(DateJs.Text) + "','" + ClsFunction.Val(SaatS1.Text) + "','" + ClsFunction.Val(SaatS2.Text) + "','" + ClsFunction.Val(SaatP1.Text) + "','" + ClsFunction.Val(SaatP2.Text) + "',N'" + ClsFunction.toPersianSQL(OnvanJs.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Mahal.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Sharh.Text.Trim()) + "')  ");
                    Id.Text = str;

                }

                DataTable dt1 = new DataTable();
                // The row is looked up through the column named Id rather than a position, as Dg4
                // does.
                dt1 = ClsFunction.FunQry(false, "select Id from H_Table_JalaseShekatkonandegan where Id='" + ClsFunction.Val(Dg3.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                //' حالت افزودن سطر جدید در گرید
                if (dt1.Rows.Count < 1)
                {



                    // Every value, checkboxes included, is stored as N'' text; false is written as
                    // "False".
                    ClsFunction.FunQry(false, " insert into H_Table_JalaseShekatkonandegan(IdJ, Id, code_dy, CodeMeli, Name, Famili, DateDavat, Semat, Vorod, Khoroj, geybat, Movajah, Dalilegeybat)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.MaxId("H_Table_JalaseShekatkonandegan", "", " and IdJ='" + SqlLiteral(Id.Text.Trim()) + "' ") + "','" + ClsFunction.code_dy + "',N'" + SqlLiteral(Dg3.CurrentRow.Cells[1].Value) + "',N'" + SqlLiteral(Dg3.CurrentRow.Cells[2].Value) + "',N'" + SqlLiteral(Dg3.CurrentRow.Cells[3].Value) + "',N'" + SqlLiteral(Dg3.CurrentRow.Cells[4].Value) + "',N'" + SqlLiteral(Dg3.CurrentRow.Cells[5].Value) + "',N'" + SqlLiteral(Dg3.CurrentRow.Cells[6].Value) + "',N'" + SqlLiteral(Dg3.CurrentRow.Cells[7].Value) + "',N'" + SqlLiteral(Dg3.CurrentRow.Cells[8].Value) + "',N'" + SqlLiteral(Dg3.CurrentRow.Cells[9].Value) + "',N'" + SqlLiteral(Dg3.CurrentRow.Cells[10].Value) + "')  ");



                }
                else
                {



                    ClsFunction.FunQry(false, "update H_Table_JalaseShekatkonandegan set CodeMeli = N'" + SqlLiteral(Dg3.CurrentRow.Cells[1].Value) + "',Name = N'" + SqlLiteral(Dg3.CurrentRow.Cells[2].Value) + "',Famili = N'" + SqlLiteral(Dg3.CurrentRow.Cells[3].Value) + "',DateDavat = N'" + SqlLiteral(Dg3.CurrentRow.Cells[4].Value) + "',Semat = N'" + SqlLiteral(Dg3.CurrentRow.Cells[5].Value) + "',Vorod = N'" + SqlLiteral(Dg3.CurrentRow.Cells[6].Value) + "',Khoroj = N'" + SqlLiteral(Dg3.CurrentRow.Cells[7].Value) + "',geybat = N'" + SqlLiteral(Dg3.CurrentRow.Cells[8].Value) + "',Movajah = N'" + SqlLiteral(Dg3.CurrentRow.Cells[9].Value) + "',Dalilegeybat = N'" + SqlLiteral(Dg3.CurrentRow.Cells[10].Value) + "' where  Id='" + ClsFunction.Val(Dg3.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");


                }

                SetEdite();
            }
            catch
            {


            }

        }

        /// <summary>
        /// Cells 1 to 3 map to MBahs, TedadMo and TedadMa; the two counts are stored as N'' text,
        /// not numbers.
        /// </summary>
        private void Dg4_CellEdited(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {

            try
            {
                if (Dg4.CurrentRow.Cells[1].Value == null) Dg4.CurrentRow.Cells[1].Value = "";
                if (Dg4.CurrentRow.Cells[2].Value == null) Dg4.CurrentRow.Cells[2].Value = "";
                if (Dg4.CurrentRow.Cells[3].Value == null) Dg4.CurrentRow.Cells[3].Value = "";
                DataTable dt = new DataTable();
                dt = ClsFunction.FunQry(false, "select * from H_Table_Jalase where Id='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dt.Rows.Count < 1)
                {
                    String str = ClsFunction.MaxId("H_Table_Jalase", Id.Text.Trim());
                    ClsFunction.FunQry(false, " insert into H_Table_Jalase( Id, code_dy, DateJs, SaatS1, SaatS2, SaatP1, SaatP2, OnvanJs, Mahal, Sharh)values('" + SqlLiteral(str) + "','" + ClsFunction.code_dy + "','" + SqlLiteral(DateJs.Text) + "','" + ClsFunction.Val(SaatS1.Text) + "','" + ClsFunction.Val(SaatS2.Text) + "','" + ClsFunction.Val(SaatP1.Text) + "','" + ClsFunction.Val(SaatP2.Text) + "',N'" + ClsFunction.toPersianSQL(OnvanJs.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Mahal.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Sharh.Text.Trim()) + "')  ");
                    Id.Text = str;

                }
                DataTable dt1 = new DataTable();
                dt1 = ClsFunction.FunQry(false, "select Id from H_Table_JalaseMBahs where Id='" + ClsFunction.Val(Dg4.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                //' حالت افزودن سطر جدید در گرید
                if (dt1.Rows.Count < 1)
                {



                    // Same per-meeting Id scheme as the other grids: MaxId filtered on this IdJ.
                    ClsFunction.FunQry(false, " insert into H_Table_JalaseMBahs( IdJ, Id, code_dy, MBahs, TedadMo, TedadMa)values('" + ClsFunction.Val(Id.Text) + "','" + ClsFunction.MaxId("H_Table_JalaseMBahs", "", " and IdJ='" + SqlLiteral(Id.Text.Trim()) + "' ") + "','" + ClsFunction.code_dy + "',N'" + SqlLiteral(Dg4.CurrentRow.Cells[1].Value) + "',N'" + SqlLiteral(Dg4.CurrentRow.Cells[2].Value) + "',N'" + SqlLiteral(Dg4.CurrentRow.Cells[3].Value) + "')  ");





                }
                else
                {
                    ClsFunction.FunQry(false, "update H_Table_JalaseMBahs set MBahs = N'" + SqlLiteral(Dg4.CurrentRow.Cells[1].Value) + "',TedadMo = N'" + SqlLiteral(Dg4.CurrentRow.Cells[2].Value) + "',TedadMa = N'" + SqlLiteral(Dg4.CurrentRow.Cells[3].Value) + "' where  Id='" + ClsFunction.Val(Dg4.CurrentRow.Cells["Id"].Value.ToString()) + "' and IdJ='" + ClsFunction.Val(Id.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'  ");


                }

                // Runs after the subject row is saved, as in the other three handlers.
                SetEdite();
            }
            catch
            {


            }
        }
    }
}
