/*
 * Holds two methods of this form. mohasebe finds the TAvarez rule row that is valid on TDate. It
 * replaces the L, B and P tokens of that row's comma-separated formula with values from form
 * fields and rate tables, then evaluates the joined text. Save2 checks the form, then either
 * inserts or updates a Table_AR_MohasebeFardiParvane header row, as chosen by TId2.Enabled. After
 * that it rewrites the NoeA='0' detail rows in Table_AR_MohasebeFardiParvaneM from dataGridView2
 * and calls Reset1. Both methods filter by ClsFunction.code_dy and share the connection
 * Fensaro.set_data.con.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;
using fensaro;
using FarsiMessageBox;
namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : Form
    {
        /// <summary>
        /// Returns the evaluated formula amount, or 0 in every other case. That includes no rule
        /// row, no group row, a rule that is not in formula mode, a missing rate row, an empty
        /// formula, or any exception raised inside the try block.
        /// </summary>
        public double mohasebe()
        {
            try
            {


                DataTable table = new DataTable();
                DataTable dt = new DataTable();



                // Rows match when DateEjra <= date and DateEtebar is either >= date or empty, so
                // an empty DateEtebar leaves a rule open-ended. The dates are compared as the text
                // in TDate. Only Rows[0] is used, which is the row with the highest
                // CodeAvarezNahve.
                SqlCommand cmdAvarez = new SqlCommand(" select * from Table_AR_M_AvarezShow where code_dy=@code_dy and CodeAvarez=@CodeAvarez   and  DateEjra <=@Date  and  (DateEtebar >=@Date or DateEtebar='')  ORDER BY CodeAvarezNahve DESC  ", Fensaro.set_data.con);
                cmdAvarez.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                cmdAvarez.Parameters.AddWithValue("CodeAvarez", this.TAvarez.Tag.ToString().Trim());
                cmdAvarez.Parameters.AddWithValue("Date", this.TDate.Text);
                table = FillQueryTable(cmdAvarez);
                if (table.Rows.Count < 1)
                    return 0;


                // Looks up the group (Groh) of the current code_dy by joining the five trimmed
                // code parts with '/' and matching the result against ClsFunction.code_dy. Groh is
                // used later as NoeGroh for the B rate.
                dt = ClsFunction.FunQry(false, " select Groh from dehyari where  Ltrim(Rtrim(code_a)) + '/' + Ltrim(Rtrim(code_sh)) + '/' + Ltrim(Rtrim(code_b)) + '/' + Ltrim(Rtrim(code_da)) + '/' + Ltrim(Rtrim(code_dy))  ='" +
                    ClsFunction.code_dy + "'   ");
                if (dt.Rows.Count < 1)
                    return 0;

                // Only the formula mode is computed here. Any other NoeMablagh value falls through
                // to the final return 0.
                if (table.Rows[0]["NoeMablagh"].ToString().Trim() == "محاسبه با فرمول")
                {
                    // Each comma-separated token is either L, B, P or literal text such as an
                    // operator or a number. For example, "L,*,B" becomes three tokens that are
                    // replaced in place and joined again below.
                    string[] formul = table.Rows[0]["FormulEn"].ToString().Split(',');
                    if (formul.Length < 1)
                        return 0;

                    for (int i = 0; i < formul.Length; i++)
                    {
                        // L takes the numeric value of TL, as converted by ClsFunction.Val, in
                        // text form.
                        if (formul[i].Trim() == "L")
                            formul[i] = ClsFunction.Val(this.TL.Text.Trim()).ToString();

                        if (formul[i].Trim() == "B")
                        {
                            DataTable zarib = new DataTable();
                            // The B rate depends on the first two characters of code_dy. Under
                            // "04" the query also filters by comboAV's index and keeps Darsad as
                            // stored. Otherwise Darsad is divided by 100, so a stored 15 becomes
                            // 0.15. A code_dy shorter than two characters throws, and the catch
                            // returns 0.
                            if (ClsFunction.code_dy.Substring(0, 2) == "04")
                            {
                                // The order by IdZ and then Id descending makes Rows[0] the newest
                                // matching rate row.
                                SqlCommand cmdZarib = new SqlCommand(" select Darsad from Table_ER_ZarayebShow where Noe='0' and code_dy=@code_dy and NoeAvarez=@NoeAvarez and  NoeGroh=@NoeGroh   and    DateAs <=@Date  and  (DateTa >=@Date or DateTa='')  ORDER BY  IdZ DESC , Id DESC  ", Fensaro.set_data.con);
                                cmdZarib.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                                cmdZarib.Parameters.AddWithValue("NoeAvarez", this.comboAV.SelectedIndex.ToString());
                                cmdZarib.Parameters.AddWithValue("NoeGroh", dt.Rows[0]["Groh"].ToString().Trim());
                                cmdZarib.Parameters.AddWithValue("Date", this.TDate.Text);
                                zarib = FillQueryTable(cmdZarib);
                                if (zarib.Rows.Count < 1)
                                    return 0;
                                formul[i] = Convert.ToDecimal(zarib.Rows[0]["Darsad"].ToString().Trim()).ToString();
                            }
                            else
                            {
                                SqlCommand cmdZarib = new SqlCommand(" select Darsad from Table_ER_ZarayebShow where Noe='0' and code_dy=@code_dy and  NoeGroh=@NoeGroh   and    DateAs <=@Date  and  (DateTa >=@Date or DateTa='')  ORDER BY  IdZ DESC , Id DESC  ", Fensaro.set_data.con);
                                cmdZarib.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                                cmdZarib.Parameters.AddWithValue("NoeGroh", dt.Rows[0]["Groh"].ToString().Trim());
                                cmdZarib.Parameters.AddWithValue("Date", this.TDate.Text);
                                zarib = FillQueryTable(cmdZarib);
                                if (zarib.Rows.Count < 1)
                                    return 0;
                                formul[i] = (Convert.ToDecimal(zarib.Rows[0]["Darsad"].ToString().Trim()) / 100m).ToString();
                            }
                        }

                        // P is the transaction value Mab for the type chosen in Co1.
                        if (formul[i].Trim() == "P")
                        {
                            DataTable arzesh = new DataTable();
                            DataTable tadil = new DataTable();

                            SqlCommand cmdArzesh = new SqlCommand(" select Mab from Table_ER_ArzeshMamelat where    code_dy=@code_dy  and    Noe=@Noe   and    DateAs <=@Date  and  (DateTa >=@Date or DateTa='')  ORDER BY   Id DESC  ", Fensaro.set_data.con);
                            cmdArzesh.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                            cmdArzesh.Parameters.AddWithValue("Noe", this.Co1.SelectedIndex.ToString());
                            cmdArzesh.Parameters.AddWithValue("Date", this.TDate.Text);
                            arzesh = FillQueryTable(cmdArzesh);
                            // A missing row ends the method except when Co1 index 3 is chosen,
                            // because that case runs its own query below and replaces this result.
                            if (arzesh.Rows.Count < 1 & !(this.Co1.SelectedIndex == 3))
                                return 0;

                            // For Co1 index 3, the base value comes from Noe '0' and is reduced by
                            // the Co2 group's adjustment fraction.
                            if (this.Co1.SelectedIndex == 3)
                            {
                                SqlCommand cmdArzesh0 = new SqlCommand(" select Mab from Table_ER_ArzeshMamelat where    code_dy=@code_dy  and    Noe='0'   and    DateAs <=@Date  and  (DateTa >=@Date or DateTa='')  ORDER BY   Id DESC  ", Fensaro.set_data.con);
                                cmdArzesh0.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                                cmdArzesh0.Parameters.AddWithValue("Date", this.TDate.Text);
                                arzesh = FillQueryTable(cmdArzesh0);
                                if (arzesh.Rows.Count < 1)
                                    return 0;

                                SqlCommand cmdTadil = new SqlCommand(" select Darsad from Table_ER_ZaribTadilSayer where   NoeGroh=@NoeGroh and code_dy=@code_dy   and    DateAs <=@Date  and  (DateTa >=@Date or DateTa='')  ORDER BY   Id DESC  ", Fensaro.set_data.con);
                                cmdTadil.Parameters.AddWithValue("NoeGroh", this.Co2.SelectedIndex.ToString());
                                cmdTadil.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
                                cmdTadil.Parameters.AddWithValue("Date", this.TDate.Text);
                                tadil = FillQueryTable(cmdTadil);
                                if (tadil.Rows.Count < 1)
                                    return 0;

                                decimal mab = Convert.ToDecimal(arzesh.Rows[0]["Mab"].ToString().Trim());
                                // Computes Mab × (1 − Darsad), rounded to a whole number. For
                                // example, Mab 1000000 and Darsad 0.2 give 1000000 − 200000 =
                                // 800000. Darsad is used as a fraction here, not divided by 100.
                                formul[i] = Math.Round(mab - mab * Convert.ToDecimal(tadil.Rows[0]["Darsad"].ToString().Trim()), 0).ToString();
                            }
                            else
                            {
                                formul[i] = arzesh.Rows[0]["Mab"].ToString().Trim();
                            }
                        }
                    }

                    // Tokens are joined without separators after trimming. With TL 120 and a B
                    // rate of 0.15, "L,*,B" becomes "120*0.15", which evaluates to 18.
                    string formulText = "";
                    for (int i = 0; i < formul.Length; i++)
                    {
                        formulText += formul[i].Trim();
                    }

                    // Miritor.Evaluator evaluates the joined expression text, and the result is
                    // converted to double. An expression it cannot evaluate, or a result that is
                    // not numeric, throws and ends in 0.
                    if (formulText != "")
                        return Convert.ToDouble(Miritor.Evaluator.EvalToString(formulText));
                }
            }
            catch
            {
            }

            return 0;
        }

        /// <summary>
        /// Runs a parameterized select on its command and returns the rows in a new DataTable. If
        /// no rows match, the table is empty, which the callers check with Rows.Count.
        /// </summary>
        private static DataTable FillQueryTable(SqlCommand command)
        {
            DataTable result = new DataTable();
            using (SqlDataAdapter adapter = new SqlDataAdapter(command))
            {
                // SqlDataAdapter.Fill opens the command's connection if it is closed and leaves it
                // in the state it found it in.
                adapter.Fill(result);
            }
            return result;
        }

        /// <summary>
        /// Validates the form and asks for confirmation. It then writes the header row and replaces
        /// its detail rows. Only one message is shown per call, and nothing is written unless every
        /// check passes and the user answers Yes.
        /// </summary>
        public void Save2()
        {

            DataTable st = new DataTable();
            // Checks whether the Id 999999999 is already taken for this code_dy. When it is and
            // TId2 is empty, the save is refused before any other check runs.
            st = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");

            if (st.Rows.Count > 0 && string.IsNullOrEmpty(TId2.Text.Trim()))
            {

                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا",
                    "تائید", "خیر", "انصراف", MessageBoxButtons.OK,
                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
            else
            {
            // The three required fields are checked together. The single | evaluates all three
            // tests, which have no side effects, so the result is the same as with ||.
            if (string.IsNullOrEmpty(TNameShakhash2.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate2.Text.Trim()))
            {

                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا",
                    "تائید", "خیر", "انصراف", MessageBoxButtons.OK,
                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }


            else if (!ClsFunction.IsDate(MohatPay.Text))
            {
                // MohatPay is checked as a date before TDate2. After the message, focus moves to
                // MohatPay so it can be corrected.
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا",
                    "تائید", "خیر", "انصراف", MessageBoxButtons.OK,
                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                MohatPay.Focus();
            }


            else if (!ClsFunction.IsDate(TDate2.Text))
            {

                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا",
                    "تائید", "خیر", "انصراف", MessageBoxButtons.OK,
                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }

            else if (TMabAvarez2.Text.Trim() == "")
            {

                // TMabAvarez2 must already hold a computed amount. An empty box stops the save,
                // but its content is not checked as a number here.
                FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا",
                    "تائید", "خیر", "انصراف", MessageBoxButtons.OK,
                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }

            else
            {
                // Only DialogResult.Yes leads to writing. Any other answer moves focus to
                // TNameShakhash.
                DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام",
                    "تایید", "انصراف",
                    "انصراف", MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (dr == DialogResult.Yes)
                {
                    // For an update, IdParvane stays as the typed Id. The detail delete and the inserts
                    // below then target the same record that the update changed.
                    string IdParvane=this.TId2.Text.Trim();
           			// An enabled TId2 marks a new record. IdParvane is then replaced by the value
           			// that ClsFunction.MaxId returns for the table and the typed Id, and that
           			// value is used for the insert and the detail rows.
           			if(this.TId2.Enabled)
					{
					
				//zakhire	
                      IdParvane = ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", this.TId2.Text.Trim(), "");
				
				
				
				// The header insert has 37 parameters. Every AddWithValue name below must match a
				// placeholder in this text, or the command fails when it runs.
				SqlCommand mycom = new SqlCommand(" insert into Table_AR_MohasebeFardiParvane (code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2, Avarez,Shart_T )  values (@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2, @Avarez,@Shart_T)", Fensaro.set_data.con);

				mycom.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
				mycom.Parameters.AddWithValue("Id", IdParvane);
				mycom.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar2);
				mycom.Parameters.AddWithValue("IdShaksh", IdShaksh2);

				// TShSabti.Tag must hold a value here, and so must TAvarez.Tag further down.
				// ToString on a null Tag throws before any write takes place.
				mycom.Parameters.AddWithValue("IdZamin", this.TShSabti.Tag.ToString() );
				mycom.Parameters.AddWithValue("TShSabti", this.TShSabti.Text );
				mycom.Parameters.AddWithValue("TNameShakhash2", this.TNameShakhash2.Text );

				mycom.Parameters.AddWithValue("Co1_2", this.Co1_2.SelectedIndex);
				mycom.Parameters.AddWithValue("TDate2", this.TDate2.Text );
				mycom.Parameters.AddWithValue("MohatPay", this.MohatPay.Text );

				mycom.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMasahatK.Text));
				mycom.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(TArzeMabar.Text));
				mycom.Parameters.AddWithValue("CoZavabet", this.CoZavabet.SelectedIndex);


				mycom.Parameters.AddWithValue("ChSaken2", this.ChSaken2.Checked);
				// The Hamkaf, Aval and Dovom area and amount columns and both Pishamadgi columns
				// are written as 0 in both the insert and the update.
				mycom.Parameters.AddWithValue("TMsahatHamkaf", 0 );
				mycom.Parameters.AddWithValue("TAvarezHamkaf", 0);
				mycom.Parameters.AddWithValue("TMsahatAval", 0);
				mycom.Parameters.AddWithValue("TAvarezAval", 0);

				mycom.Parameters.AddWithValue("CoPishamadgiAval", 0);
				mycom.Parameters.AddWithValue("TMsahatPAval", 0);
				mycom.Parameters.AddWithValue("TAvarezPAval", 0 );
				mycom.Parameters.AddWithValue("TMsahatDovom", 0);
				mycom.Parameters.AddWithValue("TAvarezDovom", 0);

				mycom.Parameters.AddWithValue("CoPishamadgiDovom", 0);
				mycom.Parameters.AddWithValue("TMsahatPDovom", 0);
				mycom.Parameters.AddWithValue("TAvarezPDovom", 0);


				// Amount boxes go through ClsFunction.Val, so the database receives its numeric
				// result and not the raw text.
				mycom.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(this.TSumAvarez.Text));
				mycom.Parameters.AddWithValue("TAvarezFazayeSabz", ClsFunction.Val(this.TAvarezFazayeSabz.Text));
				mycom.Parameters.AddWithValue("TAvarezAtash", ClsFunction.Val(this.TAvarezAtash.Text));
				mycom.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(this.TAvarezKarshenasi.Text));
				mycom.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(this.TMabAvarez2.Text) );


				mycom.Parameters.AddWithValue("TDT2", ClsFunction.Val(this.TDT2.Text));
				mycom.Parameters.AddWithValue("TMT2", ClsFunction.Val(this.TMT2.Text));
				mycom.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(this.TMabkol2.Text) );
				mycom.Parameters.AddWithValue("TSharh2", this.TSharh2.Text );
				mycom.Parameters.AddWithValue("Avarez", this.TAvarez.Tag.ToString());
			// Insert and update both read the discount condition from comboTakhfif2.
			mycom.Parameters.AddWithValue("Shart_T", comboTakhfif2.SelectedIndex.ToString() );

                // The header row is written before the detail rows, which use the same IdParvane.
                mycom.ExecuteNonQuery();
				
				// Sharh_Save_Delete runs only for a new record, and Sharh_save_delete is cleared
				// straight after it. dgcount is set to 1 after an insert and to 0 after an update.
				this.Sharh_Save_Delete();
					this.Sharh_save_delete = "";
				this.dgcount =1;
				}
				
				
				// This is a separate if, not an else. TId2.Enabled does not change between the two
				// checks, so exactly one of the two branches runs.
				if(!this.TId2.Enabled)
				{
				// The update matches the row by Id and code_dy and changes every column except
				// those two keys.
				SqlCommand mycomre = new SqlCommand(" update Table_AR_MohasebeFardiParvane set    CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2, Avarez=@Avarez,Shart_T=@Shart_T  where Id = @Id and  code_dy=@code_dy  ", Fensaro.set_data.con);

				mycomre.Parameters.AddWithValue("Id", this.TId2.Text.Trim());
				mycomre.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
				mycomre.Parameters.AddWithValue("CodeKhanevar",CodeKhanevar2);
				mycomre.Parameters.AddWithValue("IdShaksh", IdShaksh2);


				mycomre.Parameters.AddWithValue("IdZamin", this.TShSabti.Tag.ToString() );
				mycomre.Parameters.AddWithValue("TShSabti", this.TShSabti.Text );
				mycomre.Parameters.AddWithValue("TNameShakhash2", this.TNameShakhash2.Text );

				mycomre.Parameters.AddWithValue("Co1_2", this.Co1_2.SelectedIndex);
				mycomre.Parameters.AddWithValue("TDate2", this.TDate2.Text );
				mycomre.Parameters.AddWithValue("MohatPay", this.MohatPay.Text );

				mycomre.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMasahatK.Text));
				mycomre.Parameters.AddWithValue("TArzeMabar", ClsFunction.Val(TArzeMabar.Text));
				mycomre.Parameters.AddWithValue("CoZavabet", this.CoZavabet.SelectedIndex);


				mycomre.Parameters.AddWithValue("ChSaken2", this.ChSaken2.Checked);
				mycomre.Parameters.AddWithValue("TMsahatHamkaf", 0);
				mycomre.Parameters.AddWithValue("TAvarezHamkaf", 0);
				mycomre.Parameters.AddWithValue("TMsahatAval", 0);
				mycomre.Parameters.AddWithValue("TAvarezAval", 0);

				mycomre.Parameters.AddWithValue("CoPishamadgiAval", 0);
				mycomre.Parameters.AddWithValue("TMsahatPAval", 0);
				mycomre.Parameters.AddWithValue("TAvarezPAval", 0);
				mycomre.Parameters.AddWithValue("TMsahatDovom", 0);
				mycomre.Parameters.AddWithValue("TAvarezDovom", 0);

				mycomre.Parameters.AddWithValue("CoPishamadgiDovom", 0);
				mycomre.Parameters.AddWithValue("TMsahatPDovom", 0);
				mycomre.Parameters.AddWithValue("TAvarezPDovom", 0);


				mycomre.Parameters.AddWithValue("TSumAvarez", ClsFunction.Val(this.TSumAvarez.Text));
				mycomre.Parameters.AddWithValue("TAvarezFazayeSabz", ClsFunction.Val(this.TAvarezFazayeSabz.Text));
				mycomre.Parameters.AddWithValue("TAvarezAtash", ClsFunction.Val(this.TAvarezAtash.Text));
				mycomre.Parameters.AddWithValue("TAvarezKarshenasi", ClsFunction.Val(this.TAvarezKarshenasi.Text));
				mycomre.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(this.TMabAvarez2.Text) );


				mycomre.Parameters.AddWithValue("TDT2", ClsFunction.Val(this.TDT2.Text));
				mycomre.Parameters.AddWithValue("TMT2", ClsFunction.Val(this.TMT2.Text));
				mycomre.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(this.TMabkol2.Text) );
				mycomre.Parameters.AddWithValue("TSharh2", this.TSharh2.Text );
				mycomre.Parameters.AddWithValue("Avarez", this.TAvarez.Tag.ToString());
				mycomre.Parameters.AddWithValue("Shart_T", comboTakhfif2.SelectedIndex.ToString() );
				// A failed update is passed on to the caller. The detail rows below are then left
				// untouched and the form keeps its data.
				try

				{
				mycomre.ExecuteNonQuery();
				}
				catch{ throw; }

				this.dgcount =0;
				}
				
			
				// The detail rows are replaced as a whole. Existing NoeA='0' rows for this Id are
				// deleted, and every grid row is inserted again, so saving twice leaves one set of
				// rows rather than duplicates.
				SqlCommand mycomd = new SqlCommand(" delete  from  Table_AR_MohasebeFardiParvaneM  where  NoeA='0' and  Id = @Id and  code_dy=@code_dy  ", Fensaro.set_data.con);
				mycomd.Parameters.AddWithValue("Id", IdParvane);
				mycomd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
				mycomd.ExecuteNonQuery();
				// Every row counted in dataGridView2.Rows is written, and each cell that is read
				// must hold a value, because ToString is called on it directly.
				for (int i = 0; i < this.dataGridView2.Rows.Count ; i++)
				{
				// NoeA is fixed to '0' in the insert text, matching the filter of the delete
				// above.
				SqlCommand mycomm = new SqlCommand(" insert into  Table_AR_MohasebeFardiParvaneM ( NoeA,code_dy, Id, R, Noe, Masahat, PRBazSh, PRBsaSh, PRBazHa, PRBasHa, MabA, MPRBazSh, MPRBsaSh, MPRBazHa, MPRBasHa )  values ('0',  @code_dy, @Id, @R, @Noe, @Masahat, @PRBazSh, @PRBsaSh, @PRBazHa, @PRBasHa, @MabA, @MPRBazSh, @MPRBsaSh, @MPRBazHa, @MPRBasHa) ", Fensaro.set_data.con);

				mycomm.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
				mycomm.Parameters.AddWithValue("Id", IdParvane);
				// R is the row's 1-based position in the grid, so the first grid row is stored as
				// "1".
				mycomm.Parameters.AddWithValue("R", (i + 1).ToString());
				// Cells 1 to 6 and 8 to 12 are read by position. Cells 0 and 7 are not stored, so
				// reordering the grid columns changes what is saved.
				mycomm.Parameters.AddWithValue("Noe", this.dataGridView2.Rows[i].Cells[1].Value.ToString().Trim());
				mycomm.Parameters.AddWithValue("Masahat", ClsFunction.Val(this.dataGridView2.Rows[i].Cells[2].Value.ToString().Trim()));
				mycomm.Parameters.AddWithValue("PRBazSh", ClsFunction.Val(this.dataGridView2.Rows[i].Cells[3].Value.ToString().Trim()));
				mycomm.Parameters.AddWithValue("PRBsaSh", ClsFunction.Val(this.dataGridView2.Rows[i].Cells[4].Value.ToString().Trim()));
				mycomm.Parameters.AddWithValue("PRBazHa", ClsFunction.Val(this.dataGridView2.Rows[i].Cells[5].Value.ToString().Trim()));
				mycomm.Parameters.AddWithValue("PRBasHa", ClsFunction.Val(this.dataGridView2.Rows[i].Cells[6].Value.ToString().Trim()));
				mycomm.Parameters.AddWithValue("MabA", ClsFunction.Val(this.dataGridView2.Rows[i].Cells[8].Value.ToString().Trim()));
				mycomm.Parameters.AddWithValue("MPRBazSh", ClsFunction.Val(this.dataGridView2.Rows[i].Cells[9].Value.ToString().Trim()));
				mycomm.Parameters.AddWithValue("MPRBsaSh", ClsFunction.Val(this.dataGridView2.Rows[i].Cells[10].Value.ToString().Trim()));
				mycomm.Parameters.AddWithValue("MPRBazHa", ClsFunction.Val(this.dataGridView2.Rows[i].Cells[11].Value.ToString().Trim()));
				mycomm.Parameters.AddWithValue("MPRBasHa", ClsFunction.Val(this.dataGridView2.Rows[i].Cells[12].Value.ToString().Trim()));

				mycomm.ExecuteNonQuery();
				}	
				
				
                // Reset1 runs only after the header and all detail rows have been written. An
                // exception in those writes skips it, so the form keeps what was entered.
                this.Reset1();
				}

                else
                {
                    // A No answer writes nothing and returns the user to TNameShakhash.
                    this.TNameShakhash.Focus();
                }
            }
			}
        }

    }

}
