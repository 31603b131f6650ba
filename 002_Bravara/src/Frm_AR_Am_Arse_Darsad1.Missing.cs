using System;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1
    {
        // Wired to DateAs.TextChanged by the designer; the form acts on the date when it is saved.
        private void textboxX_chekad11_TextChanged(object sender, EventArgs e)
        {
        }
    }
}
