/*
 * Wraps an embedded Crystal Reports definition as a typed report class, so callers can reach its
 * layout sections and parameter fields by name instead of by position. The resource-name
 * properties tell the ReportClass base which embedded .rpt file backs this report. Every section
 * or parameter property just indexes into the base ReportDefinition or DataDefinition. Those
 * indexes rely on the order of sections and parameters inside the .rpt file, so changing that
 * file's layout or parameter list means updating the matching indexes here.
 */
namespace Bravara.Report
{
    using System.ComponentModel;
    using CrystalDecisions.CrystalReports.Engine;
    using CrystalDecisions.ReportSource;
    using CrystalDecisions.Shared;
    
    
    /// <summary>
    /// Summary description for RptAvarezBaZobale.
    /// </summary>
    [ToolboxItem(false)]
    public class RptAvarezBaZobale : ReportClass
    {
        /// <summary>
        /// The constructor does no setup of its own; the report content comes from the embedded
        /// resource named by the properties below.
        /// </summary>
        public RptAvarezBaZobale()
        {
        }
        
        /// <summary>
        /// Short file name of the embedded report; the setter discards any value assigned to it, so
        /// this name stays fixed at run time.
        /// </summary>
        public override string ResourceName
        {
            get
            {
                return "RptAvarezBaZobale.rpt";
            }
            set
            {
            }
        }
        
        /// <summary>
        /// Always reports true, and, like the resource names, it ignores assignments.
        /// </summary>
        public override bool NewGenerator
        {
            get
            {
                return true;
            }
            set
            {
            }
        }
        
        /// <summary>
        /// Manifest name made of the namespace plus the file name, under which the .rpt is looked
        /// up in the assembly; if the file moves to another namespace or folder, this string has to
        /// change with it.
        /// </summary>
        public override string FullResourceName
        {
            get
            {
                return "Bravara.Report.RptAvarezBaZobale.rpt";
            }
            set
            {
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public Section ReportHeaderSection1
        {
            get
            {
                // Sections are fetched by position, 0 through 5 in this class, following the order
                // in which they sit in the report definition.
                return base.ReportDefinition.Sections[0];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public Section PageHeaderSection1
        {
            get
            {
                return base.ReportDefinition.Sections[1];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public Section DetailSection2
        {
            get
            {
                // The numeric suffixes do not follow position: index 2 is exposed as
                // DetailSection2 and index 3 as DetailSection1, so go by the index when choosing
                // which detail section to change.
                return base.ReportDefinition.Sections[2];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public Section DetailSection1
        {
            get
            {
                return base.ReportDefinition.Sections[3];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public Section ReportFooterSection1
        {
            get
            {
                return base.ReportDefinition.Sections[4];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public Section PageFooterSection1
        {
            get
            {
                return base.ReportDefinition.Sections[5];
            }
        }
        
        /// <summary>
        /// Parameters are reached by position in DataDefinition.ParameterFields; indexes 0 to 9
        /// here must match the order of the report's parameter list, otherwise a getter returns a
        /// different parameter or fails when the index is past the end.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public IParameterField Parameter_POstan
        {
            get
            {
                return base.DataDefinition.ParameterFields[0];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public IParameterField Parameter_PShahrestan
        {
            get
            {
                return base.DataDefinition.ParameterFields[1];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public IParameterField Parameter_PBakhsh
        {
            get
            {
                return base.DataDefinition.ParameterFields[2];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public IParameterField Parameter_PDehestan
        {
            get
            {
                return base.DataDefinition.ParameterFields[3];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public IParameterField Parameter_PDehyari
        {
            get
            {
                return base.DataDefinition.ParameterFields[4];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public IParameterField Parameter_ShPay
        {
            get
            {
                // Index 5 starts the second group of parameters after the five place-level ones;
                // inserting a parameter earlier in the report shifts this and every later index by
                // one.
                return base.DataDefinition.ParameterFields[5];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public IParameterField Parameter_shgabz
        {
            get
            {
                return base.DataDefinition.ParameterFields[6];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public IParameterField Parameter_shhesab
        {
            get
            {
                return base.DataDefinition.ParameterFields[7];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public IParameterField Parameter_darsadarzesh
        {
            get
            {
                return base.DataDefinition.ParameterFields[8];
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public IParameterField Parameter_mabz
        {
            get
            {
                // Index 9 is the last parameter this class exposes, so the report is expected to
                // define at least ten parameter fields.
                return base.DataDefinition.ParameterFields[9];
            }
        }
    }
}
