/*
 * Holds the program's shared state in public static fields so any code can reach it through the
 * class name. There are five location-name strings, one timestamp, and one pre-built instance of
 * each form. All initializers run in textual order when the runtime initializes the type, which is
 * no later than the first access to any of its fields. That means every form's constructor has
 * already run before any single form is used. If any one of those constructors throws, the access
 * fails with a TypeInitializationException and the class cannot be used for the rest of the
 * process.
 */
using Bravara.Form_Deh;

namespace Bravara
{
    public class Classfrm
    {
        /// <summary>
        /// These five names start as empty strings, not null, so code that reads them before
        /// anything assigns them gets "" and can concatenate or compare without a null check.
        /// </summary>
        public static string DehyariName = "";
        public static string OstanName = "";
        public static string DehestanName = "";
        public static string BakhshName = "";
        public static string ShahrestanName = "";
        //--------------خانوار
        public static Frm_ER_Khanevar_Afrad SForm_ER_Khanevar_Afrad = new Frm_ER_Khanevar_Afrad();
        public static Frm_EP_F1A SForm_EP_F1 = new Frm_EP_F1A();
        public static Frm_ER_Khanevar SForm_ER_Khanevar = new Frm_ER_Khanevar();
        public static Frm_ER_Zamin SForm_ER_Zamin = new Frm_ER_Zamin();
        public static Frm_ER_Khanevar_F1A SForm_ER_Khanevar_F1 = new Frm_ER_Khanevar_F1A();
        public static Frm_ER_Zamin_Chah SForm_ER_Zamin_Chah = new Frm_ER_Zamin_Chah();
        public static Frm_ER_Zamin_Sanad SForm_ER_Zamin_Sanad = new Frm_ER_Zamin_Sanad();
        public static Frm_main1 SForm_main1 = new Frm_main1();
        public static Frm_ER_Amaken_OM SForm_ER_Amaken_OM = new Frm_ER_Amaken_OM();
        public static Frm_ER_Zamin_F1 SForm_ER_Zamin_F1 = new Frm_ER_Zamin_F1();
        public static Frm_ER_Amaken_Kh SForm_ER_Amaken_Kh = new Frm_ER_Amaken_Kh();
        /// <summary>
        /// This is a second instance of Frm_ER_Khanevar, separate from SForm_ER_Khanevar, so fields
        /// set on one instance are not visible through the other.
        /// </summary>
        public static Frm_ER_Khanevar F1Form_ER_Khanevar= new Frm_ER_Khanevar();
        /// <summary>
        /// This is a second Frm_ER_Zamin instance alongside SForm_ER_Zamin, and the same separation
        /// of instance state applies.
        /// </summary>
        public static Frm_ER_Zamin f1Form_ER_Zamin = new Frm_ER_Zamin();
        public static Frm_EP_Adavat F1Form_EP_Adavat = new Frm_EP_Adavat();
        
        public static Frm_ER_Adavat1 SForm_ER_Adavat = new Frm_ER_Adavat1();
        public static Frm_ER_Parvane SForm_ER_Parvane = new Frm_ER_Parvane();
        //---------------بلوک
        public static Frm_AR_Blok Sform_AR_Blok = new Frm_AR_Blok();
        public static Frm_AR_Blok_F1 Sform_AR_Blok_F1 = new Frm_AR_Blok_F1();
        /// <summary>
        /// F1form_AR_Blok and Sform_AR_Blok are two distinct Frm_AR_Blok objects.
        /// </summary>
        public static Frm_AR_Blok F1form_AR_Blok = new Frm_AR_Blok();
        //---------------  آرا
        public static Frm_AR_Am_Arse SFrm_AR_Am_Arse = new Frm_AR_Am_Arse();
        public static Frm_AR_Am_Ayan SFrm_AR_Am_Ayan = new Frm_AR_Am_Ayan();
        public static Frm_AR_Am_Arse_Darsad1 SFrm_AR_Am_Arse_Darsad  = new Frm_AR_Am_Arse_Darsad1();
        public static Frm_AR_M_Avarez SFrm_AR_M_Avarez = new Frm_AR_M_Avarez();
        public static Frm_AR_M_Avarez_Formol SFrm_AR_M_Avarez_Formol = new Frm_AR_M_Avarez_Formol();
        public static Frm_AR_Mohasebea SFrm_AR_Mohasebe = new Frm_AR_Mohasebea();
        public static Frm_AR_MohasebeFardi SFrm_AR_MohasebeFardi = new Frm_AR_MohasebeFardi();
        public static Frm_AR_Daryaft_F1 Frm_AR_Daryaft_F1 = new Frm_AR_Daryaft_F1();
        public static calriro.Form_Tarif_Bank SForm_Tarif_Bank = new calriro.Form_Tarif_Bank();
        public static Frm_AR_M_Avarez_F1 SFrm_AR_M_Avarez_F1 = new Frm_AR_M_Avarez_F1();
        public static Frm_AR_Mohasebe_Ashkhas SFrm_AR_Mohasebe_Ashkhas = new Frm_AR_Mohasebe_Ashkhas();
        /// <summary>
        /// F1Frm_AR_M_Avarez is a separate Frm_AR_M_Avarez from SFrm_AR_M_Avarez.
        /// </summary>
        public static Frm_AR_M_Avarez F1Frm_AR_M_Avarez = new Frm_AR_M_Avarez();
       
        public static FormRep SFormRep = new FormRep();
        /// <summary>
        /// This instance is separate from SFrm_AR_Am_Arse_Darsad even though both have the type
        /// Frm_AR_Am_Arse_Darsad1.
        /// </summary>
        public static Frm_AR_Am_Arse_Darsad1 F1Frm_AR_Am_Arse_Darsad = new Frm_AR_Am_Arse_Darsad1();
        public static Frm_ER_F1_ZaribArazi SFrm_ER_F1_ZaribArazi = new Frm_ER_F1_ZaribArazi();
        public static Frm_AR_Avaledore SFrm_AR_Avaledore = new Frm_AR_Avaledore();
        public static Frm_AR_Daftar SFrm_AR_Daftar = new Frm_AR_Daftar();
        public static Frm_AR_Taraz SFrm_AR_Taraz = new Frm_AR_Taraz();
        public static Frm_AR_Am_Arse_Darsad2 SFrm_AR_Am_Arse_Darsad2 = new Frm_AR_Am_Arse_Darsad2();
        public static Frm_ER_SMS SFrm_ER_SMS = new Frm_ER_SMS();
        public static Frm_AR_SMS_Riz SFrm_AR_SMS_Riz = new Frm_AR_SMS_Riz();
        //----------------------  صدور پروانه
        public static Frm_parvaneA SFrm_parvane = new Frm_parvaneA();
        public static Frm_parvane1 SFrm_parvane1=new Frm_parvane1();
        /// <summary>
        /// SFrm_parvaneForm, SFrm_parvaneForm2 and SFrm_parvaneForm3 are three independent
        /// Frm_parvaneForm1 objects, each keeping its own instance state.
        /// </summary>
        public static Frm_parvaneForm1 SFrm_parvaneForm= new Frm_parvaneForm1();
        public static Frm_parvaneForm1 SFrm_parvaneForm2 = new Frm_parvaneForm1();
        public static Frm_parvaneForm1 SFrm_parvaneForm3 = new Frm_parvaneForm1();
       
        public static Miritor.Form_zamayemDeh SForm_zamayemDeh = new Miritor.Form_zamayemDeh();
        /// <summary>
        /// SFrmTanzimat and SSetting below are two different Setting instances, so instance fields
        /// changed through one are not seen through the other.
        /// </summary>
        public static Form_Deh.Setting  SFrmTanzimat=new Form_Deh.Setting();
        /// <summary>
        /// Starts as default(DateTime), which equals DateTime.MinValue, until some code assigns a
        /// real value.
        /// </summary>
        public static System.DateTime dRemoteDate = new System.DateTime();
        //------------فرم چاپ پروانه
        public static Frm_parvaneG1 SFrm_parvanegozaresh = new Frm_parvaneG1();
        /// <summary>
        /// Its type is Frm_parvane, which is not the same type as Frm_parvaneA used by
        /// SFrm_parvane.
        /// </summary>
        public static Frm_parvane SFrm_parvanegozareshAshgas = new Frm_parvane();

        public static Form_ER_Proje SForm_ER_Proje = new Form_ER_Proje();
        
        public static Form_MS_JalaseA SForm_MS_Jalase = new Form_MS_JalaseA();
        public static Form_MS_Ashgas SForm_MS_Ashgas = new Form_MS_Ashgas();
        public static Frm_AR_Daryaft SFrm_AR_Daryaft = new Frm_AR_Daryaft();
        public static Frm_AR_PrintAvarezKol SFrm_AR_PrintAvarezKol = new Frm_AR_PrintAvarezKol();
        public static Frm_AR_PrintAvarez SFrm_AR_PrintAvarez = new Frm_AR_PrintAvarez();
        public static Bravara.Form_Deh.Form_AR_Code_dy SFrm_Ar_Code_dy=new Bravara.Form_Deh.Form_AR_Code_dy();
        public static Bravara.Form_Deh.Setting SSetting=new Bravara.Form_Deh.Setting();
    }
}
