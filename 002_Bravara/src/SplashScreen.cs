using System;
using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// "Please wait" window of the group levy run: with Noe 1 it runs the levy computation of the
    /// group levy form (Frm_AR_Mohasebea.mohasebe) while it shows, then closes.
    /// </summary>
    public partial class SplashScreen : Form
    {
        public int Noe;

        public SplashScreen()
        {
            Text = "در حال محاسبه";
            RightToLeft = RightToLeft.Yes;
            FormBorderStyle = FormBorderStyle.FixedDialog;
            StartPosition = FormStartPosition.CenterScreen;
            Width = 300;
            Height = 100;
            Controls.Add(new Label { Text = "لطفا صبر کنید ...", Dock = DockStyle.Fill, TextAlign = System.Drawing.ContentAlignment.MiddleCenter });
            Shown += SplashScreen_Shown;
        }

        private void SplashScreen_Shown(object sender, EventArgs e)
        {
            Application.DoEvents();
            try
            {
                if (Noe == 1) Classfrm.SFrm_AR_Mohasebe.mohasebe();
            }
            finally
            {
                Close();
            }
        }
    }
}
