// Stand-in for Crystal Reports' CrystalDecisions.Shared (a report renderer, not rebuilt):
// the option, logon and parameter types the suite names.
using System;

namespace CrystalDecisions.Shared
{
    /// <summary>A report parameter; DataDefinition.ParameterFields holds them by position.</summary>
    public interface IParameterField
    {
        string Name { get; }
    }

    public enum PaperSize
    {
        DefaultPaperSize = 0,
        PaperLetter = 1,
        PaperLegal = 5,
        PaperA3 = 8,
        PaperA4 = 9,
        PaperA5 = 11,
    }

    public enum ExportFormatType
    {
        NoFormat = 0,
        CrystalReport = 1,
        RichText = 2,
        WordForWindows = 3,
        Excel = 4,
        PortableDocFormat = 5,
        HTML32 = 6,
        HTML40 = 7,
        ExcelRecord = 8,
        Text = 9,
        CharacterSeparatedValues = 10,
        TabSeperatedText = 11,
        ExcelWorkbook = 15,
    }

    /// <summary>Named only as the owner of the report toolbox bitmap in the typed report classes.</summary>
    public class ExportOptions
    {
        public ExportFormatType ExportFormatType { get; set; }
    }

    /// <summary>What a cached report source is asked for; carries nothing here.</summary>
    public class RequestContext
    {
    }

    public class ConnectionInfo
    {
        public string ServerName { get; set; } = "";
        public string DatabaseName { get; set; } = "";
        public string UserID { get; set; } = "";
        public string Password { get; set; } = "";
    }

    public class TableLogOnInfo
    {
        public ConnectionInfo ConnectionInfo { get; set; } = new ConnectionInfo();
        public string TableName { get; set; } = "";
    }
}
