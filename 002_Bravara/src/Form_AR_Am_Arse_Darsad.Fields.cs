// Text boxes that Form_AR_Am_Arse_Darsad's designer code sets up but that no piece declares or creates.
namespace Bravara
{
    partial class Form_AR_Am_Arse_Darsad
    {
        /// <summary>
        /// Field initializers run before any constructor body, so each box already exists when the
        /// designer code sets its properties. Assigning a new instance to one of these fields
        /// afterwards would drop every setting made on the earlier one.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad6 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad7 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad8 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad9 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Internal access lets any code in the same assembly read or change these boxes, not only
        /// this form.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad32 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad33 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad34 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad35 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad36 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad37 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad38 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad39 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad40 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad41 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad53 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad60 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad62 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Each field gets its own instance, so setting one box's properties leaves the others
        /// unchanged.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad63 = new fensaro.TextboxX_chekadAll();
    }
}
