/*
 * Extends the public premises register to the private premises table Table_ER_Amaken_Kh, storing
 * the person in charge in LastNameMalekM/NameMalekM. It adds a building-type lookup box whose Id
 * is saved as NoeSakhteman and whose name is read back through an extra Names subquery.
 */
using System.Data;
using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// Private premises register (اماکن خصوصی, table Table_ER_Amaken_Kh): the public premises form with a
    /// building-type box as well; the person in charge is stored as LastNameMalekM/NameMalekM.
    /// </summary>
    public partial class Frm_ER_Amaken_Kh : Frm_ER_Amaken_OM
    {
        protected override string TableName { get { return "Table_ER_Amaken_Kh"; } }
        protected override string MasulColumns { get { return "LastNameMalekM,NameMalekM"; } }
        /// <summary>
        /// Same slot order as the base: person picker (F1, by text), type list (F1, by text), land
        /// picker (F1, by text).
        /// </summary>
        protected override int[] PickerTypes { get { return new[] { 7, 8, 7, 10, 3, 4 }; } }
        protected override string Names { get { return base.Names + ",(select Name from Table_EP_Tarif where FormName=N'نوع ساختمان' and Id=t.NoeSakhteman and code_dy=t.code_dy) As NoeSakhtemanTag"; } }

        internal fensaro.TextboxX_fensaroAll TNoeSakhteman;

        public Frm_ER_Amaken_Kh()
        {
            Text = "اماکن خصوصی";
            TNoeSakhteman.Leave += (s, e) => LookupLeave(TNoeSakhteman, "نوع ساختمان", 20);
            TNoeSakhteman.KeyDown += (s, e) => { if (e.KeyCode == Keys.F1) PickType(19); };
        }

        protected override Control[] Boxes()
        {
            // The base constructor calls Boxes before this constructor's body runs, and the field
            // has no initializer. The box is therefore created here, at first use, so that it is
            // not null.
            if (TNoeSakhteman == null) TNoeSakhteman = new fensaro.TextboxX_fensaroAll();
            return new Control[] { TId, TLastNameMasul, TNameMasul, TCodeMelliMasul, TLastNameMalek, TNameMalek, TNoe, TNoeSakhteman, TAddress };
        }

        protected override string[][] Values()
        {
            // Adds NoeSakhteman to the base pairs so that Save inserts and updates it as well.
            string[][] v = base.Values();
            System.Array.Resize(ref v, v.Length + 1);
            v[v.Length - 1] = new[] { "NoeSakhteman", TNoeSakhteman.Tag + "" };
            return v;
        }

        protected override void Loaded(DataRow r)
        {
            // Called by the base TId_TextChanged after the shared boxes are filled.
            TNoeSakhteman.Text = r["NoeSakhtemanTag"].ToString();
            TNoeSakhteman.Tag = r["NoeSakhteman"].ToString();
        }
    }
}
