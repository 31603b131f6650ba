/*
 * Typed ReportClass over the embedded layout Bravara.Report.khalafior.rpt, created by
 * Cachedkhalafior.CreateReport. It exposes five sections, Section1 to Section5 at positions 0 to
 * 4, and ten parameter fields at positions 0 to 9. Each one is read on demand from the base
 * class's ReportDefinition and DataDefinition. Callers reaching sections or parameters through
 * these accessors rely on the positions matching the order stored in the .rpt, so any edit to the
 * layout's sections or parameters needs the matching indices checked.
 */
namespace Bravara.Report {
    
    
    /// <summary>
    /// Summary description for khalafior.
    /// </summary>
    public class khalafior : CrystalDecisions.CrystalReports.Engine.ReportClass {
        
        /// <summary>
        /// Empty, since there are no fields and all data comes through the base class collections.
        /// </summary>
        public khalafior() {
        }
        
        /// <summary>
        /// File-level resource name; set is a no-op.
        /// </summary>
        public override string ResourceName {
            get {
                return "khalafior.rpt";
            }
            set {
            }
        }
        
        /// <summary>
        /// Always true, and assignments have no effect.
        /// </summary>
        public override bool NewGenerator {
            get {
                return true;
            }
            set {
            }
        }
        
        /// <summary>
        /// Built from the namespace "Bravara.Report", a dot, then ResourceName "khalafior.rpt", and
        /// must equal the manifest name of the embedded .rpt.
        /// </summary>
        public override string FullResourceName {
            get {
                return "Bravara.Report.khalafior.rpt";
            }
            set {
            }
        }
        
        /// <summary>
        /// Browsable(false) keeps this off the property grid and Hidden keeps the designer from
        /// writing it out; the same pair marks every accessor here.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section Section1 {
            get {
                // Section names simply follow position plus one: Section1 is index 0 and Section5
                // is index 4.
                return this.ReportDefinition.Sections[0];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section Section2 {
            get {
                return this.ReportDefinition.Sections[1];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section Section3 {
            get {
                return this.ReportDefinition.Sections[2];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section Section4 {
            get {
                return this.ReportDefinition.Sections[3];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section Section5 {
            get {
                // Position 4 is the last section exposed; a layout with more sections leaves the
                // extras reachable only through ReportDefinition.Sections directly.
                return this.ReportDefinition.Sections[4];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_namesh {
            // Parameter accessors index DataDefinition.ParameterFields from 0, and namesh is
            // position 0. Inserting a parameter ahead of it in the .rpt shifts every accessor
            // below onto a different field.
            get {
                return this.DataDefinition.ParameterFields[0];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_nameb {
            get {
                return this.DataDefinition.ParameterFields[1];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_namedy {
            get {
                return this.DataDefinition.ParameterFields[2];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_name_os {
            get {
                return this.DataDefinition.ParameterFields[3];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_noezamin {
            get {
                return this.DataDefinition.ParameterFields[4];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_noesagf {
            get {
                return this.DataDefinition.ParameterFields[5];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_noenoma {
            get {
                return this.DataDefinition.ParameterFields[6];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_Mehdas {
            // Mehdas is at position 7; the names mix case, but only the position decides which
            // field is returned.
            get {
                return this.DataDefinition.ParameterFields[7];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_noeeskelet {
            get {
                return this.DataDefinition.ParameterFields[8];
            }
        }
        
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_Generji {
            get {
                // Position 9 is the tenth and last parameter. payankar declares the same ten
                // accessors at the same positions, so shared calling code depends on both .rpt
                // files keeping that order.
                return this.DataDefinition.ParameterFields[9];
            }
        }
    }
}
