namespace Bravara
{
    /// <summary>Visits to a civil project (H_Table_Proje_Bazdid), opened from Form_ER_Proje with the project's IdP:
    /// date, start and end time, subject, remark, one row each.</summary>
    public partial class Form_ER_Proje_Bazdid : Form_ER_Proje_Afrad
    {
        protected override string Table { get { return "H_Table_Proje_Bazdid"; } }

        public Form_ER_Proje_Bazdid() : base(new[] { "DateB", "SaatS1", "SaatS2", "SaatP1", "SaatP2", "Mozo", "Sharh" })
        {
            Text = "بازدید از پروژه";
        }
    }
}
