/*
 * Builds an arithmetic expression from a comma-separated formula, evaluates it, and adds the
 * result, scaled by the length of a date range, to the form's Variable field. Known keywords in
 * the formula are replaced by numbers looked up in the database. The formula pieces go into
 * listBox1, and a loop walks them in order. It copies operators and literals unchanged and writes
 * keyword values in their place into the shared string S. Some keywords share fields: masahatzamin
 * carries an area, and three withoutMasahat flags decide whether transaction amounts are
 * multiplied by a coefficient from MohasebeZaribArazi. MabnayeMohasebe then chooses the
 * multiplier: one, a day count, a month count, a quarter count or a fraction of a 365-day year.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_Mohasebea : Form
    {

        /// <summary>
        /// The dates are yyyy/MM/dd text passed to ClsFunction.ShamsiTomiladi, and the monthly
        /// branch slices them at fixed offsets 0, 5 and 8. The codes select the household, person,
        /// land, public place and private place rows. Nothing is returned. The result is added to
        /// this.Variable, which is never cleared here, so repeated calls sum their results and the
        /// caller must reset Variable between unrelated runs.
        /// </summary>
        public void MohasebeZirFormul(string DateShoro, string DatePayan, string formul, string MabnayeMohasebe, string codekhanevar, string codefard,
            string CodeZamin , string CodeAmOm , string CodeAmKh
            
            )
        {
            // Every code and both dates go through SqlText before being concatenated into the SQL
            // below; formul and MabnayeMohasebe are not passed through it. The date arithmetic at
            // the end also parses these processed dates.
            codekhanevar = SqlText(codekhanevar);
            codefard = SqlText(codefard);
            CodeZamin = SqlText(CodeZamin);
            CodeAmOm = SqlText(CodeAmOm);
            CodeAmKh = SqlText(CodeAmKh);
            DateShoro = SqlText(DateShoro);
            DatePayan = SqlText(DatePayan);

            // listBox1 holds the formula pieces for the whole method. Later steps look at
            // neighbours by index and at the full item set with Contains, so it must be filled
            // before the loop and left unchanged during it. Pieces are stored untrimmed. Index
            // comparisons trim them, but Contains compares the raw strings, so a piece such as ' *
            // ' with spaces is not found by the Contains checks.
            listBox1.Items.Clear();
            // arrEn is a field that keeps the split pieces; a formula with no commas yields a
            // single piece.
            arrEn = formul.ToString().Split(',');
            for (int i = 0; i < arrEn.Length; i++)
                listBox1.Items.Add(arrEn[i].ToString());
            // S is reset so text from a previous call is not evaluated again. masahatzamin is a
            // shared field that each area keyword sets before appending.
            S = "";
            masahatzamin = 0;

            // Each piece is tested against every block below in turn. Matching is exact and
            // case-sensitive after trimming, and the names are distinct, so at most one block
            // appends for a given piece.
            for (int i = 0; i < listBox1.Items.Count; i++)
            {
                // Anything that is not a keyword is copied through as is, so operators,
                // parentheses and numeric literals go straight into S. For example
                // 'Khanevar2,*,1000' becomes the member count, then '*', then '1000', giving
                // '4*1000' for four members. Every keyword handled below must also appear in this
                // list; otherwise its name would be appended as text next to its value.
                if (listBox1.Items[i].ToString().Trim() != "Khanevar1"
                    && listBox1.Items[i].ToString().Trim() != "Khanevar2"
                    && listBox1.Items[i].ToString().Trim() != "Zamin1"
                    && listBox1.Items[i].ToString().Trim() != "Zamin2"
                    && listBox1.Items[i].ToString().Trim() != "Zamin3"

                    && listBox1.Items[i].ToString().Trim() != "AmOmumi1"
                    && listBox1.Items[i].ToString().Trim() != "AmOmumi2"
                    && listBox1.Items[i].ToString().Trim() != "AmOmumi3"

                    && listBox1.Items[i].ToString().Trim() != "AmKhosusi1"
                    && listBox1.Items[i].ToString().Trim() != "AmKhosusi2"
                    && listBox1.Items[i].ToString().Trim() != "AmKhosusi3"


                    && listBox1.Items[i].ToString().Trim() != "Adavat1"
                    
                    
                    && listBox1.Items[i].ToString().Trim() != "ParvaneKasb1"

                    && listBox1.Items[i].ToString().Trim() != "AMoamelati1"
                    && listBox1.Items[i].ToString().Trim() != "Amoamelati2"




                )
                {
                    S += listBox1.Items[i].ToString().Trim();
                }
                // Khanevar1 always contributes the literal 1, so a term multiplied by it is
                // charged unchanged.
                if (listBox1.Items[i].ToString().Trim() == "Khanevar1")
                {
                    S += "1";

                }
                if (listBox1.Items[i].ToString().Trim() == "Khanevar2")
                {
                    DataTable dt = new DataTable();

                    // Counts members of the household in Table_ER_Khanevar_Afrad for the current
                    // code_dy. A COUNT without GROUP BY returns exactly one row, so Rows[0] exists
                    // and 0 is appended when there are no members.
                    dt = ClsFunction.FunQry(false,
                        "select count(Id) as Tedad from Table_ER_Khanevar_Afrad where CodeKhanevar='" + codekhanevar + "' and code_dy='" + ClsFunction.code_dy + "'");

                    S += dt.Rows[0]["Tedad"].ToString();
                }
                if (listBox1.Items[i].ToString().Trim() == "Zamin1")
                {

                    DataTable dt = new DataTable();
                    // Reads the area of the land row identified by CodeZamin, where Name holds the
                    // person code and LastName the household code. If several rows matched, only
                    // the first is read.
                    dt = ClsFunction.FunQry(false,
                        "select  Masahat from Table_ER_Zamin where code_dy='"+ClsFunction.code_dy+"' and Name='" + codefard + "' and LastName='" + codekhanevar + "' and Id='" + CodeZamin
                        + "'");



                    // Reset before the lookup. When no row matches or Masahat is empty, nothing
                    // below changes the value, so 0 is appended for this token.
                    masahatzamin = 0;
                    if (dt.Rows.Count > 0)
                    {
                        if (dt.Rows[0]["Masahat"].ToString() != "")
                        {
                           
                                masahatzamin = System.Convert.ToDecimal(dt.Rows[0]["Masahat"].ToString());
                            // Forward check: the next two pieces, trimmed and joined, tell whether
                            // this area stands directly before '*AMoamelati1'. In that case the
                            // area becomes 1, because the AMoamelati1 amount is multiplied by a
                            // coefficient from MohasebeZaribArazi, which is given this land's
                            // Masahat. For 'Zamin1,*,AMoamelati1' the pieces join to
                            // 'Zamin1*AMoamelati1' and 1 is appended; for 'Zamin1,*,500' the
                            // Masahat is kept.
                            if (listBox1.Items.Count>i+2)
                            {
                                string esmeFormul=listBox1.Items[i].ToString().Trim()+listBox1.Items[i+1].ToString().Trim()+listBox1.Items[i+2].ToString().Trim();
                                if (esmeFormul.Trim()=="Zamin1*AMoamelati1")
                                    masahatzamin = 1;
                                else
                                {
                                    masahatzamin = System.Convert.ToDecimal(dt.Rows[0]["Masahat"].ToString());
                                }
                            }
                            // This check runs after the forward one and can only set the area to 1.
                            // A 1 set by the forward check is kept.
                            if ((i - 2) > -1)
                            {
                                string esmeFormul = listBox1.Items[i - 2].ToString().Trim() + listBox1.Items[i - 1].ToString().Trim() + listBox1.Items[i].ToString().Trim();
                                if (esmeFormul.Trim() == "AMoamelati1*Zamin1")
                                    masahatzamin = 1;
                            }

                            // Whole-formula check: the formula counts as a single product when the
                            // raw pieces include '*' but none of '+', '-' or '/', and there are
                            // more than three pieces. In that case the area becomes 1 if
                            // AMoamelati1 appears anywhere. This runs last, so when it applies it
                            // overrides both neighbour checks, and it sets the area back to
                            // Masahat when AMoamelati1 is absent. Example:
                            // 'Zamin1,*,Zamin2,*,AMoamelati1' has five pieces and only '*', so the
                            // area becomes 1 although AMoamelati1 is not adjacent.
                            if (!listBox1.Items.Contains("+") &&
                                !listBox1.Items.Contains("-") && 
                                !listBox1.Items.Contains("/") &&
                                listBox1.Items.Contains("*")&&
                                listBox1.Items.Count>3
                                )
                            {
                                if (listBox1.Items.Contains("AMoamelati1"))
                                    masahatzamin = 1;
                                else
                                {
                                    masahatzamin = System.Convert.ToDecimal(dt.Rows[0]["Masahat"].ToString().Trim());

                                }
                            }
                        }
                        else
                        {
                            masahatzamin= masahatzamin;
                        }
                    }
                    else
                    {
                        masahatzamin= masahatzamin;
                    }
                    S +=  masahatzamin;
                }
                if (listBox1.Items[i].ToString().Trim() == "Zamin2")
                {
                    DataTable dt = new DataTable();

                    // Counts the same land row only when its Chah flag is '1'. COUNT always yields
                    // one row, so 0 is appended when the flag is not set or the row is absent.
                    dt = ClsFunction.FunQry(false,
                        " select count(Id) as countTedad from Table_ER_Zamin where code_dy='" + ClsFunction.code_dy + "' and Name='" + codefard + "' and LastName='" + codekhanevar + "' and Chah='1' and Id='" + CodeZamin
                        + "'");
                    S += dt.Rows[0]["countTedad"].ToString();
                }
                if (listBox1.Items[i].ToString().Trim() == "Zamin3")
                {
                    DataTable dt = new DataTable();

                    // Same as Zamin2 but tests the Sanad flag.
                    dt = ClsFunction.FunQry(false,
                        " select count(Id) as countTedad from Table_ER_Zamin where code_dy='" + ClsFunction.code_dy + "' and Name='" + codefard + "' and LastName='" + codekhanevar + "' and Sanad='1' and Id='" + CodeZamin
                        + "'");
                    S += dt.Rows[0]["countTedad"].ToString();
                }
                if (listBox1.Items[i].ToString().Trim() == "AmOmumi1")
                {
                    DataTable dt = new DataTable();

                    // Takes MasahatArseZ of public place CodeAmOm only when its owner matches this
                    // household and person. The owner is looked up through LastNameMalek in
                    // View_Khanevar_Zamin, and its CodeKhanevar and IdFard, cast to text and
                    // joined, must equal codekhanevar followed by codefard. For example household
                    // 12 and person 3 are compared as the string '123'.
                    dt = ClsFunction.FunQry(false,
                        " select MasahatArseZ from Table_ER_Amaken_Om where code_dy='" + ClsFunction.code_dy + "'" +
                        " and Id='" + CodeAmOm+"' " +
                        " and '" + codekhanevar + codefard +
                        "'=  (select (cast (CodeKhanevar as nvarchar(10))+ cast (IdFard as nvarchar(10))) from View_Khanevar_Zamin where Id= Table_ER_Amaken_Om.LastNameMalek and code_dy='"+ClsFunction.code_dy+"') ");
                    // Reset so an empty field, or a place that fails the owner test, yields 0. The
                    // += below therefore acts as a plain assignment.
                    masahatzamin = 0;

                    if (dt.Rows.Count > 0)
                    {
                        if (dt.Rows[0]["MasahatArseZ"].ToString() != "")
                            masahatzamin += System.Convert.ToDecimal(dt.Rows[0]["MasahatArseZ"].ToString());
                        else
                        {
                            masahatzamin= masahatzamin;
                        }
                    }
                    else
                    {
                        masahatzamin= masahatzamin;
                    }
                    S +=  masahatzamin;
                }
                if (listBox1.Items[i].ToString().Trim() == "AmOmumi2")
                {
                    DataTable dt = new DataTable();

                    // Same owner test as AmOmumi1, reading MasahatAyanZ instead of MasahatArseZ.
                    dt = ClsFunction.FunQry(false,
                        " select MasahatAyanZ from Table_ER_Amaken_Om where code_dy='" + ClsFunction.code_dy + "'" +
                        " and Id='" + CodeAmOm + "' " +
                        " and '" + codekhanevar + codefard +
                        "'=  (select (cast (CodeKhanevar as nvarchar(10))+ cast (IdFard as nvarchar(10))) from View_Khanevar_Zamin where Id= Table_ER_Amaken_Om.LastNameMalek and code_dy='" + ClsFunction.code_dy + "') ");
                    masahatzamin = 0;
                    
                    if (dt.Rows.Count > 0)
                    {
                        if (dt.Rows[0]["MasahatAyanZ"].ToString() != "")
                            masahatzamin += System.Convert.ToDecimal(dt.Rows[0]["MasahatAyanZ"].ToString());
                        else
                        {
                            masahatzamin= masahatzamin;
                        }
                    }
                    else
                    {
                        masahatzamin = masahatzamin ;
                    }
                    S +=  masahatzamin;
                }
                if (listBox1.Items[i].ToString().Trim() == "AmOmumi3")
                {
                    DataTable dt = new DataTable();

                    // Counts the public place only when it passes the owner test and parvaneDarad
                    // is '1'. The single COUNT row gives 0 when either condition fails.
                    dt = ClsFunction.FunQry(false,
                        " select count(Id) as countTedad from Table_ER_Amaken_Om where code_dy='" + ClsFunction.code_dy + "'" +
                        " and Id='" + CodeAmOm + "' " +
                        " and '" + codekhanevar + codefard +
                        "'=  (select (cast (CodeKhanevar as nvarchar(10))+ cast (IdFard as nvarchar(10))) from View_Khanevar_Zamin where Id= Table_ER_Amaken_Om.LastNameMalek and code_dy='" + ClsFunction.code_dy + "') " +
                        "  and parvaneDarad='1'");
                    S += dt.Rows[0]["countTedad"].ToString();

                }

                if (listBox1.Items[i].ToString().Trim() == "AmKhosusi1")
                {
                    DataTable dt = new DataTable();

                    // Reads MasahatArseZ of private place CodeAmKh from
                    // View_Khanevar_Zamin_AmKh_AmOm. Household and person are matched by the same
                    // joined-text comparison as for public places, but against the view's own
                    // columns rather than through a subquery.
                    dt = ClsFunction.FunQry(false,
                        " select MasahatArseZ from View_Khanevar_Zamin_AmKh_AmOm where code_dy='" + ClsFunction.code_dy + "'" +
                        " and CodeAmKh='" + CodeAmKh + "' " +
                        " and '" + codekhanevar + codefard +
                        "'=cast(CodeKhanevar as nvarchar(10))+cast(IdFard as nvarchar(10)) "
                        );
                    // Reset so that no row or an empty MasahatArseZ appends 0.
                    masahatzamin = 0;
                    if (dt.Rows.Count > 0)
                    {
                        if (dt.Rows[0]["MasahatArseZ"].ToString() != "")
                        {
                            masahatzamin = System.Convert.ToDecimal(dt.Rows[0]["MasahatArseZ"].ToString());
                            // Same neighbour and whole-formula rules as Zamin1. The area becomes 1
                            // when it stands next to '*AMoamelati1' on either side, or when it is
                            // inside a pure product that contains AMoamelati1. When the
                            // whole-formula check applies, it again has the last word.
                            if (listBox1.Items.Count > i + 2)
                            {
                                string esmeFormul = listBox1.Items[i].ToString().Trim() + listBox1.Items[i + 1].ToString().Trim() + listBox1.Items[i + 2].ToString().Trim();
                                if (esmeFormul.Trim() == "AmKhosusi1*AMoamelati1")
                                    masahatzamin = 1;
                                else
                                {
                                    masahatzamin = System.Convert.ToDecimal(dt.Rows[0]["MasahatArseZ"].ToString());
                                }
                            }
                            if ((i - 2) > -1)
                            {
                                string esmeFormul = listBox1.Items[i - 2].ToString().Trim() + listBox1.Items[i - 1].ToString().Trim() + listBox1.Items[i].ToString().Trim();
                                if (esmeFormul.Trim() == "AMoamelati1*AmKhosusi1")
                                    masahatzamin = 1;
                            }

                            if (!listBox1.Items.Contains("+") &&
                                !listBox1.Items.Contains("-") &&
                                !listBox1.Items.Contains("/") &&
                                listBox1.Items.Contains("*") &&
                                listBox1.Items.Count > 3
                                )
                            {
                                if (listBox1.Items.Contains("AMoamelati1"))
                                    masahatzamin = 1;
                                else
                                {
                                    masahatzamin = System.Convert.ToDecimal(dt.Rows[0]["MasahatArseZ"].ToString().Trim());

                                }
                            }
                        }
                        else
                        {
                            masahatzamin = masahatzamin;
                        }
                    }
                    else
                    {
                        masahatzamin = masahatzamin;
                    }
                    S += masahatzamin;
                }
                if (listBox1.Items[i].ToString().Trim() == "AmKhosusi2")
                {
                    DataTable dt = new DataTable();

                    // MasahatAyanZ from the same view and filters as AmKhosusi1, without the
                    // AMoamelati1 rules. The value is 0 when no row matches or the field is empty.
                    dt = ClsFunction.FunQry(false,
                        " select MasahatAyanZ from View_Khanevar_Zamin_AmKh_AmOm where code_dy='" + ClsFunction.code_dy + "'" +
                        " and CodeAmKh='" + CodeAmKh + "' " +
                        " and '" + codekhanevar + codefard +
                        "'=cast(CodeKhanevar as nvarchar(10))+cast(IdFard as nvarchar(10)) "
                        );
                    masahatzamin = 0;

                    if (dt.Rows.Count > 0)
                    {
                        if (dt.Rows[0]["MasahatAyanZ"].ToString() != "")
                            masahatzamin += System.Convert.ToDecimal(dt.Rows[0]["MasahatAyanZ"].ToString());
                        else
                        {
                            masahatzamin = masahatzamin;
                        }
                    }
                    else
                    {
                        masahatzamin = masahatzamin;
                    }
                    S +=  masahatzamin;
                }

                if (listBox1.Items[i].ToString().Trim() == "AmKhosusi3")
                {
                    DataTable dt = new DataTable();

                    // Counts matching private places with parvaneDarad '1'; COUNT again guarantees
                    // one row.
                    dt = ClsFunction.FunQry(false,
                        " select count(CodeAmKh) as countTedad from View_Khanevar_Zamin_AmKh_AmOm where code_dy='" + ClsFunction.code_dy + "'" +
                        " and CodeAmKh='" + CodeAmKh+ "' " +
                        "  and parvaneDarad='1' and '" + codekhanevar + codefard +
                        "'=cast(CodeKhanevar as nvarchar(10))+cast(IdFard as nvarchar(10)) "
                        );
                    S += dt.Rows[0]["countTedad"].ToString();

                }






                if (listBox1.Items[i].ToString().Trim() == "Adavat1")
                {
                    DataTable dt = new DataTable();

                    // Counts every Table_ER_Adavat row of this person and household for code_dy.
                    // No land or place code narrows the count.
                    dt = ClsFunction.FunQry(false,
                        " select count(Id) as countTedad from Table_ER_Adavat where code_dy='" + ClsFunction.code_dy + "'" +
                        " and Name='" + codefard + "' and LastName='" + codekhanevar + "' "); 
                    S += dt.Rows[0]["countTedad"].ToString();
                }




                if (listBox1.Items[i].ToString().Trim() == "ParvaneKasb1")
                {
                    DataTable dt = new DataTable();

                    // Counts Table_ER_Parvane rows of this person and household, with the same
                    // filters as Adavat1.
                    dt = ClsFunction.FunQry(false,
                        " select count(Id) as countTedad from Table_ER_Parvane where code_dy='" + ClsFunction.code_dy + "'" +
                        " and Name='" + codefard + "' and LastName='" + codekhanevar + "' "); 
                    S += dt.Rows[0]["countTedad"].ToString();
                }


                // AMoamelati1 appends a money amount built from the rate periods in
                // Table_AR_Am_Arse that overlap the date range. It first sets three shared flags.
                // If any of them is false, every amount added below is multiplied by the land
                // coefficient.
                if (listBox1.Items[i].ToString().Trim() == "AMoamelati1")
                {
                    // withoutMasahatJolo looks forward: it is false only when the next two pieces
                    // form '*Zamin1' or '*AmKhosusi1'. With fewer than two pieces after this one
                    // it is true.
                    if (listBox1.Items.Count > i + 2)
                    {
                        string esmeFormul = listBox1.Items[i].ToString().Trim() + listBox1.Items[i + 1].ToString().Trim() + listBox1.Items[i + 2].ToString().Trim();
                        if (esmeFormul.Trim() == "AMoamelati1*Zamin1" || esmeFormul.Trim()=="AMoamelati1*AmKhosusi1")
                        {
                            withoutMasahatJolo = false;
                        }
                        else
                        {
                            withoutMasahatJolo = true;
                            
                        }
                    }
                    else
                    {
                        withoutMasahatJolo = true;
                    }
                    // withoutMasahatAghab looks backward the same way. At the first two positions
                    // there is nothing before to check, so it is true.
                    if ((i - 2) > -1)
                    {
                        string esmeFormul = listBox1.Items[i - 2].ToString().Trim() + listBox1.Items[i - 1].ToString().Trim() + listBox1.Items[i ].ToString().Trim();
                        if (esmeFormul.Trim() == "Zamin1*AMoamelati1" || esmeFormul.Trim()=="AmKhosusi1*AMoamelati1")
                        {
                            withoutMasahatAghab = false;
                            
                        }
                        else
                        {
                            withoutMasahatAghab = true;
                        }
                    }
                    else
                    {
                        withoutMasahatAghab = true;
                    }

                    // withoutMasahatKolli is false only for a pure product, meaning '*' present,
                    // no '+', '-' or '/', and more than three pieces, that also contains Zamin1 or
                    // AmKhosusi1 anywhere. The three flags pair with the checks in Zamin1 and
                    // AmKhosusi1 that turn the area into 1.
                    if (!listBox1.Items.Contains("+") &&
                    !listBox1.Items.Contains("-") &&
                    !listBox1.Items.Contains("/") &&
                    listBox1.Items.Contains("*")&&
                    listBox1.Items.Count>3
                    )
                    {
                        if (listBox1.Items.Contains("Zamin1") || listBox1.Items.Contains("AmKhosusi1"))
                            withoutMasahatKolli = false;
                        else
                        {
                            withoutMasahatKolli = true;
                        }
                    }
                    else
                    {
                        withoutMasahatKolli = true;
                    }


                    // mablagh sums one Mablagh per rate period found. d1 and d2 hold the part of
                    // the requested range still to be covered, and the while loop stops once they
                    // are set to empty.
                    decimal mablagh = 0;

                    string d1 = DateShoro;
                    string d2 = DatePayan;
                    // Each pass queries rate rows for this land's block and sub-block whose rate
                    // record starts on or before d1 or within d1..d2, ordered by CodeArzesh. The
                    // date filters compare the yyyy/MM/dd strings as text, which follows calendar
                    // order only for zero-padded dates. CodeBlok and CodeZirBlok are joined with
                    // '/' and compared with the land's CodeBoluk and CodeZirBoluk joined the same
                    // way, so block 5, sub-block 2 matches only '5/2'.
                    while (d1 != "" && d2 != "")
                    {
                        DataTable dt = new DataTable();
                        dt = ClsFunction.FunQry(false,
                            " select Mablagh ,(select CodeZaribHa from Table_AR_Am_Arse where Id=Table_AR_Am_Arse_Daftarche.CodeArzesh and code_dy='" + ClsFunction.code_dy + "') as NameZarib" +
                            ",(select Masahat from Table_ER_Zamin where Id='" + CodeZamin + "' and LastName='" + codekhanevar + "' and Name='" + codefard + "' and code_dy='" + ClsFunction.code_dy + "') as Masahat" +
                            ",(select DateEjra from Table_AR_Am_Arse where Id=Table_AR_Am_Arse_Daftarche.CodeArzesh and code_dy='" + ClsFunction.code_dy + "') as dateEjra " +
                            ",(select DateEtebar from Table_AR_Am_Arse where Id=Table_AR_Am_Arse_Daftarche.CodeArzesh and code_dy='" + ClsFunction.code_dy + "') as dateEtebar " +
                            "from Table_AR_Am_Arse_Daftarche where CodeArzesh in " +
                            " (select Id  from Table_AR_Am_Arse where (( DateEjra<='" + d1 + "' ) or(DateEjra>='" + d1 + "' and DateEjra<='" + d2 + "')) and code_dy='" + ClsFunction.code_dy + "' ) " +
                            " and  (cast (CodeBlok as nvarchar(10))+'/'+ cast (CodeZirBlok as nvarchar(10))) = (select (cast (CodeBoluk as nvarchar(10))+'/'+ cast (CodeZirBoluk as nvarchar(10))) from Table_ER_Zamin where  Name='" + codefard + "' and LastName='" + codekhanevar + "' and Id='" + CodeZamin + "' and code_dy='" + ClsFunction.code_dy + "') order  by CodeArzesh ");
                        // No rate row means nothing more can be added, so the range is emptied and
                        // the while loop ends.
                        if (dt.Rows.Count > 0)
                        {
                            // Every check in this loop reads the last row of dt, a row with the
                            // highest CodeArzesh. Each matching case leaves through break, so each
                            // query handles at most one period. dateEjra, dateEtebar, d1 and d2
                            // are compared as DateTime values after ShamsiTomiladi.
                            foreach (DataRow dataRow in dt.Rows)
                            {
                                // With an end date, the cases are tried in order. A period whose
                                // dateEjra equals d1 is taken by the first two cases before the
                                // later ones, which also accept that equality, are reached.
                                if (dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString() != "")
                                {
                                    // Case 1: the period started on or before d1 and is still
                                    // valid at d2, so it covers the rest of the range. Its amount
                                    // is added once and the loop ends.
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)) &&
                                          System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d2))
                                       )
                                    {
                                        // When any flag is false, Mablagh is multiplied by
                                        // MohasebeZaribArazi of the Masahat column and the rate's
                                        // CodeZaribHa, selected as NameZarib. That Masahat always
                                        // comes from land row CodeZamin, even when the
                                        // neighbouring token is AmKhosusi1.
                                        if (!withoutMasahatJolo || !withoutMasahatAghab || !withoutMasahatKolli)
                                        {
                                            mablagh += (System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString()) * System.Convert.ToDecimal(MohasebeZaribArazi(dt.Rows[dt.Rows.Count - 1]["Masahat"].ToString(), dt.Rows[dt.Rows.Count - 1]["NameZarib"].ToString())));
                                        }
                                        else
                                        {
                                            mablagh += System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString());
                                        }
                                        d1 = "";
                                        d2 = "";
                                        break;
                                    }
                                    // Case 2: the period started on or before d1 but its
                                    // dateEtebar falls within d1..d2. Its amount is added once and
                                    // the loop ends without looking for a period after dateEtebar.
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)) &&
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d2)) && System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1))
                                       )
                                    {
                                        if (!withoutMasahatJolo || !withoutMasahatAghab || !withoutMasahatKolli)
                                            mablagh += (System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString()) * System.Convert.ToDecimal(MohasebeZaribArazi(dt.Rows[dt.Rows.Count - 1]["Masahat"].ToString(), dt.Rows[dt.Rows.Count - 1]["NameZarib"].ToString())));
                                        else
                                            mablagh += System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString());
                                        d1 = "";
                                        d2 = "";
                                        break;
                                    }
                                    // Case 3: the period ended before d1 and does not overlap the
                                    // range, so nothing is added and the loop ends.
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) < System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)) &&
                                        System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) < System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d2)) && System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) < System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)))
                                    {
                                        d1 = "";
                                        d2 = "";
                                        break;
                                    }

                                    // Case 4: the period starts inside the range and runs past d2.
                                    // Its amount is added and d2 moves to the day before dateEjra,
                                    // so the next query searches only the earlier part, d1 to
                                    // dateEjra minus one day.
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)) &&
                                        System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d2)))
                                    {
                                        if (!withoutMasahatJolo || !withoutMasahatAghab || !withoutMasahatKolli)
                                            mablagh += (System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString()) * System.Convert.ToDecimal(MohasebeZaribArazi(dt.Rows[dt.Rows.Count - 1]["Masahat"].ToString(), dt.Rows[dt.Rows.Count - 1]["NameZarib"].ToString())));
                                        else
                                            mablagh += System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString());
                                        // The previous day is found with AddDays(-1) on the
                                        // converted date and turned back into text by
                                        // MiladiToShamsi from its year, month and day. DateTime
                                        // therefore handles month and year boundaries.
                                        d2 = ClsFunction.MiladiToShamsi(System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                        break;
                                    }
                                    // Case 5: the period lies inside the range. It is handled like
                                    // case 4, adding one amount and shrinking d2 to the day before
                                    // it starts. The amount is not prorated by the number of days
                                    // the period covers.
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)) &&
                                        System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d2)))
                                    {
                                        if (!withoutMasahatJolo || !withoutMasahatAghab || !withoutMasahatKolli)
                                            mablagh += (System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString()) * System.Convert.ToDecimal(MohasebeZaribArazi(dt.Rows[dt.Rows.Count - 1]["Masahat"].ToString(), dt.Rows[dt.Rows.Count - 1]["NameZarib"].ToString())));
                                        else
                                            mablagh += System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString());

                                        d2 = ClsFunction.MiladiToShamsi(System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                        break;
                                    }
                                }
                                // Without dateEtebar the period is open-ended. If it began on or
                                // before d1 it covers the rest and ends the loop; otherwise it
                                // covers from dateEjra on and d2 shrinks to the day before. An
                                // open period before d1 and another starting mid-range add two
                                // amounts in two passes.
                                if (dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString() == "")
                                {
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)))
                                    {
                                        if (!withoutMasahatJolo || !withoutMasahatAghab || !withoutMasahatKolli)
                                            mablagh += (System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString()) * System.Convert.ToDecimal(MohasebeZaribArazi(dt.Rows[dt.Rows.Count - 1]["Masahat"].ToString(), dt.Rows[dt.Rows.Count - 1]["NameZarib"].ToString())));
                                        else
                                            mablagh += System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString());
                                        d1 = "";
                                        d2 = "";
                                        break;
                                    }
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)))
                                    {
                                        if (!withoutMasahatJolo || !withoutMasahatAghab || !withoutMasahatKolli)
                                            mablagh += (System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString()) * System.Convert.ToDecimal(MohasebeZaribArazi(dt.Rows[dt.Rows.Count - 1]["Masahat"].ToString(), dt.Rows[dt.Rows.Count - 1]["NameZarib"].ToString())));
                                        else
                                            mablagh += System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString());
                                        d2 = ClsFunction.MiladiToShamsi(System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                        break;
                                    }
                                }
                            }

                        }
                        else
                        {
                            d1 = "";
                            d2 = "";
                            break;
                        }
                    }
                    S += mablagh;
                }







                // Amoamelati2, spelled with different capitals from AMoamelati1, walks rate
                // periods the same way over Table_AR_Am_Ayan_Daftarche. Its amounts are never
                // multiplied by a coefficient, and the area keywords do not look for it.
                if (listBox1.Items[i].ToString().Trim() == "Amoamelati2")
                {
                    decimal mablagh = 0;
                    DataTable dt = new DataTable();
                    string d1 = DateShoro;
                    string d2 = DatePayan;
                    while (d1 != "" && d2 != "")
                    {
                        // Rates are picked by the NoeSakhteman of private place CodeAmKh, and only
                        // when that place's LastNameMalek is one of the Ids of this person's land
                        // rows. The upper bound here is DateEjra < d2, strict, unlike the <= used
                        // for AMoamelati1, so a period starting exactly on d2 is not returned.
                        dt = ClsFunction.FunQry(false,
                            " select Mablagh ,(select DateEjra from Table_AR_Am_Ayan where Id=Table_AR_Am_Ayan_Daftarche.CodeArzesh and code_dy='" + ClsFunction.code_dy + "') as dateEjra " +
                            ",(select DateEtebar from Table_AR_Am_Ayan where Id=Table_AR_Am_Ayan_Daftarche.CodeArzesh and code_dy='" + ClsFunction.code_dy + "') as dateEtebar" +
                            ",(select MasahatAyanZ from Table_ER_Amaken_Kh where Id='" + CodeAmKh + "' and code_dy='" + ClsFunction.code_dy + "')as masahatAyan" +
                            " from Table_AR_Am_Ayan_Daftarche where CodeArzesh in" +
                            " (select Id  from Table_AR_Am_Ayan where ((  DateEjra<='" + d1 + "' ) or(DateEjra>='" + d1 + "' and DateEjra<'" + d2 + "')) and code_dy='" + ClsFunction.code_dy + "' ) " +
                            " and  NoeSakhteman = (select NoeSakhteman from Table_ER_Amaken_Kh where  code_dy='" + ClsFunction.code_dy + "'  and Id='" + CodeAmKh + "' and LastNameMalek in (select Id from Table_ER_Zamin where Name='" +
                            codefard + "' and LastName='" + codekhanevar + "' and code_dy='" + ClsFunction.code_dy + "')) order  by CodeArzesh ");
                       
                        // Same case order as AMoamelati1. Covering to the end or ending inside the
                        // range stops the loop with one amount; expiring before d1 stops it with
                        // none; starting inside the range adds one amount and moves d2 to the day
                        // before the start.
                        if (dt.Rows.Count > 0)
                        {
                            foreach (DataRow dataRow in dt.Rows)
                            {
                                if (dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString() != "")
                                {
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)) &&
                                          System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d2))
                                       )
                                    {
                                        mablagh += (System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString()));
                                        d1 = "";
                                        d2 = "";
                                        break;
                                    }
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)) &&
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d2)) && System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1))
                                       )
                                    {
                                        mablagh += System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString());
                                        d1 = "";
                                        d2 = "";
                                        break;
                                    }
                                    // Expired before d1: no amount, and the range is emptied.
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) < System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)) &&
                                        System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) < System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d2)) && System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) < System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)))
                                    {
                                        d1 = "";
                                        d2 = "";
                                        break;
                                    }

                                    // A period starting within d1..d2 adds its amount, and the
                                    // remaining range shrinks to end the day before it.
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1))&&
                                        System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d2)))
                                    {
                                        mablagh += System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString());

                                        d2 = ClsFunction.MiladiToShamsi(System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                        break;
                                    }
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1))  &&
                                        System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d2)))
                                    {
                                        mablagh += System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString());


                                        d2 = ClsFunction.MiladiToShamsi(System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                        break;
                                    }
                                }
                                // Open-ended period: if it began by d1 it finishes the walk,
                                // otherwise it adds its amount and shrinks d2 as above.
                                if (dt.Rows[dt.Rows.Count - 1]["dateEtebar"].ToString() == "")
                                {
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) <= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)))
                                    {
                                        mablagh += System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString());
                                        d1 = "";
                                        d2 = "";
                                        break;
                                    }
                                    if (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())) >= System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(d1)))
                                    {
                                        mablagh += System.Convert.ToDecimal(dt.Rows[dt.Rows.Count - 1]["Mablagh"].ToString());
                                        d2 = ClsFunction.MiladiToShamsi(System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(),
                                            System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt.Rows[dt.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                        break;
                                    }
                                }
                            }

                        }
                        else
                        {
                            d1 = "";
                            d2 = "";
                            break;
                        }
                    }
                    S += mablagh;
                }




            }



            // S is now a complete expression such as '4*1000+250'. Miritor.Evaluator.EvalToString
            // is given it, and its string result is converted to double. Of the basis labels,
            // three are compared after Trim and the monthly and quarterly ones without it.
            DataTable dataTable = new DataTable();
            int Lenght = 0;
            // Per-case basis: Lenght is 0, so the factor Lenght + 1 is 1 and the expression value
            // is added once.
            if (MabnayeMohasebe.Trim() == "موردی")
            {
                Lenght = 0;
                this.Variable += System.Convert.ToDouble(Miritor.Evaluator.EvalToString(S)) * System.Convert.ToDouble(Lenght + 1);
            }
            if (MabnayeMohasebe.Trim() == "روزانه")
            {
                // Daily basis: whole days between the converted dates, plus one so both ends
                // count. A range from the 1st to the 10th of a month gives 9 + 1 = 10.
                Lenght = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(DatePayan)) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(DateShoro))).Days;

                this.Variable += System.Convert.ToDouble(Miritor.Evaluator.EvalToString(S)) * System.Convert.ToDouble(Lenght + 1);
            }
            if (MabnayeMohasebe == "ماهانه")
            {
                string r1 = DateShoro;
                string r2 = DatePayan;
                DateTime time = System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(DateShoro));
                System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(DatePayan));
                // Monthly basis: each month is numbered as year*12 + (month-1) from the date text,
                // and num2 is the count of whole months strictly between the start and end months.
                // Start in month 3 and end in month 5 of year y gives (4 + 12y) - (2 + 12y + 1) =
                // 1. A start and end in the same month give -1.
                int num2 = ((System.Convert.ToInt32(r2.Substring(5, 2)) - 1) + (System.Convert.ToInt32(r2.Substring(0, 4)) * 12)) - (((System.Convert.ToInt32(r1.Substring(5, 2)) - 1) + (System.Convert.ToInt32(r1.Substring(0, 4)) * 12)) + 1);
                // num3 adds to num2 what GetMonthPayan returns for the end month and day and what
                // GetMonthShoro returns for the start month and day, each given the year text. The
                // sum is the monthly multiplier.
                double num3 = (num2 + ClsFunction.GetMonthPayan(System.Convert.ToInt32(r2.Substring(5, 2)), System.Convert.ToInt32(r2.Substring(8, 2)), r2.Substring(0, 4))) + ClsFunction.GetMonthShoro(System.Convert.ToInt32(r1.Substring(5, 2)), System.Convert.ToInt32(r1.Substring(8, 2)), r1.Substring(0, 4));

                this.Variable += System.Convert.ToDouble(Miritor.Evaluator.EvalToString(S)) * System.Convert.ToDouble(num3);
            }
            if (MabnayeMohasebe==("فصلی"))
            {
                string r1 = DateShoro;
                string r2 = DatePayan;
                double num2 = 0.0, num3 = 0.0, Zonra = 0.0, Tarikh1 = 0.0, Tarikh2 = 0.0, s = 0.0 ;
                // Quarterly basis reads its start and end from the TAzDate and TTaDate text boxes
                // rather than from DateShoro and DatePayan. Only the years in those boxes decide
                // whether the range is split at a year end.
                r1 = TAzDate.Text;
                r2 = TTaDate.Text;
                Tarikh1 = ClsFunction.Val(r1.Substring(0, 4));
                Tarikh2 = ClsFunction.Val(r2.Substring(0, 4));
                // When the end year is later, s counts the whole years in between, end year -
                // start year - 1, and each is worth 4 below. The first segment runs from the start
                // to the last day of the start year: 12/30 if ClsFunction.IsDate accepts it, else
                // 12/29. Ending in the next year gives s = 0; two years later gives s = 1.
                if (Tarikh2 > Tarikh1)
                {
                    s = Tarikh2 - Tarikh1 - 1;
                    r2 = Tarikh1 + "/12/29";
                    if (ClsFunction.IsDate(Tarikh1 + "/12/30"))
                        r2 = Tarikh1 + "/12/30";
                    num3 = MohasebeZaribFasl(r1, r2);

                }
                // The second segment always ends at DatePayan. It starts at 01/01 of that year
                // when the range spans years, otherwise at the TAzDate text, so within one year
                // the whole range is a single MohasebeZaribFasl call. The multiplier is first
                // segment + second segment + 4*s.
                r2 = DatePayan;
                if (Tarikh2 > Tarikh1)
                    r1 = r2.Substring(0, 4) + "/01/01";
                num3 = num3 + MohasebeZaribFasl(r1, r2) + s * 4;

                this.Variable += System.Convert.ToDouble(Miritor.Evaluator.EvalToString(S)) * System.Convert.ToDouble(num3);
            }

            if (MabnayeMohasebe.Trim() == "سالانه")
            {
                // tedadeSal is a field, so it keeps this call's day count after the method
                // returns.
                tedadeSal = 0;

                // Yearly basis: the inclusive day count divided by 365. Ends 364 days apart give
                // 365/365 = 1; ends 182 days apart give 183/365, about 0.501.
                tedadeSal = (System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(DatePayan.ToString())) - System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi(DateShoro.ToString()))).Days;

                this.Variable += System.Convert.ToDouble(Miritor.Evaluator.EvalToString(S)) * (System.Convert.ToDouble(tedadeSal + 1) / 365);

                // Rounding to two places applies to the whole accumulated Variable, including
                // amounts added by earlier calls, and happens only in this branch.
                this.Variable = System.Math.Round(Variable, 2);
            }
        }




    }
}
