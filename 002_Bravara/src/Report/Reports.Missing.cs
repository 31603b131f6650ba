// Crystal report classes that FormRep prints and no file holds, each like payankar: a ReportClass
// named after its .rpt (no .rpt exists; the CrystalDecisions stand-in keeps the data, parameters
// and file name and shows them plainly).
namespace Bravara.Report {

    /// <summary>
    /// Every class in this file is an empty ReportClass subclass whose overrides fix its identity.
    /// DavatName resolves to "Bravara.Report.DavatName.rpt", that is, the namespace followed by
    /// ResourceName.
    /// </summary>
    public class DavatName : CrystalDecisions.CrystalReports.Engine.ReportClass {
        /// <summary>
        /// The setter is empty, so assigning ResourceName is silently dropped and the getter keeps
        /// returning "DavatName.rpt". The same holds for every override with set { } in this file.
        /// </summary>
        public override string ResourceName { get { return "DavatName.rpt"; } set { } }
        /// <summary>
        /// NewGenerator is always true for each class here, and assigning false has no effect.
        /// </summary>
        public override bool NewGenerator { get { return true; } set { } }
        /// <summary>
        /// FullResourceName must stay equal to "Bravara.Report." plus ResourceName. Renaming a
        /// class or its .rpt means changing both strings together.
        /// </summary>
        public override string FullResourceName { get { return "Bravara.Report.DavatName.rpt"; } set { } }
    }

    /// <summary>
    /// DavatNameA4 differs from DavatName only in its two names, "DavatNameA4.rpt" and its
    /// qualified form, so callers choose between them by the type they create.
    /// </summary>
    public class DavatNameA4 : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "DavatNameA4.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.DavatNameA4.rpt"; } set { } }
    }

    /// <summary>
    /// FardiRptAvarez2 adds no members, so whatever data or parameters it prints are set through
    /// the ReportClass base.
    /// </summary>
    public class FardiRptAvarez2 : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "FardiRptAvarez2.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.FardiRptAvarez2.rpt"; } set { } }
    }

    /// <summary>
    /// FardiRptAvarezFish resolves to "Bravara.Report.FardiRptAvarezFish.rpt".
    /// </summary>
    public class FardiRptAvarezFish : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "FardiRptAvarezFish.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.FardiRptAvarezFish.rpt"; } set { } }
    }

    /// <summary>
    /// GozareshFishkoli follows the same three-override pattern, with the resource
    /// "GozareshFishkoli.rpt".
    /// </summary>
    public class GozareshFishkoli : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "GozareshFishkoli.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.GozareshFishkoli.rpt"; } set { } }
    }

    /// <summary>
    /// RepParvaneD and RepParvaneDA5 below share the stem "RepParvaneD" but are separate types,
    /// each with its own .rpt name.
    /// </summary>
    public class RepParvaneD : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "RepParvaneD.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.RepParvaneD.rpt"; } set { } }
    }

    public class RepParvaneDA5 : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "RepParvaneDA5.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.RepParvaneDA5.rpt"; } set { } }
    }

    /// <summary>
    /// RptAvarez is the only class in this file that also overrides SourceName. It returns the
    /// table name "Table_AR_Mohasebe_ZirList" and has no setter, so the name cannot be changed at
    /// run time.
    /// </summary>
    public class RptAvarez : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string SourceName { get { return "Table_AR_Mohasebe_ZirList"; } }
        public override string ResourceName { get { return "RptAvarez.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.RptAvarez.rpt"; } set { } }
    }

    /// <summary>
    /// SoratJalase keeps its name unchanged in all three strings: "SoratJalase", "SoratJalase.rpt"
    /// and "Bravara.Report.SoratJalase.rpt".
    /// </summary>
    public class SoratJalase : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "SoratJalase.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.SoratJalase.rpt"; } set { } }
    }

    /// <summary>
    /// The lower-case initial of khalafi is kept exactly in both resource strings, matching the
    /// class name.
    /// </summary>
    public class khalafi : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "khalafi.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.khalafi.rpt"; } set { } }
    }

    /// <summary>
    /// The parvaneh family below (parvaneh, parvaneh3, parvanehAstar, parvanehTagiror,
    /// parvaneh_astraki, parvanehor and four parvanehorTamdid types) are distinct types, each bound
    /// to its own .rpt name.
    /// </summary>
    public class parvaneh : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "parvaneh.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.parvaneh.rpt"; } set { } }
    }

    /// <summary>
    /// parvaneh3 resolves to "Bravara.Report.parvaneh3.rpt".
    /// </summary>
    public class parvaneh3 : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "parvaneh3.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.parvaneh3.rpt"; } set { } }
    }

    /// <summary>
    /// parvanehAstar resolves to "parvanehAstar.rpt" under the same namespace prefix.
    /// </summary>
    public class parvanehAstar : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "parvanehAstar.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.parvanehAstar.rpt"; } set { } }
    }

    /// <summary>
    /// parvanehTagiror resolves to "parvanehTagiror.rpt".
    /// </summary>
    public class parvanehTagiror : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "parvanehTagiror.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.parvanehTagiror.rpt"; } set { } }
    }

    /// <summary>
    /// The underscore in parvaneh_astraki is kept in both resource strings.
    /// </summary>
    public class parvaneh_astraki : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "parvaneh_astraki.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.parvaneh_astraki.rpt"; } set { } }
    }

    /// <summary>
    /// parvanehor is the stem of the four parvanehorTamdid classes that follow.
    /// </summary>
    public class parvanehor : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "parvanehor.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.parvanehor.rpt"; } set { } }
    }

    /// <summary>
    /// parvanehorTamdid and its T, TF and Two variants below differ only in their suffixes, which
    /// appear unchanged in each .rpt name.
    /// </summary>
    public class parvanehorTamdid : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "parvanehorTamdid.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.parvanehorTamdid.rpt"; } set { } }
    }

    public class parvanehorTamdidT : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "parvanehorTamdidT.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.parvanehorTamdidT.rpt"; } set { } }
    }

    public class parvanehorTamdidTF : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "parvanehorTamdidTF.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.parvanehorTamdidTF.rpt"; } set { } }
    }

    public class parvanehorTamdidTwo : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "parvanehorTamdidTwo.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.parvanehorTamdidTwo.rpt"; } set { } }
    }

    /// <summary>
    /// payankar3, payankaror and payankarorT use the same pattern, each naming the .rpt of its
    /// class.
    /// </summary>
    public class payankar3 : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "payankar3.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.payankar3.rpt"; } set { } }
    }

    public class payankaror : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "payankaror.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.payankaror.rpt"; } set { } }
    }

    public class payankarorT : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "payankarorT.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.payankarorT.rpt"; } set { } }
    }

    /// <summary>
    /// pravane_Ch is spelled "pravane", unlike the parvaneh classes, and its resource strings
    /// follow that spelling exactly.
    /// </summary>
    public class pravane_Ch : CrystalDecisions.CrystalReports.Engine.ReportClass {
        public override string ResourceName { get { return "pravane_Ch.rpt"; } set { } }
        public override bool NewGenerator { get { return true; } set { } }
        public override string FullResourceName { get { return "Bravara.Report.pravane_Ch.rpt"; } set { } }
    }

}
