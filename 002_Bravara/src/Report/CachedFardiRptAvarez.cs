/*
 * Lets Crystal's report cache obtain FardiRptAvarez reports through the ICachedReport contract.
 * The cache reads fixed settings: the report is cacheable, database logon info is not shared, and
 * the library's default timeout applies. It calls CreateReport whenever it needs a new instance,
 * and GetCustomizedCacheKey offers no custom key.
 */
namespace Bravara.Report {
    
    
    [System.Drawing.ToolboxBitmap(typeof(CrystalDecisions.Shared.ExportOptions), "report.bmp")]
    public class CachedFardiRptAvarez : System.ComponentModel.Component, CrystalDecisions.ReportSource.ICachedReport {
        
        /// <summary>
        /// No setup is needed, because the component keeps no fields of its own.
        /// </summary>
        public CachedFardiRptAvarez() {
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(false)]
        public virtual bool IsCacheable {
            get {
                return true;
            }
            // Assignments are discarded, so IsCacheable reads true whatever a caller sets.
            set {
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(false)]
        public virtual bool ShareDBLogonInfo {
            get {
                return false;
            }
            set {
            }
        }
        
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.Browsable(false)]
        public virtual System.TimeSpan CacheTimeOut {
            get {
                return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT;
            }
            set {
            }
        }
        
        public virtual CrystalDecisions.CrystalReports.Engine.ReportDocument CreateReport() {
            FardiRptAvarez rpt = new FardiRptAvarez();
            // Copying Site gives the new report the same designer or container services as this
            // component; it is null when the component is not sited.
            rpt.Site = this.Site;
            return rpt;
        }
        
        public virtual string GetCustomizedCacheKey(CrystalDecisions.Shared.RequestContext request) {
            // A null key means this class adds nothing request-specific to the cache lookup.
            string key = null;
            return key;
        }
    }
}
