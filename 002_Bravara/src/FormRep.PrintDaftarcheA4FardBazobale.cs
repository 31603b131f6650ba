/*
 * Two report-printing entry points of FormRep each fill a report object, set its record selection
 * formula and parameters, attach it to crystalReportViewer1 and then show this form modally.
 * PrintParvaneDaftarcheA4 loads one row set per table into a typed DataSetParvane and hands the
 * whole set to the report. printFardBazobale looks up amounts and rate settings with separate
 * queries, builds a digit string with weighted mod-11 check digits, renders it as a CODE128
 * barcode and stores the image in Table_ImageBarcode for the report to read. Both read shared
 * static state from ClsFunction, Classfrm and Fensaro.set_data, and GetTable runs each lookup
 * query.
 */
using System;
using System.Drawing;
using System.Data;
using System.Windows.Forms;
using System.IO;
using System.Data.SqlClient;
namespace Bravara
{
    public partial class FormRep : Form
    {
        public void PrintParvaneDaftarcheA4(string Id)
        {
            // Hides the combo box and its label, which this report view does not use.
            comboBox1.Visible = false;
            label1.Visible = false;
            // Each call builds a fresh report and dataset, so nothing carries over from an earlier
            // print.
            Report.RepParvaneD RepParvaneD = new Report.RepParvaneD();
            DataSetParvane DataSetPrsolParvaneold = new DataSetParvane();
            SqlDataAdapter DA = new SqlDataAdapter();
            SqlDataAdapter DA3 = new SqlDataAdapter();
            // Selects at most one amzakonadegan row whose date_as..date_ta range contains
            // date_roze and whose amzakonade equals the fixed Persian literal; ORDER BY date_ta
            // DESC keeps the row with the latest end date when several ranges overlap.
            DA3.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan " +
                     "where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N" + "'" + "سوم" + "'" + "and code_a=@code_a " +
                                        " and code_sh=@code_sh" +
                                        " and code_b=@code_b" +
                                        " and code_da=@code_da" +
                                        " and code_dy=@code_dy" + " ORDER BY date_ta DESC", ClsFunction.con);
            // The ?? "" fallbacks matter because SqlClient treats a parameter whose value is null
            // as not supplied, and the query would then fail.
            DA3.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            DA3.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            DA3.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            DA3.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            DA3.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            // The @code_dy parameter here is filled from ClsFunction.code_dya, not from
            // ClsFunction.code_dy as in the Parvane table queries below.
            DA3.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya ?? "");
            // The named table must exist in DataSetParvane; the report binds to it by that name.
            DA3.Fill(DataSetPrsolParvaneold.Tables["amzakonadeganDehyar"]);


            SqlDataAdapter DA2 = new SqlDataAdapter();

            // Same lookup as the one above, but with a different amzakonade literal; its result
            // fills a separate table of the dataset.
            DA2.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan " +
                                      "where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N" + "'" + "ناظر فنی" + "'" + "and code_a=@code_a " +
                                       " and code_sh=@code_sh" +
                                       " and code_b=@code_b" +
                                       " and code_da=@code_da" +
                                       " and code_dy=@code_dy" + " ORDER BY date_ta DESC", ClsFunction.con);
            DA2.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            DA2.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            DA2.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            DA2.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            DA2.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            DA2.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya ?? "");
            DA2.Fill(DataSetPrsolParvaneold.Tables["amzakonadeganNazer"]);



            #region parvane -- table 
            // ParvaneInInternet chooses the connection for all seven Parvane table queries, so
            // every one reads from the same database.
            if (ClsFunction.ParvaneInInternet)
                DA.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DA.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            // code_dy is trimmed here and in the selection formula below, so stored values must
            // match without surrounding spaces.
            DA.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DA.SelectCommand.Parameters.AddWithValue("@id", Id);

            // Fills the main table that the record selection formula filters on; the six queries
            // that follow fill H_Table_Parvane2 to H_Table_Parvane7 with the same code_dy and id
            // key.
            DA.Fill(DataSetPrsolParvaneold.Tables["H_Table_Parvane"]);

            #region  -- table 
            SqlDataAdapter DA11 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                DA11.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DA11.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DA11.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DA11.SelectCommand.Parameters.AddWithValue("@id", Id);

            DA11.Fill(DataSetPrsolParvaneold.Tables["H_Table_Parvane2"]);
            #endregion

            #region  -- table 
            SqlDataAdapter DA12 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                DA12.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DA12.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DA12.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DA12.SelectCommand.Parameters.AddWithValue("@id", Id);

            DA12.Fill(DataSetPrsolParvaneold.Tables["H_Table_Parvane3"]);
            #endregion

            #region  -- table 
            SqlDataAdapter DA13 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                DA13.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DA13.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DA13.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DA13.SelectCommand.Parameters.AddWithValue("@id", Id);

            DA13.Fill(DataSetPrsolParvaneold.Tables["H_Table_Parvane4"]);
            #endregion

            #region  -- table 
            SqlDataAdapter DA14 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                DA14.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DA14.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DA14.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DA14.SelectCommand.Parameters.AddWithValue("@id", Id);

            DA14.Fill(DataSetPrsolParvaneold.Tables["H_Table_Parvane5"]);
            #endregion

            #region  -- table 
            SqlDataAdapter DA15 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                DA15.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DA15.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DA15.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DA15.SelectCommand.Parameters.AddWithValue("@id", Id);

            DA15.Fill(DataSetPrsolParvaneold.Tables["H_Table_Parvane6"]);
            #endregion

            #region  -- table 
            SqlDataAdapter DA16 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                DA16.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DA16.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DA16.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DA16.SelectCommand.Parameters.AddWithValue("@id", Id);

            DA16.Fill(DataSetPrsolParvaneold.Tables["H_Table_Parvane7"]);
            #endregion

            // The data source must be set before seting and the formula so the report sees every
            // filled table.
            RepParvaneD.SetDataSource(DataSetPrsolParvaneold);
            calriro.rep_set.seting(RepParvaneD);
            // Id goes into the formula without quotes, so it must be numeric text, or the report
            // cannot evaluate the formula.
            RepParvaneD.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;

            RepParvaneD.SetParameterValue("name_b", Classfrm.BakhshName);
            RepParvaneD.SetParameterValue("name_dy", Classfrm.DehyariName);
            RepParvaneD.SetParameterValue("name_sh", Classfrm.ShahrestanName);

            crystalReportViewer1.ReportSource = RepParvaneD;
            // ShowDialog blocks until the user closes the viewer.
            this.ShowDialog();



            #endregion
        }

        /// <summary>
        /// Salmali is not read anywhere in the method body. Iddehyari filters the calculation rows
        /// and the report, CodeListAvarez is the IdMohasebe key, CodeZirlistAvarez the sub-list row
        /// Id and NoeAvarez the charge type.
        /// </summary>
        public void printFardBazobale(string Salmali, string Iddehyari, string CodeListAvarez,string CodeZirlistAvarez,string NoeAvarez)
        {
            comboBox1.Visible = false;
            label1.Visible = false;
            // The CREATE TABLE statement is sent on every call. The DELETE that follows empties
            // the table, so the one row inserted at the end is the only barcode image present.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[Table_ImageBarcode]([IdKarbar] [int] NOT NULL,[imgbarcod] [image] NULL, CONSTRAINT [PK_Table_ImageBarcode] PRIMARY KEY CLUSTERED ([IdKarbar] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]");
            // Clearing all rows also keeps the insert below from colliding with an existing
            // IdKarbar primary key.
            ClsFunction.FunQry(false, " delete from Table_ImageBarcode  ");
            Bravara.Report.RptAvarezBaZobale repryalod = new Bravara.Report.RptAvarezBaZobale();
            calriro.rep_set.seting(repryalod);
            // Limits the report to sub-list rows of this dehyari and calculation list;
            // CodeListAvarez is trimmed and placed unquoted, so it must be numeric.
            repryalod.RecordSelectionFormula = "{Table_AR_Mohasebe_ZirList.code_dy}='" + Iddehyari + "'  and {Table_AR_Mohasebe_ZirList.IdMohasebe}=" + CodeListAvarez.Trim();
            repryalod.SetParameterValue("POstan", Classfrm.OstanName);
            repryalod.SetParameterValue("PBakhsh", Classfrm.BakhshName);
            repryalod.SetParameterValue("PDehestan", Classfrm.DehestanName);
            repryalod.SetParameterValue("PDehyari", Classfrm.DehyariName);
            repryalod.SetParameterValue("PShahrestan", Classfrm.ShahrestanName);

            string SHmoshtarak = "12345678";
            string Shshenase = "123";
            string ShFarei = "1";
            string Shpardakt = SHmoshtarak  + Shshenase + ShFarei;
                   int nMod;
            int iTotal_Product = 0;
            int iWeight = 2;
            // Weighted mod-11 check: digits are read from right to left with weights 2,3,...,7
            // that then repeat from 2. The sum mod 11 maps 0 or 1 to digit 0 and any other
            // remainder r to 11 - r. For example, with "12": 2*2 + 1*3 = 7 and 11 - 7 = 4, giving
            // "124".
            nMod = Shpardakt.Length - 1;
                for (; nMod > -1; nMod--)
                {
                    if (iWeight > 7) iWeight = 2;
                    iTotal_Product = iTotal_Product + (System.Convert.ToInt32(Shpardakt.Substring(nMod, 1)) * iWeight);
                    iWeight = iWeight + 1;
                }
                iTotal_Product = iTotal_Product % 11;
                if (iTotal_Product == 0 | iTotal_Product == 1) iTotal_Product = 0;
                else iTotal_Product = 11 - iTotal_Product;
               Shpardakt = Shpardakt + iTotal_Product;
            Shpardakt = "0";
                repryalod.SetParameterValue("shgabz", Shpardakt);




            DataTable dtMohasebe = new DataTable();


            // The first column is an unnamed expression (amount plus arrears minus discount plus
            // prior debt minus prior credit) and is read by index 0. Column 1 is b.DateMohasebe.
            SqlCommand cmdMohasebe = new SqlCommand(" select   a.MablaghAvarez+a.Moavaghe-a.Takhfif+a.BedehiGabli-a.TalabGabli,b.DateMohasebe, a.IdAfrad, a.IdKanevar, b.AzDate, b.TaDate   from     Table_AR_Mohasebe as b INNER JOIN  Table_AR_Mohasebe_ZirList as a ON b.code_dy = a.code_dy AND b.Id = a.IdMohasebe where   a.code_dy=@code_dy  and a.IdMohasebe=@IdMohasebe and a.Id=@Id and  b.IdAvarez=@IdAvarez ", ClsFunction.con);
            cmdMohasebe.Parameters.AddWithValue("@code_dy", Iddehyari ?? "");
            cmdMohasebe.Parameters.AddWithValue("@IdMohasebe", CodeListAvarez.Trim());
            cmdMohasebe.Parameters.AddWithValue("@Id", CodeZirlistAvarez ?? "");
            cmdMohasebe.Parameters.AddWithValue("@IdAvarez", NoeAvarez ?? "");
            dtMohasebe = GetTable(cmdMohasebe);
            string SumAvarez = "0";
            double ArzeshLia = 0;
           
            string AzDate = "";
            DataTable dtx = new DataTable();
            double DarsadarzeshLia_eslahi = 0;
            // When no calculation row matches, SumAvarez stays "0" and AzDate stays empty, and the
            // rate lookup further down runs with an empty date.
            if (dtMohasebe.Rows.Count > 0)
            {
                // Looks for a charge type of this dehyari with Arzesh = '1' and a fixed Persian
                // name; only then is a value-rate setting looked up for the period.
                SqlCommand cmdAvarez = new SqlCommand(" select Name from Table_AR_M_Avarez  where Arzesh='1' and  Name = N'عوارض جمع آوری زباله' and code_dy=@code_dy ", ClsFunction.con);
                cmdAvarez.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.ToString());
                dtx = GetTable(cmdAvarez);
                if (dtx.Rows.Count > 0)
                {
                    // The query compares the trimmed code_a/sh/b/da/dy fields joined with '/'
                    // against ClsFunction.code_dy, so that value must hold the full slash-joined
                    // code. Only settings whose range covers the whole AzDate..TaDate period
                    // match.
                    SqlCommand cmdArzesh = new SqlCommand(" SELECT malyat,avarez  from arzesh_seting  where  date_as <=@AzDate and   date_ta >=@TaDate  and    rtrim( ltrim(code_a))+'/'+ rtrim(ltrim(code_sh))+'/'+ rtrim(ltrim(code_b)) +'/'+ rtrim(ltrim(code_da)) +'/'+ rtrim(ltrim(code_dy))  =@code_dy ", ClsFunction.con);
                    cmdArzesh.Parameters.AddWithValue("@AzDate", dtMohasebe.Rows[0]["AzDate"].ToString().Trim());
                    cmdArzesh.Parameters.AddWithValue("@TaDate", dtMohasebe.Rows[0]["TaDate"].ToString().Trim());
                    cmdArzesh.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.ToString());
                    dtx = GetTable(cmdArzesh);
                    // The rate is the sum of the malyat and avarez columns of the first matching
                    // row.
                    if (dtx.Rows.Count > 0) ArzeshLia = ClsFunction.Val(dtx.Rows[0][0].ToString()) + ClsFunction.Val(dtx.Rows[0][1].ToString());
                }
                DataTable dt2 = new DataTable();
                // The rate found above is pasted into the SQL text. Each matching row gets its
                // base total plus (amount + arrears - discount) * rate / 100, rounded to whole
                // units; for example 200000 at rate 9 adds 18000.
                SqlCommand cmdSum = new SqlCommand(" select  ( a.MablaghAvarez  + a.Moavaghe -  a.Takhfif + a.BedehiGabli  - a.TalabGabli )+round(( a.MablaghAvarez  + a.Moavaghe - a.Takhfif )*"+ArzeshLia+"/100,0) as SumMablagh    FROM            Table_AR_Mohasebe AS b INNER JOIN  Table_AR_Mohasebe_ZirList AS a ON b.code_dy = a.code_dy AND b.Id = a.IdMohasebe INNER JOIN      Table_AR_M_Avarez ON b.IdAvarez = Table_AR_M_Avarez.Id AND b.code_dy = Table_AR_M_Avarez.code_dy  where       Table_AR_M_Avarez.Name = N'عوارض جمع آوری زباله' and   b.AzDate>=@AzDate  and  b.TaDate<=@TaDate  and   a.IdAfrad=@IdAfrad  and  a.IdKanevar=@IdKanevar  and   a.code_dy=@code_dy   ", ClsFunction.con);
                cmdSum.Parameters.AddWithValue("@AzDate", dtMohasebe.Rows[0]["AzDate"].ToString().Trim());
                cmdSum.Parameters.AddWithValue("@TaDate", dtMohasebe.Rows[0]["TaDate"].ToString().Trim());
                cmdSum.Parameters.AddWithValue("@IdAfrad", dtMohasebe.Rows[0]["IdAfrad"].ToString().Trim());
                cmdSum.Parameters.AddWithValue("@IdKanevar", dtMohasebe.Rows[0]["IdKanevar"].ToString().Trim());
                cmdSum.Parameters.AddWithValue("@code_dy", Iddehyari ?? "");
                dt2 = GetTable(cmdSum);
                if (dt2.Rows.Count > 0)
                {
                        // Only the first row of the result is read.
                        DarsadarzeshLia_eslahi = ClsFunction.Val(dt2.Rows[0][0].ToString());
                }
                // The total goes through ClsFunction.Val and back to a string; this text later
                // becomes the amount part of the payment digits.
                SumAvarez = ClsFunction.Val(dtMohasebe.Rows[0][0].ToString()).ToString();
                // Despite its name, AzDate holds b.DateMohasebe (column 1), not b.AzDate.
                AzDate = dtMohasebe.Rows[0][1].ToString();
            }


            // The rate is reset so that the report parameter depends only on the lookup below. The
            // earlier value was used only inside the SQL for the per-period total.
            ArzeshLia = 0;
             
            // Both bounds use the same date, so this matches a setting whose range contains the
            // calculation date.
            SqlCommand cmdArzeshDate = new SqlCommand(" SELECT malyat,avarez  from arzesh_seting  where  date_as <=@AzDate and   date_ta >=@AzDate  and    rtrim( ltrim(code_a))+'/'+ rtrim(ltrim(code_sh))+'/'+ rtrim(ltrim(code_b)) +'/'+ rtrim(ltrim(code_da)) +'/'+ rtrim(ltrim(code_dy))  =@code_dy ", ClsFunction.con);
            cmdArzeshDate.Parameters.AddWithValue("@AzDate", AzDate);
            cmdArzeshDate.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.ToString());
            dtx = GetTable(cmdArzeshDate);
            if (dtx.Rows.Count > 0) ArzeshLia = ClsFunction.Val(dtx.Rows[0][0].ToString()) + ClsFunction.Val(dtx.Rows[0][1].ToString());


            repryalod.SetParameterValue("darsadarzesh", ArzeshLia);
            DataTable dt3 = new DataTable();

            // Finds the enabled branch (shobe.En = 1) whose slash-joined code matches
            // ClsFunction.code_dy, together with its bank name.
            SqlCommand cmdBank = new SqlCommand(" SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))=@code_dy  and    (shobe.En = 1) ", ClsFunction.con);
            cmdBank.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.ToString());
            dt3 = GetTable(cmdBank);


            string pShdastresi = "";
            if (dt3.Rows.Count > 0)
            { 
                      // Only the first branch row is used. Its fax column supplies the account
                      // number text, and the dehyari name comes from ClsFunction.Name_dy.
                      pShdastresi = "واریز به شماره حساب " + dt3.Rows[0][1].ToString().Trim() + " بانک " + dt3.Rows[0][0].ToString().Trim() + " بنام دهیاری "+ClsFunction.Name_dy;
            }
            // An empty string is passed when no enabled branch was found.
            repryalod.SetParameterValue("shhesab", pShdastresi);

            repryalod.SetParameterValue("mabz",1000000);


            

            // Drops the last three characters of the amount. For example, "1234567" becomes
            // "1234".
            string ShMablagh = SumAvarez;
            if (ShMablagh.Length > 3)
                ShMablagh = ShMablagh.Substring(0,ShMablagh.Length-3);
            string ShMablaghTamamKonande = ShMablagh;
            // The loop bound uses ShMablaghTamamKonande, whose length stays fixed while ShMablagh
            // grows. So "1234" receives 8 - 4 = 4 zeros and becomes "00001234", and amounts of 8
            // or more digits are left as they are.
            if (ShMablaghTamamKonande.Length < 8)
            { for (int i = 0; i < 8 - ShMablaghTamamKonande.Length; i++) ShMablagh = "0" + ShMablagh; }
            string ShHesabdastresi = "1";
            string ShProgram = "12";

            // Amount digits, then the account-access digit and the program digits, before the
            // check digit is appended.
            string ShPay = ShMablagh + ShHesabdastresi + ShProgram;

            iTotal_Product = 0;
            iWeight = 2;
            nMod = ShPay.Length - 1;
            // Same weighted mod-11 check digit as above, computed over ShPay.
            for (; nMod > -1; nMod--)
            {
                if (iWeight > 7) iWeight = 2;
                iTotal_Product = iTotal_Product + (System.Convert.ToInt32(ShPay.Substring(nMod, 1)) * iWeight);
                iWeight = iWeight + 1;
            }
            iTotal_Product = iTotal_Product % 11;
            if (iTotal_Product == 0 | iTotal_Product == 1) iTotal_Product = 0;
            else iTotal_Product = 11 - iTotal_Product;
            ShPay = ShPay + iTotal_Product;


            // The second check digit is computed over Shpardakt followed by ShPay, but it is
            // appended to ShPay, not to ZendBacode.
            string ZendBacode = Shpardakt + ShPay;
            iTotal_Product = 0;
            iWeight = 2;
            nMod = ZendBacode.Length - 1;
            for (; nMod > -1; nMod--)
            {
                if (iWeight > 7) iWeight = 2;
                iTotal_Product = iTotal_Product + (System.Convert.ToInt32(ZendBacode.Substring(nMod, 1)) * iWeight);
                iWeight = iWeight + 1;
            }
            iTotal_Product = iTotal_Product % 11;
            if (iTotal_Product == 0 | iTotal_Product == 1) iTotal_Product = 0;
            else iTotal_Product = 11 - iTotal_Product;
            ShPay = ShPay + iTotal_Product;

            ShPay = "0";
            repryalod.SetParameterValue("ShPay", ShPay);


            // Renders the combined digit string as a 300x150 CODE128 image, with the text label
            // centred below, in the form's foreground and background colours.
            BarcodeLib.Barcode b = new BarcodeLib.Barcode();
            int intWidth = 300;
            int intHeight = 150;

            b.Alignment = BarcodeLib.AlignmentPositions.CENTER;
            BarcodeLib.TYPE type = BarcodeLib.TYPE.UNSPECIFIED;

            type = BarcodeLib.TYPE.CODE128;
            b.LabelPosition = BarcodeLib.LabelPositions.BOTTOMCENTER;
            System.Drawing.Image img;

            // Encode returns an Image, which is wrapped in a new Bitmap before it is saved.
            img = new Bitmap(b.Encode(type, Shpardakt + ShPay, this.ForeColor, this.BackColor, intWidth, intHeight));
            // The file goes to a Temporary subfolder of the current working directory and is read
            // back by the same path right after.
            img.Save(System.IO.Path.Combine(System.IO.Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));

            byte[] imgbyte;
            try
            {
                imgbyte = File.ReadAllBytes(System.IO.Directory.GetCurrentDirectory() + @"\Temporary\a.bmp");
              

            }
            catch
            {
                // If the file cannot be read, the method returns without inserting the image or
                // showing the report.
                return;
            }




            SqlCommand cmd = new SqlCommand();
            // This insert uses Fensaro.set_data.con, while the other queries in this method use
            // ClsFunction.con.
            cmd.Connection = Fensaro.set_data.con;
            cmd.CommandText = " insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)values (@IdKarbar ,@imgbarcod)   ";
            // The row is keyed by the current user's IdKarbar.
            cmd.Parameters.AddWithValue("@IdKarbar",ClsFunction.IdKarbar );
            cmd.Parameters.AddWithValue("@imgbarcod", imgbyte);
            try
            {
                // Insert errors are swallowed, so the report still opens, just without a stored
                // barcode image.
                cmd.ExecuteNonQuery();

            }
            catch
            {

            }
            

            crystalReportViewer1.ReportSource = repryalod;
            this.ShowDialog();
        }

        /// <summary>
        /// Runs the command through a SqlDataAdapter, which opens a closed connection for the fill
        /// and closes it again. The result is a new table, empty when no rows match, so callers
        /// check Rows.Count before reading row 0.
        /// </summary>
        private static DataTable GetTable(SqlCommand command)
        {
            DataTable table = new DataTable();
            using (SqlDataAdapter adapter = new SqlDataAdapter(command))
                adapter.Fill(table);
            return table;
        }
    }
}
