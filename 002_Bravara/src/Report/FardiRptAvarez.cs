/*
 * Wraps the report layout stored as the embedded resource Bravara.Report.FardiRptAvarez.rpt in a
 * typed ReportClass, which CachedFardiRptAvarez.CreateReport instantiates. Its accessors hand out
 * six layout sections and seven parameter fields by fixed position in the base class's
 * ReportDefinition.Sections and DataDefinition.ParameterFields, reading them fresh on each call.
 * Those positions must stay in step with the order inside the .rpt file. If the layout gains,
 * loses or reorders sections or parameters, an accessor returns a different item than its name
 * suggests.
 */
namespace Bravara.Report {
    
    
    /// <summary>
    /// Summary description for FardiRptAvarez.
    /// </summary>
    public class FardiRptAvarez : CrystalDecisions.CrystalReports.Engine.ReportClass {
        
        /// <summary>
        /// Nothing to initialise, since the layout comes from the resource named below rather than
        /// from code.
        /// </summary>
        public FardiRptAvarez() {
        }
        
        /// <summary>
        /// Short resource name; the setter discards input, so the value cannot be redirected at run
        /// time.
        /// </summary>
        public override string ResourceName {
            get {
                return "FardiRptAvarez.rpt";
            }
            set {
            }
        }
        
        /// <summary>
        /// Fixed at true, and assignments are ignored.
        /// </summary>
        public override bool NewGenerator {
            get {
                return true;
            }
            set {
            }
        }
        
        /// <summary>
        /// Namespace plus ResourceName: "Bravara.Report" + "." + "FardiRptAvarez.rpt" gives this
        /// string, which has to match the manifest name of the embedded .rpt in the assembly.
        /// </summary>
        public override string FullResourceName {
            get {
                return "Bravara.Report.FardiRptAvarez.rpt";
            }
            set {
            }
        }
        
        /// <summary>
        /// The two attributes hide each accessor from the property grid and keep the designer from
        /// serialising it; the same pair recurs on every accessor below.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section ReportHeaderSection1 {
            get {
                // Position 0 of ReportDefinition.Sections; every section accessor indexes the live
                // collection, so nothing is cached between calls.
                return this.ReportDefinition.Sections[0];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section PageHeaderSection1 {
            get {
                return this.ReportDefinition.Sections[1];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section DetailSection2 {
            // DetailSection2 sits at position 2, ahead of DetailSection1 at position 3, so the
            // number in the name does not give the index; the .rpt order does.
            get {
                return this.ReportDefinition.Sections[2];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section DetailSection1 {
            get {
                return this.ReportDefinition.Sections[3];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section ReportFooterSection1 {
            // The report footer at position 4 precedes the page footer at position 5 in this
            // collection.
            get {
                return this.ReportDefinition.Sections[4];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section PageFooterSection1 {
            get {
                return this.ReportDefinition.Sections[5];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_POstan {
            // Parameters are read by positions 0 through 6 in DataDefinition.ParameterFields;
            // POstan must stay the first parameter in the .rpt for values set through this
            // accessor to land on it.
            get {
                return this.DataDefinition.ParameterFields[0];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_PShahrestan {
            get {
                return this.DataDefinition.ParameterFields[1];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_PBakhsh {
            get {
                return this.DataDefinition.ParameterFields[2];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_PDehestan {
            get {
                return this.DataDefinition.ParameterFields[3];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_PDehyari {
            get {
                return this.DataDefinition.ParameterFields[4];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_Name {
            get {
                return this.DataDefinition.ParameterFields[5];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_Noe {
            // Position 6 is the last parameter this class exposes.
            get {
                return this.DataDefinition.ParameterFields[6];
            }
        }
    }
}
