namespace Bravara.ClassCsr
{
    /// <summary>The company details that calriro's village form posts as JSON to the CSR web API.</summary>
    public class GenerateCSRViewModel
    {
        public string CompanyName { get; set; }
        public string CompanyLatinName { get; set; }
        public string CompanyNationalId { get; set; }
        public bool IsGovernmental { get; set; }
    }
}
