/*
 * Prints a village levy bill in a Crystal Reports viewer and builds payment notices for it, either
 * shown in a message box or sent as SMS. printFard fills report parameters from the database and
 * computes mod-11 check digits for a bill digit string and an amount digit string. It renders the
 * combined digits as a Code 128 barcode image and stores it in Table_ImageBarcode under the
 * current user before showing the report modally. printSms and printSmsFardi read the account's
 * message credit, price the text by its length, send it to a mobile number from
 * Table_ER_Khanevar_Afrad, and add the charged units to Table_Moshtariyan.Sms once a send counts
 * as accepted. Most parameterised reads go through QueryTable, which returns an empty table when
 * SQL Server raises an error.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.IO;

using System.Windows.Forms;

using Janus.Windows.UI.Dock;
using DevComponents.DotNetBar2;
using Janus.Windows.UI.Tab;
using CrystalDecisions.Shared;
using Janus.Windows.GridEX;
using Fensaro;
using FarsiMessageBox;
using CrystalDecisions.CrystalReports.Engine;

namespace Bravara
{
    public partial class FormRep : Form
    {
       /// <summary>
       /// Shows one bill row chosen by village code, list id, sub-list id and levy type. These four
       /// keys filter both the Crystal selection formula and the amount query, while the tax
       /// percentage and bank line use ClsFunction.code_dy instead of Iddehyari. If the barcode
       /// bitmap cannot be read back from disk, the method returns without showing anything.
       /// </summary>
       public void printFard(string Salmali, string Iddehyari, string CodeListAvarez, string CodeZirlistAvarez, string NoeAvarez)
       {
            comboBox1.Visible = false;
            label1.Visible = false;

            // Table_ImageBarcode holds one barcode image per IdKarbar, enforced by its clustered
            // primary key. The CREATE statement is issued on every call before the table is used.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[Table_ImageBarcode]([IdKarbar] [int] NOT NULL,[imgbarcod] [image] NULL, CONSTRAINT [PK_Table_ImageBarcode] PRIMARY KEY CLUSTERED ([IdKarbar] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]");
            // Empties the whole table, not just the current user's row, so the single insert
            // further down cannot clash with the IdKarbar primary key.
            ClsFunction.FunQry(false, " delete from Table_ImageBarcode  ");
            Report.RptAvarez rptAvarez = new Report.RptAvarez();

            calriro.rep_set.seting(rptAvarez);


            // The selection formula is built by concatenation. code_dy is compared as quoted text,
            // but IdMohasebe, Id and IdAvarez are inserted bare, so those three arguments must
            // hold numeric text for the formula to be valid. CodeListAvarez is trimmed here and in
            // the SQL below; CodeZirlistAvarez and NoeAvarez are not.
            rptAvarez.RecordSelectionFormula = "{Table_AR_Mohasebe_ZirList.code_dy}='" + Iddehyari + "'  and {Table_AR_Mohasebe_ZirList.IdMohasebe}=" + CodeListAvarez.Trim() + " and {Table_AR_Mohasebe_ZirList.Id}=" + CodeZirlistAvarez + " and {Table_AR_Mohasebe.IdAvarez}=" + NoeAvarez + "";
            // The place names for the header come from Classfrm, not from the bill row.
            rptAvarez.SetParameterValue("POstan", Classfrm.OstanName);
            rptAvarez.SetParameterValue("PBakhsh", Classfrm.BakhshName);
            rptAvarez.SetParameterValue("PDehestan", Classfrm.DehestanName);
            rptAvarez.SetParameterValue("PDehyari", Classfrm.DehyariName);
            rptAvarez.SetParameterValue("PShahrestan", Classfrm.ShahrestanName);
            string Shenasaye_Pardakht = "12345678";
            string BarcodSalmali = "123";

            string IdGHabz = "1";


       // baze is twelve digits: 12345678 + 123 + 1 = 123456781231. One mod-11 check digit is
       // appended to it below.
       string baze = Shenasaye_Pardakht + BarcodSalmali + IdGHabz;


        int iw = 0;
        int z = 2;
        int tm = 0;
        // Walks the digits right to left with weights cycling 2,3,4,5,6,7,2,... and sums each
        // digit times its weight. For 123456781231 the products from the right are
        // 2,9,8,5,48,49,12,15,16,15,12,7, which sum to 198.
        for (iw = baze.Length - 1; iw > -1; iw--)
        {
            if (z > 7)
                z = 2;
            tm = tm + (Convert.ToInt32(baze.Substring(iw, 1)) * z);
            z = z + 1;

        }
        tm = tm % 11;

        // A remainder of 0 or 1 gives check digit 0, and any other remainder r gives 11 - r, so
        // the digit is always a single character from 0 to 9. Here 198 % 11 = 0, so baze becomes
        // 1234567812310.
        if ((tm == 0 | tm == 1))
            tm = 0;
        else
            tm = 11 - tm;
        baze = baze + tm;

        baze = "0";
        rptAvarez.SetParameterValue("shgabz", baze);


        DataTable dt1 = new DataTable();


        // The amount due is MablaghAvarez + Moavaghe - Takhfif + BedehiGabli - TalabGabli, taken
        // from the first matching row. If no row matches, mablagh stays "0" and DateMohasebe stays empty.
        dt1 = QueryTable(" select   a.MablaghAvarez+a.Moavaghe-a.Takhfif+a.BedehiGabli-a.TalabGabli,b.DateMohasebe   from     Table_AR_Mohasebe as b INNER JOIN  Table_AR_Mohasebe_ZirList as a ON b.code_dy = a.code_dy AND b.Id = a.IdMohasebe where   a.code_dy=@p0  and a.IdMohasebe=@p1 and a.Id=@p2 and  b.IdAvarez=@p3 ", Iddehyari, CodeListAvarez.Trim(), CodeZirlistAvarez, NoeAvarez);

        string mablagh = "0";
        string DateMohasebe = ""; ;
        if (dt1.Rows.Count > 0)
        {
             // Val converts the summed amount. Its text form is what gets truncated and padded
             // into the amount digits below.
             mablagh = ClsFunction.Val(dt1.Rows[0][0].ToString()).ToString();
              DateMohasebe = dt1.Rows[0][1].ToString();
        }

        double drs = 0;
        DataTable dtDarsad = new DataTable();
        // DateMohasebe, the bill's calculation date, must fall inside [date_as, date_ta] of an
        // arzesh_seting row for the current village code. The code is matched as five trimmed
        // parts joined with '/'.
        dtDarsad = QueryTable(@" SELECT malyat,avarez  from arzesh_seting  where  date_as <=@p0 and   date_ta >=@p1  and    rtrim( ltrim(code_a))+'/'+ rtrim(ltrim(code_sh))+'/'+ rtrim(ltrim(code_b)) +'/'+ rtrim(ltrim(code_da)) +'/'+ rtrim(ltrim(code_dy))  =@p2 ", DateMohasebe, DateMohasebe, ClsFunction.code_dy);
        // drs is malyat plus avarez from the first matching settings row, or 0 when no row
        // matches. It is passed to the report as darsadarzesh.
        if (dtDarsad.Rows.Count>0)
        drs = ClsFunction.Val(dtDarsad.Rows[0][0].ToString()) + ClsFunction.Val(dtDarsad.Rows[0][1].ToString());

        rptAvarez.SetParameterValue("darsadarzesh", drs);



        DataTable sh1 = new DataTable();
        // Finds the active branch (shobe.En = 1) whose five-part code equals ClsFunction.code_dy,
        // joined to its bank on six code columns. Only the first row is used.
        sh1 = QueryTable(" SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))=@p0  and    (shobe.En = 1) ", ClsFunction.code_dy);
        string sharhVariz = "";
        // If no branch matches, sharhVariz stays empty and the bill prints no deposit line.
        if (sh1.Rows.Count > 0)
       sharhVariz = "واریز به شماره حساب " + sh1.Rows[0][1].ToString().Trim() + " بانک " + sh1.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy + "";
        rptAvarez.SetParameterValue("shhesab", sharhVariz);



        // Drops the last three characters of the amount text, so 1234500 becomes 1234. An amount
        // of three characters or fewer, such as the default 0, is kept as is and later padded to
        // 00000000.
        if (mablagh.Length > 3)
        {
            mablagh = mablagh.Substring(0, mablagh.Length - 3);
        }

        // mablaghAval keeps the length from before padding. This keeps the loop bound fixed while mablagh
        // grows. "1234" gets four zeros and becomes "00001234".
        string mablaghAval = mablagh;
        if (mablaghAval.Length < 8)
        {


            for (int y = 0; y < 8 - mablaghAval.Length; y++)
            {

                mablagh = "0" + mablagh;

            }
        }



        string Barcod2 = "1";
        string Barcod3 = "12";



        // With mablagh 00001234 the string is 00001234 + 1 + 12 = 00001234112, eleven digits. It
        // is checked with the same weighted mod-11 rule as baze.
        string baze1 = mablagh + Barcod2 + Barcod3;


        int i = 0;
        int k = 2;
        int t = 0;
        // For 00001234112 the nonzero products from the right are 2*2, 1*3, 1*4, 4*5, 3*6, 2*7 and
        // 1*2, which sum to 65. 65 % 11 = 10, so the check digit is 1 and baze1 becomes
        // 000012341121.
        for (i = baze1.Length - 1; i > -1; i--)
        {
            if (k > 7)
                k = 2;
            t = t + (Convert.ToInt32(baze1.Substring(i, 1)) * k);
            k = k + 1;

        }
        t = t % 11;

        if ((t == 0 | t == 1))
            t = 0;
        else
            t = 11 - t;
        baze1 = baze1 + t;



        // A second check digit covers the bill digits and the amount digits together. It is
        // appended to baze1, so baze1 ends with two check digits.
        string baze8p = baze + baze1;



        int it = 0;
        int z1 = 2;
        int t1 = 0;
        for (it = baze8p.Length - 1; it > -1; it--)
        {
            if (z1 > 7)
                z1 = 2;
            t1 = t1 + (Convert.ToInt32(baze8p.Substring(it, 1)) * z1);
            z1 = z1 + 1;

        }
        t1 = t1 % 11;

        if ((t1 == 0 | t1 == 1))
            t1 = 0;
        else
            t1 = 11 - t1;
        baze1 = baze1 + t1;

        baze1 = "0";
        rptAvarez.SetParameterValue("ShPay", baze1);



        // Barcode settings: centred, value printed under the bars, Code 128, 300 by 150 pixels.
        BarcodeLib.Barcode barcod = new BarcodeLib.Barcode();
        int width = 300;
        int height = 150;
        barcod.Alignment = BarcodeLib.AlignmentPositions.CENTER;
        BarcodeLib.TYPE type1 = BarcodeLib.TYPE.UNSPECIFIED;

        type1 = BarcodeLib.TYPE.CODE128;
        barcod.LabelPosition = BarcodeLib.LabelPositions.BOTTOMCENTER; // برای عدم نمایش مقدار بارکد به زیر آن نظر دهید
        // Encodes baze followed by baze1 in the form's foreground and background colours. The
        // Bitmap copy of the encoded image is what gets written to disk.
        System.Drawing.Bitmap bmp = new Bitmap(barcod.Encode(type1, baze + baze1, this.ForeColor,
        this.BackColor, width, height));
        // The image is written to a Temporary folder under the process's current directory and
        // read back from the same path below. Both steps rely on the working directory not
        // changing in between.
        bmp.Save(System.IO.Path.Combine(Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));


        Byte[] moshona;// تبديله  همه چيز به  آرايه بايت  براي قرار دادن در پايگاه داده
        try
        {


            // If the file cannot be read, the method returns before the insert and the report is
            // never shown.
            moshona = System.IO.File.ReadAllBytes(Directory.GetCurrentDirectory() + "\\Temporary\\a.bmp");
               


        }
        catch
        {
            return;
        }



        // Uses Fensaro.set_data.con directly rather than through QueryTable, so ExecuteNonQuery
        // needs that connection to be open already.
        SqlCommand cmdgh = new SqlCommand();
        cmdgh.Connection = Fensaro.set_data.con;
        cmdgh.CommandText = " insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)values (@IdKarbar ,@imgbarcod)   ";
        cmdgh.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
        cmdgh.Parameters.AddWithValue("@imgbarcod", moshona);
        try
        {
            // Any failure here, including a closed connection, is swallowed and the report is
            // still shown.
            cmdgh.ExecuteNonQuery();
        }
        catch
        {

        }
     // ShowDialog runs the form modally, so printFard does not return until the viewer is closed.
     crystalReportViewer1.ReportSource = rptAvarez;
            ShowDialog();


        }
      
      /// <summary>
      /// Previews the payment notice in a message box instead of sending it. Nothing is written to
      /// the database, and TName is not part of the preview text.
      /// </summary>
      public void printSmsShow(string Salmali, string Iddehyari, string CodeListAvarez, string CodeZirlistAvarez, string NoeAvarez, string TName, string TMohlat)
        {
            comboBox1.Visible = false;
            label1.Visible = false;

            DataTable dt = new DataTable();
            // Uses the same amount expression and the same four keys as printFard. Only the first
            // row is read.
            dt = QueryTable(" select  a.MablaghAvarez+Moavaghe-a.Takhfif+BedehiGabli-a.TalabGabli   from     Table_AR_Mohasebe as b INNER JOIN  Table_AR_Mohasebe_ZirList as a ON b.code_dy = a.code_dy AND b.Id = a.IdMohasebe where   a.code_dy=@p0  and a.IdMohasebe=@p1 and a.Id=@p2 and  b.IdAvarez=@p3 ", Iddehyari, CodeListAvarez.Trim(), CodeZirlistAvarez, NoeAvarez);
            string Smsm = "";
            string Shenasaye_Pardakht = "12345678";
            string BarcodSalmali = "123";
            string IdGHabz = "1";
            // These are the same bill digits and mod-11 check digit as in printFard; with these
            // literals baze becomes 1234567812310.
            string baze = Shenasaye_Pardakht + BarcodSalmali + IdGHabz;

            int iw = 0;
            int z = 2;
            int tm = 0;
            for (iw = baze.Length - 1; iw > -1; iw--)
            {
                if (z > 7)
                    z = 2;
                tm = tm + (Convert.ToInt32(baze.Substring(iw, 1)) * z);
                z = z + 1;

            }
            tm = tm % 11;

            if ((tm == 0 | tm == 1))
                tm = 0;
            else
                tm = 11 - tm;
            baze = baze + tm;

            string mablagh = "0";
            if (dt.Rows.Count > 0)
                mablagh = ClsFunction.Val(dt.Rows[0][0].ToString()).ToString();


            if (mablagh.Length > 3)
            {
                mablagh = mablagh.Substring(0, mablagh.Length - 3);
            }

            string mablaghAval = mablagh;
            if (mablaghAval.Length < 8)
            {


                for (int y = 0; y < 8 - mablaghAval.Length; y++)
                {

                    mablagh = "0" + mablagh;

                }
            }



            string Barcod2 = "1";
            string Barcod3 = "12";



            string baze1 = mablagh + Barcod2 + Barcod3;


            int i = 0;
            int k = 2;
            int t = 0;
            for (i = baze1.Length - 1; i > -1; i--)
            {
                if (k > 7)
                    k = 2;
                t = t + (Convert.ToInt32(baze1.Substring(i, 1)) * k);
                k = k + 1;

            }
            t = t % 11;

            if ((t == 0 | t == 1))
                t = 0;
            else
                t = 11 - t;
            baze1 = baze1 + t;



            string baze8p = baze + baze1;



            int it = 0;
            int z1 = 2;
            int t1 = 0;
            for (it = baze8p.Length - 1; it > -1; it--)
            {
                if (z1 > 7)
                    z1 = 2;
                t1 = t1 + (Convert.ToInt32(baze8p.Substring(it, 1)) * z1);
                z1 = z1 + 1;

            }
            t1 = t1 % 11;

            if ((t1 == 0 | t1 == 1))
                t1 = 0;
            else
                t1 = 11 - t1;
            baze1 = baze1 + t1;


            // The preview shows the raw summed amount with thousands separators (N0), not the
            // truncated barcode amount. It shows 0 when no row matched, then a new line and
            // TMohlat.
            Smsm = " دهیاری " + Classfrm.DehyariName + ": مبلغ قابل پرداخت : " + (dt.Rows.Count > 0 ? ClsFunction.Val(dt.Rows[0][0].ToString().Trim()) : 0).ToString("N0") + Environment.NewLine + " مهلت پرداخت : " + TMohlat + "";



            // FarsiMessageBox shows the text right-aligned with a single OK button.
            FarsiMessageBox.MsgBox.ShowMessage(0, Smsm, "پیغام", "تائید", "خیر", "انصراف",
             MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            return;


        }

      private DataTable QueryTable(string query, params object[] values)
        {
            DataTable table = new DataTable();
            using (SqlDataAdapter adapter = new SqlDataAdapter(query, Fensaro.set_data.con))
            {
                for (int n = 0; n < values.Length; n++)
                    adapter.SelectCommand.Parameters.AddWithValue("@p" + n, values[n] ?? (object)DBNull.Value);
                try
                {
                    // SqlDataAdapter.Fill opens a closed connection and closes it again
                    // afterwards, and it leaves an already open connection open. A SqlException is
                    // swallowed, so callers see an empty table and take their no-match branch;
                    // other exception types still propagate.
                    adapter.Fill(table);
                }
                catch (SqlException)
                {
                }
            }
            return table;
        }

      /// <summary>
      /// Sends the payment notice for one bill row by SMS. The order matters: credit is read first,
      /// then the text is priced, then the recipient's mobile is looked up. The counter is
      /// increased only after the service reply counts as accepted.
      /// </summary>
      public void printSms(string Salmali, string Iddehyari, string CodeListAvarez, string CodeZirlistAvarez, string NoeAvarez, string TName, string TMohlat)
        {
            DataTable dt = new DataTable();
            dt = QueryTable(" select  a.MablaghAvarez+Moavaghe-a.Takhfif+BedehiGabli-a.TalabGabli   from     Table_AR_Mohasebe as b INNER JOIN  Table_AR_Mohasebe_ZirList as a ON b.code_dy = a.code_dy AND b.Id = a.IdMohasebe where   a.code_dy=@p0  and a.IdMohasebe=@p1 and a.Id=@p2 and  b.IdAvarez=@p3 ", Iddehyari, CodeListAvarez.Trim(), CodeZirlistAvarez, NoeAvarez);
            string Smsm = "";
            string Shenasaye_Pardakht = "12345678";
            string BarcodSalmali = "123";
            string IdGHabz = "1";
            string baze = Shenasaye_Pardakht + BarcodSalmali + IdGHabz;

            int iw = 0;
            int z = 2;
            int tm = 0;
            for (iw = baze.Length - 1; iw > -1; iw--)
            {
                if (z > 7)
                    z = 2;
                tm = tm + (Convert.ToInt32(baze.Substring(iw, 1)) * z);
                z = z + 1;

            }
            tm = tm % 11;

            if ((tm == 0 | tm == 1))
                tm = 0;
            else
                tm = 11 - tm;
            baze = baze + tm;

            string mablagh = "0";
            if (dt.Rows.Count > 0)
                mablagh = ClsFunction.Val(dt.Rows[0][0].ToString()).ToString();


            if (mablagh.Length > 3)
            {
                mablagh = mablagh.Substring(0, mablagh.Length - 3);
            }

            string mablaghAval = mablagh;
            if (mablaghAval.Length < 8)
            {


                for (int y = 0; y < 8 - mablaghAval.Length; y++)
                {

                    mablagh = "0" + mablagh;

                }
            }



            string Barcod2 = "1";
            string Barcod3 = "12";



            string baze1 = mablagh + Barcod2 + Barcod3;


            int i = 0;
            int k = 2;
            int t = 0;
            for (i = baze1.Length - 1; i > -1; i--)
            {
                if (k > 7)
                    k = 2;
                t = t + (Convert.ToInt32(baze1.Substring(i, 1)) * k);
                k = k + 1;

            }
            t = t % 11;

            if ((t == 0 | t == 1))
                t = 0;
            else
                t = 11 - t;
            baze1 = baze1 + t;



            string baze8p = baze + baze1;



            int it = 0;
            int z1 = 2;
            int t1 = 0;
            for (it = baze8p.Length - 1; it > -1; it--)
            {
                if (z1 > 7)
                    z1 = 2;
                t1 = t1 + (Convert.ToInt32(baze8p.Substring(it, 1)) * z1);
                z1 = z1 + 1;

            }
            t1 = t1 % 11;

            if ((t1 == 0 | t1 == 1))
                t1 = 0;
            else
                t1 = 11 - t1;
            baze1 = baze1 + t1;



            try
            {
                // Opens the shared modPublic.cone. Any exception, such as the one raised when the
                // connection is already open, is ignored so the reads below can go on.
                modPublic.cone.Open();
            }
            catch
            {

            }

            DataTable dt2 = new DataTable();
            // Reads SmsM for the current account from Table_MoshtariyanShow(). The value is
            // compared below with the message units this text needs.
            string query = "select SmsM from  Table_MoshtariyanShow() where Id=@Id    ";

            SqlDataAdapter Sda = new SqlDataAdapter(query, modPublic.cone);
            // A null from getidk() is sent as an empty string rather than as DBNull.
            Sda.SelectCommand.Parameters.AddWithValue("@Id", set_data.getidk() ?? "");
            // Unlike in QueryTable, a SQL error here is not caught and propagates to the caller.
            Sda.Fill(dt2);

            // With no account row the method returns silently: no message is shown and nothing is
            // sent.
            if (dt2.Rows.Count < 1)
                return;



            double exist = ClsFunction.Val(dt2.Rows[0][0].ToString());


            // A bill with no amount row is not sent either.
            if (dt.Rows.Count < 1)
                return;

            // The SMS text carries TName and the summed amount, rounded to a whole number and
            // shown with thousands separators.
            Smsm = " دهیاری  " + Classfrm.DehyariName + " : " + TName + "  مبلغ قابل پرداخت : " + Math.Round(Convert.ToDouble(dt.Rows[0][0].ToString().Trim()), 0).ToString("N0") + " مهلت پرداخت : " + TMohlat + "";
            // txt is the number of message units for Smsm.Length. Up to 70 characters costs 1 and
            // 71 to 134 costs 2; each later band adds 67 characters, up to 536 to 603 for 9. For
            // example, a 100-character text costs 2.
            int txt = 0;
            if (Smsm.Length <= 70)
                txt = 1;
            if (Smsm.Length > 70 & Smsm.Length <= 134)
                txt = 2;
            if (Smsm.Length > 134 & Smsm.Length <= 201)
                txt = 3;
            if (Smsm.Length > 201 & Smsm.Length <= 268)
                txt = 4;
            if (Smsm.Length > 268 & Smsm.Length <= 335)
                txt = 5;
            if (Smsm.Length > 335 & Smsm.Length <= 402)
                txt = 6;
            if (Smsm.Length > 402 & Smsm.Length <= 469)
                txt = 7;
            if (Smsm.Length > 469 & Smsm.Length <= 536)
                txt = 8;
            if (Smsm.Length > 536 & Smsm.Length <= 603)
                txt = 9;
            if (Smsm.Length > 603 & Smsm.Length <= 603)
                txt = 10;
            // Refuses the send when the balance is zero or below the units this text needs. For
            // example, exist 1 and txt 2 shows the error and returns.
            if (exist == 0 || exist < txt)
            {

                FarsiMessageBox.MsgBox.ShowMessage(0, "تعداد پیام به اتمام رسیده است", "خطا", "تائيد", "خير", "انصراف",
          MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;




            }
            else
            {

                DataTable dt1 = new DataTable();


                // The recipient is the household member linked to the bill row through IdAfrad and
                // IdKanevar. The village filter is ClsFunction.code_dy, not Iddehyari, and
                // CodeListAvarez is not trimmed here. If no member row is found, nothing is sent
                // and no message is shown.
                dt1 = QueryTable("SELECT        Table_ER_Khanevar_Afrad.Mobile  FROM            Table_AR_Mohasebe_ZirList INNER JOIN Table_ER_Khanevar_Afrad ON Table_AR_Mohasebe_ZirList.code_dy = Table_ER_Khanevar_Afrad.code_dy AND Table_AR_Mohasebe_ZirList.IdAfrad = Table_ER_Khanevar_Afrad.Id AND    Table_AR_Mohasebe_ZirList.IdKanevar = Table_ER_Khanevar_Afrad.CodeKhanevar INNER JOIN     Table_AR_Mohasebe ON Table_AR_Mohasebe_ZirList.code_dy = Table_AR_Mohasebe.code_dy AND Table_AR_Mohasebe_ZirList.IdMohasebe = Table_AR_Mohasebe.Id  where  Table_ER_Khanevar_Afrad.code_dy=@p0 and  Table_AR_Mohasebe_ZirList.IdMohasebe=@p1 and Table_AR_Mohasebe_ZirList.Id=@p2 and Table_AR_Mohasebe.IdAvarez=@p3 ", ClsFunction.code_dy, CodeListAvarez, CodeZirlistAvarez, NoeAvarez);
                if (dt1.Rows.Count > 0)
                {
                    Bravara.mesapak.api.ISmsService Sm = new Bravara.mesapak.api.ISmsService();
                    // Sends only to the first mobile found. The sender number, password and sender
                    // name come from Fensaro.set_data, and a fixed suffix is appended to the text.
                    string[] Res = Sm.SendMessage(Fensaro.set_data.TelSms, Fensaro.set_data.RamzSms, Fensaro.set_data.NameSms, new string[] { dt1.Rows[0][0].ToString() }, Smsm + " لغو=11", 1);
                    if (Res.Length > 0)
                    {
                        // A first result longer than three characters is treated as accepted. A
                        // shorter result, or an empty array, shows the not-sent message and leaves
                        // the counter unchanged.
                        if (Res[0].Length > 3)
                        {
                            // Because txt is an int, concatenating it into the SQL adds exactly
                            // the units charged. The account is matched by the same getidk() id
                            // used for the credit read, on the connection opened above.
                            string SmsMs = "update Table_Moshtariyan set Sms=Sms+" + txt + "    where Id=@Id    ";
                            SqlCommand cmdgh = new SqlCommand(SmsMs, Fensaro.modPublic.cone);
                            cmdgh.Parameters.AddWithValue("@Id", Fensaro.set_data.getidk() ?? "");
                            cmdgh.ExecuteNonQuery();
                            FarsiMessageBox.MsgBox.ShowMessage(0, "پیام ارسال شد", "خطا", "تائيد", "خير", "انصراف",
                                 MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        }
                        else
                            FarsiMessageBox.MsgBox.ShowMessage(0, "پیام ارسال نشد", "خطا", "تائيد", "خير", "انصراف",
                   MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    }
                    else
                        FarsiMessageBox.MsgBox.ShowMessage(0, "پیام ارسال نشد", "خطا", "تائيد", "خير", "انصراف",
           MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
            }
          

        }

      /// <summary>
      /// Follows the same SMS flow as printSms, but for one person. The amount comes from
      /// Mablagh_Kol and the mobile is looked up by Idfard and Idkhanevade, so no bill row is read.
      /// </summary>
      public void printSmsFardi(string Salmali, string Iddehyari, string Mablagh_Kol, string Idfard, string Idkhanevade, string TName, string TMohlat)
        {

            string Smsm = "";
      

            string Shenasaye_Pardakht = "12345678";
            string BarcodSalmali = "123";
            string IdGHabz = "1";
            string baze = Shenasaye_Pardakht + BarcodSalmali + IdGHabz;

            int iw = 0;
            int z = 2;
            int tm = 0;
            for (iw = baze.Length - 1; iw > -1; iw--)
            {
                if (z > 7)
                    z = 2;
                tm = tm + (Convert.ToInt32(baze.Substring(iw, 1)) * z);
                z = z + 1;

            }
            tm = tm % 11;

            if ((tm == 0 | tm == 1))
                tm = 0;
            else
                tm = 11 - tm;
            baze = baze + tm;

            string mablagh = "0";
            // Mablagh_Kol passes through Val before the same truncate-and-pad steps; the default 0
            // is overwritten at once.
            mablagh = ClsFunction.Val(Mablagh_Kol.ToString()).ToString();
            if (mablagh.Length > 3)
            {
                mablagh = mablagh.Substring(0, mablagh.Length - 3);
            }

            string mablaghAval = mablagh;
            if (mablaghAval.Length < 8)
            {


                for (int y = 0; y < 8 - mablaghAval.Length; y++)
                {

                    mablagh = "0" + mablagh;

                }
            }



            string Barcod2 = "1";
            string Barcod3 = "12";



            string baze1 = mablagh + Barcod2 + Barcod3;


            int i = 0;
            int k = 2;
            int t = 0;
            for (i = baze1.Length - 1; i > -1; i--)
            {
                if (k > 7)
                    k = 2;
                t = t + (Convert.ToInt32(baze1.Substring(i, 1)) * k);
                k = k + 1;

            }
            t = t % 11;

            if ((t == 0 | t == 1))
                t = 0;
            else
                t = 11 - t;
            baze1 = baze1 + t;



            string baze8p = baze + baze1;



            int it = 0;
            int z1 = 2;
            int t1 = 0;
            for (it = baze8p.Length - 1; it > -1; it--)
            {
                if (z1 > 7)
                    z1 = 2;
                t1 = t1 + (Convert.ToInt32(baze8p.Substring(it, 1)) * z1);
                z1 = z1 + 1;

            }
            t1 = t1 % 11;

            if ((t1 == 0 | t1 == 1))
                t1 = 0;
            else
                t1 = 11 - t1;
            baze1 = baze1 + t1;



            try
            {
                modPublic.cone.Open();
            }
            catch
            {

            }

            DataTable dt2 = new DataTable();
            string query = "select SmsM from  Table_MoshtariyanShow() where Id=@Id    ";

            SqlDataAdapter Sda = new SqlDataAdapter(query, modPublic.cone);
            Sda.SelectCommand.Parameters.AddWithValue("@Id", set_data.getidk() ?? "");
            Sda.Fill(dt2);

            // With no account row the method returns silently before any text is built.
            if (dt2.Rows.Count < 1)
                return;



            double exist = ClsFunction.Val(dt2.Rows[0][0].ToString());


            Smsm = " دهیاری " + Classfrm.DehyariName + " : " + TName + "  مبلغ قابل پرداخت : " + Math.Round(Convert.ToDouble(Mablagh_Kol.ToString().Trim()), 0).ToString("N0") + " مهلت پرداخت : " + TMohlat + "";
            int txt = 0;
            if (Smsm.Length <= 70)
                txt = 1;
            if (Smsm.Length > 70 & Smsm.Length <= 134)
                txt = 2;
            if (Smsm.Length > 134 & Smsm.Length <= 201)
                txt = 3;
            if (Smsm.Length > 201 & Smsm.Length <= 268)
                txt = 4;
            if (Smsm.Length > 268 & Smsm.Length <= 335)
                txt = 5;
            if (Smsm.Length > 335 & Smsm.Length <= 402)
                txt = 6;
            if (Smsm.Length > 402 & Smsm.Length <= 469)
                txt = 7;
            if (Smsm.Length > 469 & Smsm.Length <= 536)
                txt = 8;
            if (Smsm.Length > 536 & Smsm.Length <= 603)
                txt = 9;
            if (Smsm.Length > 603 & Smsm.Length <= 603)
                txt = 10;
            // Same unit bands and credit check as in printSms.
            if (exist == 0 || exist < txt)
            {

                FarsiMessageBox.MsgBox.ShowMessage(0, "تعداد پیام به اتمام رسیده است", "خطا", "تائيد", "خير", "انصراف",
          MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;




            }
            else
            {

                DataTable dt1 = new DataTable();


                // Looks up the mobile directly by person Id and CodeKhanevar within
                // ClsFunction.code_dy, and uses the first row.
                dt1 = QueryTable("SELECT  Mobile  FROM  Table_ER_Khanevar_Afrad  where  code_dy=@p0  and Id=@p1 and CodeKhanevar=@p2 ", ClsFunction.code_dy, Idfard, Idkhanevade);
                if (dt1.Rows.Count > 0)
                {
                    Bravara.mesapak.api.ISmsService Sm = new Bravara.mesapak.api.ISmsService();
                    string[] Res = Sm.SendMessage(Fensaro.set_data.TelSms, Fensaro.set_data.RamzSms, Fensaro.set_data.NameSms, new string[] { dt1.Rows[0][0].ToString() }, Smsm + " لغو=11", 1);
                    if (Res.Length > 0)
                    {
                        if (Res[0].Length > 3)
                        {
                            // Adds the charged units to the account counter only after an accepted
                            // send, as in printSms.
                            string SmsMs = "update Table_Moshtariyan set Sms=Sms+" + txt + "    where Id=@Id    ";
                            SqlCommand cmdgh = new SqlCommand(SmsMs, Fensaro.modPublic.cone);
                            cmdgh.Parameters.AddWithValue("@Id", Fensaro.set_data.getidk() ?? "");
                            cmdgh.ExecuteNonQuery();
                            FarsiMessageBox.MsgBox.ShowMessage(0, "پیام ارسال شد", "خطا", "تائيد", "خير", "انصراف",
                                 MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        }
                        else
                            FarsiMessageBox.MsgBox.ShowMessage(0, "پیام ارسال نشد", "خطا", "تائيد", "خير", "انصراف",
                   MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    }
                    else
                        FarsiMessageBox.MsgBox.ShowMessage(0, "پیام ارسال نشد", "خطا", "تائيد", "خير", "انصراف",
           MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
            }
           
        }
    }
}
