using System.Windows.Forms;

namespace Bravara
{
    /// <summary>Report of the SMS sent to residents (Table_ER_Khanevar_AfradSms), opened from the main window as a tab.</summary>
    public partial class Frm_AR_SMS_Riz : Form
    {
        public Frm_AR_SMS_Riz()
        {
            Text = "گزارش پیامک های ارسالی";
            RightToLeft = RightToLeft.Yes;
        }

        public void Reset()
        {
        }
    }
}
