/*
 * Builds and shows Crystal Reports documents on this form: one printout for a dehyari's calculated
 * charges list, and a set of licence printouts picked through comboBox1. printGroup fills an
 * RptAvarez report with selection rules and parameters drawn from the database and
 * ClsFunction/Classfrm fields. It also draws a Code128 barcode, stores it in Table_ImageBarcode
 * under the current user's IdKarbar, and opens the form modally. The licence path needs two steps:
 * a stub method sets the chap field and resets comboBox1, and the resulting SelectedIndexChanged
 * event calls the print method that matches chap.
 */
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Fensaro;
using Bravara.Report;


using CrystalDecisions.CrystalReports;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using CrystalDecisions.Windows.Forms;
using System.Data.SqlClient;
using Janus.Windows.GridEX;
using Miritor;
using set_data = Fensaro.set_data;
using System.IO;
using System.Drawing.Imaging;
using barcodeStandard = BarcodeLib.Barcode;
using BarcodeLib;

namespace Bravara
{
    public partial class FormRep : Form
    {
        /// <summary>
        /// Doubles each single quote so a value can sit inside a quoted SQL literal; null becomes
        /// an empty string, so "O'Neil" yields "O''Neil".
        /// </summary>
        private static string SqlEsc(string value)
        {
            return (value ?? "").Replace("'", "''");
        }

        /// <summary>
        /// Iddehyari and CodeListAvarez choose which rows of Table_AR_Mohasebe_ZirList the report
        /// shows; Salmali is not read here. The form is shown modally at the end, so the call
        /// returns only after the user closes the report.
        /// </summary>
        public void printGroup(string Salmali, string Iddehyari, string CodeListAvarez)
        {
            //========================================
            #region -------------------------------

            comboBox1.Visible = false;
            label1.Visible = false;  
            // Issued on every call; the table keeps at most one barcode image per IdKarbar,
            // because that column is its primary key.
            ClsFunction.FunQry(false, "CREATE TABLE [dbo].[Table_ImageBarcode]( "+
                                      "[IdKarbar] [int] NOT NULL,[imgbarcod] [image] NULL, "+
 " CONSTRAINT [PK_Table_ImageBarcode] PRIMARY KEY CLUSTERED  ([IdKarbar] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] "+
 ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] ");
            // Empties the table before this user's image is inserted below, so the insert does not
            // collide with a row left by an earlier print.
            ClsFunction.FunQry(false, " delete from Table_ImageBarcode  ");
            RptAvarez RptC = new RptAvarez();
            calriro.rep_set.seting(RptC);

            // CodeListAvarez is trimmed and placed unquoted, so it must be numeric for the formula
            // to parse; Iddehyari is compared as a quoted string.
            RptC.RecordSelectionFormula = "{Table_AR_Mohasebe_ZirList.code_dy}='" + Iddehyari + "'  and {Table_AR_Mohasebe_ZirList.IdMohasebe}="+CodeListAvarez.Trim();
            // The place-name parameters come from static Classfrm fields, which must be filled
            // before printGroup runs.
            RptC.SetParameterValue("POstan", Classfrm.OstanName);
            RptC.SetParameterValue("PBakhsh", Classfrm.BakhshName);
            RptC.SetParameterValue("PDehestan", Classfrm.DehestanName);
            RptC.SetParameterValue("PDehyari", Classfrm.DehyariName);
            RptC.SetParameterValue("PShahrestan", Classfrm.ShahrestanName);

          


            string aa1 = "12345678";
            string aa2 = "123";
            string aa3 = "1";   
            string sh = aa1 + aa2 + aa3;//شماره حساب بانک
            int j = 0, n = 2, ac1 = 0;
            j = sh.Length - 1;
            while (j > -1)
            {
                if (n > 7) n = 2;
                ac1 = ac1 + (System.Convert.ToInt32(sh.Substring(j, 1)) * (n));
                n = n + 1;
                j = j - 1;
            }
            ac1 %= 11;
            if ((ac1 == 0) | (ac1 == 1)) ac1 = 0; else ac1 = 11 - ac1;
            sh = sh + ac1; 
            sh = "0"; // شماره چک جدید

            // sh holds "0" at this point; the same value goes into the shgabz parameter, the
            // second check digit below and the barcode text.
            RptC.SetParameterValue("shgabz",sh);

            

            DataTable dt3 = new DataTable();

            // The single column is the amount due: charge plus arrears minus discount plus prior
            // debt minus prior credit, together with the calculation date for the same list.
            dt3 = ClsFunction.FunQry(false, " select   a.MablaghAvarez+a.Moavaghe-a.Takhfif+a.BedehiGabli-a.TalabGabli,b.DateMohasebe " +
                                              "  from     Table_AR_Mohasebe as b INNER JOIN  " +
                                              " Table_AR_Mohasebe_ZirList as a ON b.code_dy = a.code_dy AND b.Id = a.IdMohasebe " +
                                             " where   a.code_dy='"+SqlEsc(Iddehyari)+"'  and "+
                                               " a.IdMohasebe='"+SqlEsc(CodeListAvarez.Trim())+"' ");
            string zarib = "0";

            string DateMohasebe = "";

            // With no matching row, zarib stays "0" and DateMohasebe stays empty, which then
            // matches only settings whose date range covers the empty string.
            if (dt3.Rows.Count > 0)
            {
                zarib = ClsFunction.Val(dt3.Rows[0][0].ToString()).ToString();
                DateMohasebe=dt3.Rows[0][1].ToString();
            }
                
            // Drops the last three characters, so an amount of 1250000 becomes "1250"; strings of
            // three characters or fewer, such as "0", are kept.
            if (zarib.Length > 3)
            zarib = zarib.Substring(0, zarib.Length - 3);

            // anr1 keeps the length from before padding, so the loop bound 8 - anr1.Length stays
            // fixed while zarib grows; "1250" receives 4 zeros and becomes "00001250".
            string anr1 = zarib;


            if (anr1.Length < 8)
            {
                for (int i = 0; i < 8 - anr1.Length; i++)
                    zarib = "0" + zarib;
            }
            

            // A fixed three-digit suffix "112" goes after the eight-digit amount, giving an
            // 11-digit string.
            string anr2 =
                        "1" +
                        "12";

            string anr = zarib + anr2;
            j = 0;
            n = 2;
            ac1 = 0;
            // Weighted mod-11 check: digits are read from the right with weights 2,3,4,5,6,7
            // repeating. For "00001250112" the products are 4,3,4,0,30,14,2 and then zeros,
            // summing to 57.
            j = anr.Length - 1;
            while (j > -1)
            {
                if (n > 7) n = 2;
                ac1 = ac1 + (System.Convert.ToInt32(anr.Substring(j, 1)) * (n));
                n = n + 1;
                j = j - 1;
            }
            ac1 %= 11;
            // 57 mod 11 is 2, so the digit is 11 - 2 = 9 and anr becomes "000012501129"; a
            // remainder of 0 or 1 gives digit 0, which keeps the result to one character.
            if ((ac1 == 0) | (ac1 == 1)) ac1 = 0; else ac1 = 11 - ac1;
            anr = anr + ac1;//فقط حاصله 

            // A second check digit is computed over sh followed by anr. With sh = "0" and anr =
            // "000012501129", the weighted sum is 75; 75 mod 11 is 9, so 2 is appended and anr
            // becomes "0000125011292".
            string anrSh = sh + anr;
            j = 0;
            n = 2;
            ac1 = 0;
            j = anrSh.Length - 1;
            while (j > -1)
            {
                if (n > 7) n = 2;
                ac1 = ac1 + (System.Convert.ToInt32(anrSh.Substring(j, 1)) * (n));
                n = n + 1;
                j = j - 1;
            }
            ac1 %= 11;
            if ((ac1 == 0) | (ac1 == 1)) ac1 = 0; else ac1 = 11 - ac1;
            anr = anr + ac1;//فقط حاصله رقم کنترل
            double darsad = 0;

            #region دریافت درصد مالیات و عوارض
            DataTable dt = new DataTable();
            // Looks up tax and charge rates whose date_as..date_ta range contains the calculation
            // date, comparing dates as strings, for the settings row whose five code columns,
            // trimmed and joined with '/', equal ClsFunction.code_dy.
            dt = ClsFunction.FunQry(false, " SELECT malyat,avarez " +
                                              "  from arzesh_seting  where " +
                                             " date_as <='" + SqlEsc(DateMohasebe) + "' and " +
                                               "   date_ta >='" + SqlEsc(DateMohasebe) + "'  and " +
                                                "   rtrim( ltrim(code_a))+'/'+ rtrim(ltrim(code_sh))+'/'+ "
                                                 + " rtrim(ltrim(code_b)) +'/'+ rtrim(ltrim(code_da)) +'/'+ rtrim(ltrim(code_dy))  " +
                                               "  ='" + SqlEsc(ClsFunction.code_dy) + "' ");
            // The percentage is malyat plus avarez from the first matching row; with no row it
            // stays 0.
            if (dt.Rows.Count > 0)
            {
                darsad = ClsFunction.Val(dt.Rows[0][0].ToString()) + ClsFunction.Val(dt.Rows[0][1].ToString());
            }
            #endregion

            RptC.SetParameterValue("darsadarzesh", darsad);





            #region واریز به شماره حساب 
            DataTable dt2 = new DataTable();
            // Joins banks to their branches on the five location codes and keeps only enabled
            // branches (En = 1) of the current dehyari, using the same slash-joined code match as
            // above.
            dt2 = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax "+
" FROM            bank INNER JOIN "+
"    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND "+
"     bank.code_ba = shobe.code_b1 AND "+
"     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy "+
" WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))"+
"  ='" + SqlEsc(ClsFunction.code_dy) + "'  and " +
" (shobe.En = 1) ");
            string Azzarz = "";
            if (dt2.Rows.Count > 0)
            {
                // The account number shown on the slip is read from the branch's fax column. With
                // no enabled branch, shhesab receives an empty string.
                Azzarz = "واریز به شماره حساب " + dt2.Rows[0][1].ToString().Trim() + " بانک " + dt2.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;

            }


            RptC.SetParameterValue("shhesab", Azzarz);
            #endregion

            // ShPay is fixed at "0"; it is passed to the report and also forms the tail of the
            // barcode text.
            string ShPay= "0";
            RptC.SetParameterValue("ShPay", ShPay);






            #region barcode
            // BarcodeLib encoder set to centre the bars and put the human-readable label under
            // them; the symbology is switched from UNSPECIFIED to CODE128 before encoding.
            barcodeStandard b = new barcodeStandard();
            int iw = 300;
            int ih = 150;
            b.Alignment = AlignmentPositions.CENTER;
            TYPE type = TYPE.UNSPECIFIED;
            type = TYPE.CODE128;
            b.LabelPosition = LabelPositions.BOTTOMCENTER;

            // The barcode text is sh followed by ShPay, 300x150 pixels, drawn in the form's own
            // colours.
            Bitmap image = new Bitmap(b.Encode(type, sh + ShPay, this.ForeColor, this.BackColor, iw, ih));
            // The bitmap goes to a.bmp in a Temporary folder under the working directory and is
            // read back as bytes so it can be stored in an image column.
            image.Save(System.IO.Path.Combine(Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));
            byte[] a;
            try
            {
                // If the file cannot be read, the method returns silently. The report is then
                // never assigned and the form is not shown.
                a = File.ReadAllBytes(Directory.GetCurrentDirectory() + "\\Temporary\\a.bmp");
            }
            catch
            {
                return;
            }
            // Uses the shared connection in set_data.con, so that connection must already be open;
            // the bytes are sent as a parameter, not spliced into the SQL text.
            System.Data.SqlClient.SqlCommand cmx1 = new System.Data.SqlClient.SqlCommand();
            cmx1.Connection = set_data.con;
            cmx1.CommandText = " insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)" +
                               "values (@IdKarbar ,@imgbarcod)   ";

            cmx1.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            cmx1.Parameters.AddWithValue("@imgbarcod", a);
             // Insert errors are swallowed, so the report still opens without this user's barcode
             // row.
             try
             {
                 cmx1.ExecuteNonQuery();
             }
             catch
             {
             }
            #endregion


            // The report is attached only after all parameters are set, and ShowDialog blocks
            // until the user closes the form.
            crystalReportViewer1.ReportSource = RptC;
            this.ShowDialog();
            





            #endregion
            //========================================
        }
        /// <summary>
        /// Escape closes the form, which ends the modal ShowDialog in printGroup.
        /// </summary>
        private void FormRep_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                this.Close();
            }
        }

        /// <summary>
        /// Dispatches on the chap field, which is set by stub methods such as parvanehTagiror1, and
        /// passes the chosen combo index as the copy/layout selector. Every branch reads its
        /// arguments from ClsFunction fields; the final "0" or "1" separates the A and B variants.
        /// </summary>
        private void comboBox1_SelectedIndexChanged(object sender, EventArgs e)
        {

            DataTable dt = new DataTable();
            // Loads the licence row for the current dehyari and ClsFunction.IDP2; its Ersal flag
            // picks between two print methods in some branches.
            dt = ClsFunction.FunQry(false, "select * from H_Table_Parvane4 where code_dy='" + SqlEsc(ClsFunction.code_dy.Trim()) + "' and id ='" + SqlEsc(ClsFunction.IDP2) + "' ");
  


            // The stubs set SelectedItem to null before selecting index 0, which raises this event
            // once with no item; this check ignores that first call.
            if (comboBox1.SelectedItem != null)
            {
                if (chap == "PrintParvane2A")
                    PrintParvane2(ClsFunction.IDP2,
                                  ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "0");


                if (chap == "PrintParvaneCH")
                    PrintParvaneCH(ClsFunction.IDP2,
                                   ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                 ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "0");

                if (chap == "PrintParvaneAstraki")
                PrintParvaneAstraki(ClsFunction.IDP2,
                               ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
             ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2,comboBox1.SelectedIndex, ClsFunction.ch2, "0");

                
                if (chap == "PrintParvane2B")
                    PrintParvane2(ClsFunction.IDP2,
                                  ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "1");
                // This branch, and the parvanehTamdid1A and parvanehTamdid2A branches, read
                // dt.Rows[0], so the licence row must exist; otherwise an exception is thrown
                // before anything prints.
                if (chap == "PrintParvanePayankar2A")
                {
                    // A true Ersal prints through PrintParvanePayankar2_1; otherwise the plain
                    // PrintParvanePayankar2 is used.
                    if (Convert.ToBoolean(dt.Rows[0]["Ersal"]))
                    {
                        PrintParvanePayankar2_1(ClsFunction.IDP2,
                                                ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                        ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "0");

                    }
                    else
                    {
                        PrintParvanePayankar2(ClsFunction.IDP2,
                                              ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                      ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "0");


                    }
                }


                if (chap == "PrintParvanePayankar2B")
                    PrintParvanePayankar2(ClsFunction.IDP2,
                                          ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                  ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "1");
                if (chap == "PrintParvane3A")
                    PrintParvane3(ClsFunction.IDP2,
                                  ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                  ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "0");
                if (chap == "PrintParvanePayankar3A")
                    PrintParvanePayankar3(ClsFunction.IDP2,
                                          ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                  ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "0");
                if (chap == "parvanehTagiror1")
                        parvanehTagiror(ClsFunction.IDP2,
                                              ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                      ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "0");

                if (chap == "parvanehTamdid1A")
                {
                    // A true Ersal selects parvanehTamdid1, and a false one selects
                    // parvanehTamdid1_2.
                    if (Convert.ToBoolean(dt.Rows[0]["Ersal"]))
                    {
                        parvanehTamdid1(ClsFunction.IDP2,
                                                ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                        ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "0");

					}
                    else
                    {
                        parvanehTamdid1_2(ClsFunction.IDP2,
                                              ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                      ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "0");


                    }
                }

                if (chap == "parvanehTamdid2A")
                {
                    // A true Ersal selects parvanehTamdid2, and a false one selects
                    // parvanehTamdid2_1.
                    if (Convert.ToBoolean(dt.Rows[0]["Ersal"]))
                    {
                        parvanehTamdid2(ClsFunction.IDP2,
                                                ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                        ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "0");

					}
                    else
                    {
                        parvanehTamdid2_1(ClsFunction.IDP2,
                                              ClsFunction.s2, ClsFunction.m2, ClsFunction.e12, ClsFunction.s12,
                      ClsFunction.m12, ClsFunction.g2, ClsFunction.ss12, ClsFunction.ss22, ClsFunction.noe2, comboBox1.SelectedIndex, ClsFunction.ch2, "0");


                    }
                }

 
                
            }
        }



        #region پایانه فروش
        /// <summary>
        /// Only records which printout is wanted and triggers the combo event. The event handler
        /// takes its values from ClsFunction fields rather than from these parameters.
        /// </summary>
        public  void parvanehTagiror1(string Id, string s, string m, string e1, string s1,
       string m1, string g, string n1, string n2, string n3, int com1, string ch)
        {//پایانه فروش الحاقیه تغییر

            chap = "parvanehTagiror1";
            // Clearing the selection first makes the next assignment an actual index change, so
            // SelectedIndexChanged fires even if index 0 was already selected. comboBox1 must
            // contain at least one item, or setting index 0 throws.
            comboBox1.SelectedItem = null;
            comboBox1.SelectedIndex = 0;
        }
        public void parvanehTamdid1A(string Id, string s, string m, string e1, string s1,
        string m1, string g, string n1, string n2, string n3, int com1, string ch)
        {//پایانه فروش تمدید نمونه جدید

            // Sets the key that the handler's parvanehTamdid1A branch matches; the Ersal flag
            // there chooses the print method.
            chap = "parvanehTamdid1A";
            comboBox1.SelectedItem = null;
            comboBox1.SelectedIndex = 0;
        }

        public void parvanehTamdid2A(string Id, string s, string m, string e1, string s1,
        string m1, string g, string n1, string n2, string n3, int com1, string ch)
        {//پایانه فروش تمدید نمونه جدید

            // Same reset sequence as above, keyed to the parvanehTamdid2A branch of the handler.
            chap = "parvanehTamdid2A";
            comboBox1.SelectedItem = null;
            comboBox1.SelectedIndex = 0;
        }
        #endregion





      
    }
}
