/*
 * Lists the unpaid charges for one person and household in a grid and prints a combined slip for
 * the rows the user ticks. When the form is shown, DgShow runs a two-part SQL union, one part per
 * charge table, and binds the result to Dg. The print button then sums the ticked rows and hands
 * the totals to Classfrm.SFormRep.PrintParvaneFardiFish. The public fields feed the query, so
 * callers set them before the form is shown.
 */
using System;
using System.Data;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using Fensaro;
using Miritor;
using set_data = Fensaro.set_data;
namespace Bravara
{
    public partial class Frm_AR_PrintAvarez : Form
    {
        #region "متغیر های کلاس"
        /// <summary>
        /// The person id and household code go into both halves of the query after trimming and
        /// doubling single quotes. If they are left empty, the query matches only rows with empty
        /// values.
        /// </summary>
        public String IdSh = "";
        public String Idkh = "";
        /// <summary>
        /// When true, both halves keep only rows dated within the year taken from
        /// set_data.date_roze.
        /// </summary>
        public bool ChSal;
        #endregion
        public Frm_AR_PrintAvarez()
        {
            InitializeComponent();
        }
        private void form_AR_PrintAvarez_Shown(object sender, EventArgs e)
        {
            DgShow();

        }
        public void DgShow()
        {
            string sWhere = "";
            string sWhere2  = "";
            // The year is the first four characters of set_data.date_roze. For example,
            // "1402/05/10" gives the range '1402/01/01' to '1402/12/30', which is compared as text
            // against DateAvarez and TDate2.
            if (ChSal)
            {
                sWhere = "  and  DateAvarez>='" + set_data.date_roze.Substring(0, 4) + "/01/01'  and  DateAvarez<='" + set_data.date_roze.Substring(0, 4) + "/12/30'  ";
                sWhere2 = "  and  TDate2>='" + set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            }

            string s = "";
            // Only when code_dy starts with "04" does the name lookup in the second half also
            // require Active='true'.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                s = "  Active='true'   and ";
            }

            DataTable dt = new DataTable();

            bool Chklog = false;
            // Each half subtracts the amounts already received in Table_Avarez_Daryaft from the
            // charge and keeps a row only while the charge is larger. The first half counts
            // receipts with TAvarez=1, and the second counts those with TAvarez<>1. In the second
            // half, a charge whose name is in the excluded list still returns a row, but its
            // NameAvarez is null. That half also drops any row whose Avarez has no Active='1'
            // entry in Table_AR_M_Avarez.
            dt = ClsFunction.FunQry(Chklog, "select Avarez, (select Name from Table_AR_M_Avarez where Id=a.Avarez and code_dy='" + ClsFunction.code_dy + "') as NameAvarez," +
                                "(Mab-(select isnull(sum(Mablagh),0) from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy and TAvarez=1)) as TMabAvarez2, DateAvarez as TDate2,cast(0 as bit)as Entekhab,Takhpiph as Takhfif,((Mab-Takhpiph)-(select isnull(sum(Mablagh),0) from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy and TAvarez=1)) as Mabkol, '' as TdateP,NameShaksh,Sharh as sharh " +
                                "from Table_AR_MohasebeFardi as a where    IdShaksh='" + IdSh.Trim().Replace("'", "''") + "' and  CodeKhanevar='" +
                                Idkh.Trim().Replace("'", "''") + "'  and ((Mab-Takhpiph) >(select isnull(sum(Mablagh),0)    from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy and TAvarez=1))  and code_dy='" + ClsFunction.code_dy + "' " + sWhere +
                                " union  select Avarez,  (select Name from Table_AR_M_Avarez where " + s + ClsFunction.toPersianSQL(
                                "Name<>N'عوارض بازدید و کارشناسی خارج از حریم طرح هادی' and " +
                                " Name<>N'عوارض توسعه فضای سبز'  and " +
                                "  Name<>N'عوارض کارشناسی' and " +
                                "  Name<>N'عوارض خدمات مدیریت پسماندها مسکونی'  and " +
                                "  Name<>N'عوارض خدمات مدیریت پسماندها غیر مسکونی'  and " +
                                "  Name<>N'پلاک کوبی مسکونی'  and " +
                                "  Name<>N'پلاک کوبی غیر مسکونی'  and " +
                                " Name<>N'عوارض اخذ مجوز تاکسی تلفنی'  and " +
                                " Name<>N'خدمات تصاویر دوربین های مداربسته'  and " +
                                " Name<>N'بهای خدمات گورستان'") + " and " +
                                "  Name<>'عوارض خدمات مدیریت پسماندها مسکونی' and " +
                                "  Name<>N'عوارض خدمات مدیریت پسماندها غیر مسکونی'  and code_dy='" + ClsFunction.code_dy + "' and Id=a.Avarez ) as NameAvarez, " +
                                "(TMabAvarez2-(select isnull(sum(Mablagh),0) from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy and TAvarez<>1)) as TMabAvarez2,TDate2,cast(0 as bit)as Entekhab," +
                                " TMT2 as Takhfif,  ((TMabkol2)-(select isnull(sum(Mablagh),0) from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy and TAvarez<>1))as Mabkol," +
                                "MohatPay as TdateP,TNameShakhash2 as NameShaksh,TSharh2 as sharh " +

                                " from Table_AR_MohasebeFardiParvane as a  where   IdShaksh='" + IdSh.Trim().Replace("'", "''") + "' and " +
                                " CodeKhanevar='" + Idkh.Trim().Replace("'", "''") + "'  and " +
                                "(TMabkol2) >(select isnull(sum(Mablagh),0)    from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy and TAvarez<>1)  and " +
                                "Avarez = (select "+
                                " Id  " +
                                " from Table_AR_M_Avarez where Active = '1' and " +
                                " a.Avarez=Id and a.code_dy=code_dy ) and code_dy='" + ClsFunction.code_dy + "' " + sWhere2 + " ");

            try
            {
                // Any exception from detaching the old source is ignored, so the rebind below
                // still runs.
                Dg.DataSource = null;
            }
            catch
            {

            }
            Dg.DataSource = dt;
            Dg.Row = -2;
            Dg.CurrentColumn = Dg.RootTable.Columns[1];
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            try
            {
                // Clearing every filter-row cell and the filter condition shows the new data
                // unfiltered. A failure here is ignored and does not undo the binding.
                for (int i = 0; i < Dg.RootTable.Columns.Count; i++) Dg.FilterRow.Cells[i].Value = null;
                Dg.RootTable.FilterCondition = null;
            }
            catch
            {

            }
        }
        private void PrintToolStripButton_Click(object sender, EventArgs e)
        {
            String sAvarez = "";
            int pos = 0;
            String Noe = "", NameShakhash = "";
            double sAvarez2 = 0;
            double TkhAvarez2 = 0;
            double MabAvarez2 = 0;
            String TDate = "", TDatePay = "",Sharh="";
            // Only rows whose cell 4 converts to true are counted. In the query's select list that
            // position is Entekhab, and cells 2, 5 and 6 line up with TMabAvarez2, Takhfif and
            // Mabkol.
            for (int i = 0; i < Dg.RowCount; i++)
            {
                if (Convert.ToBoolean(Dg.GetRow(i).Cells[4].Value) == true)
                {

                 
                    if (sAvarez == "")
                    {
                        sAvarez = sAvarez + Dg.GetRow(i).Cells[1].Value;
                    }
                    else
                    {
                        // IndexOf checks the joined text, so a name already found anywhere in it,
                        // even inside a longer name, is not added again. For example, selecting
                        // "X", "Y" and "X" gives "X - Y".
                        pos = sAvarez.IndexOf(Dg.GetRow(i).Cells[1].Value.ToString());
                        if (pos == -1)
                            sAvarez = sAvarez + " - " + Dg.GetRow(i).Cells[1].Value;
                    }

                }
                if (Convert.ToBoolean(Dg.GetRow(i).Cells[4].Value) == true)
                {

                    sAvarez2 = sAvarez2 + Convert.ToDouble(Dg.GetRow(i).Cells[2].Value);

                }
                if (Convert.ToBoolean(Dg.GetRow(i).Cells[4].Value) == true)
                {

                    TkhAvarez2 = TkhAvarez2 + Convert.ToDouble(Dg.GetRow(i).Cells[5].Value);

                }
                if (Convert.ToBoolean(Dg.GetRow(i).Cells[4].Value) == true)
                {

                    MabAvarez2 = MabAvarez2 + Convert.ToDouble(Dg.GetRow(i).Cells[6].Value);

                }


            }
            // With no rows the method returns before printing. Otherwise the date, pay date, name
            // and description come from row 0 whether or not it is ticked, and Noe is always
            // passed as empty.
            if (Dg.RowCount == 0) return;
            if (Dg.GetRow(0).Cells[3].Value.ToString() != "") TDate = Dg.GetRow(0).Cells[3].Value.ToString();
            if (Dg.GetRow(0).Cells[7].Value.ToString() != "") TDatePay = Dg.GetRow(0).Cells[7].Value.ToString();

            NameShakhash = Dg.GetRow(0).Cells[8].Value.ToString();
            if (Dg.GetRow(0).Cells[9].Value.ToString() != "") Sharh = Dg.GetRow(0).Cells[9].Value.ToString();
            Classfrm.SFormRep.PrintParvaneFardiFish(sAvarez.Trim(),Noe, NameShakhash, sAvarez2, TkhAvarez2, MabAvarez2, TDate, TDatePay, Sharh);

        }
    }
}
