using System.Data;

namespace Bravara
{
    /// <summary>
    /// Data of the combined levy slip (PrintAvarezKoli, one row per levy of Frm_AR_PrintAvarezKol's grid)
    /// and of the council meeting minutes (H_Table_Jalase and its agenda, discussion, resolution and
    /// attendee tables, which FormRep fills from the database).
    /// </summary>
    public partial class DataSet1 : DataSet
    {
        public DataSet1()
        {
            DataSetName = "DataSet1";
            DataTable koli = new DataTable("PrintAvarezKoli");
            foreach (string c in new[] { "NameShaksh", "Code_Meli", "Avarez", "NameAvarez", "TMabAvarez", "Takhfif", "Mabkol", "TdateP" })
                koli.Columns.Add(c);
            Tables.Add(koli);
            foreach (string t in new[] { "H_Table_Jalase", "H_Table_JalaseMadoein", "H_Table_JalaseMBahs", "H_Table_JalaseMMosavabe", "H_Table_JalaseDastorKar" })
                Tables.Add(new DataTable(t));
        }
    }
}
