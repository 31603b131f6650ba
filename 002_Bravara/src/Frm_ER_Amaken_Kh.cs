using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// Private premises register (اماکن خصوصی, table Table_ER_Amaken_Kh): the public premises form with a
    /// building-type box as well.
    /// </summary>
    public partial class Frm_ER_Amaken_Kh : Frm_ER_Amaken_OM
    {
        protected override string TableName { get { return "Table_ER_Amaken_Kh"; } }

        internal fensaro.TextboxX_fensaroAll TNoeSakhteman = new fensaro.TextboxX_fensaroAll();

        public Frm_ER_Amaken_Kh()
        {
            Text = "اماکن خصوصی";
        }

        protected override Control[] Boxes()
        {
            return new Control[] { TId, TNameMasul, TLastNameMasul, TCodeMelliMasul, TNameMalek, TLastNameMalek, TNoe, TNoeSakhteman, TAddress };
        }
    }
}
