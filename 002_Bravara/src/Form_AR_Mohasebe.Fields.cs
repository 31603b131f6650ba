// Text boxes that Form_AR_Mohasebe's designer code sets up but that no piece declares or creates.
namespace Bravara
{
    partial class Form_AR_Mohasebe
    {
        /// <summary>
        /// Every field below is built by its own initializer when a Form_AR_Mohasebe object is
        /// constructed, so InitializeComponentPart10 can set properties on these boxes and add them
        /// to tab panels without a null reference; this one is the long box, 543 wide at (197,
        /// 520), beside the description label labelX41.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad35 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// At (360, 494) beside labelX43, it is the end of the execution date range whose start is
        /// textboxX_chekad37.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad36 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Start of the execution date range, at (635, 494) beside labelX44.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad37 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Added to tabControlPanel5 and placed at (197, 442) beside the amount label labelX45.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad38 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Added to tabControlPanel5 at (635, 468) beside labelX42, it is the lower bound of the
        /// passage width range that textboxX_chekad40 closes.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad39 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Upper bound of that passage width range, at (360, 468) beside labelX49.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad40 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Only 49 pixels wide with a "%" watermark, at (197, 468) beside the increase/decrease
        /// coefficient label labelX46.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad41 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// On tabControlPanel6, 219 wide at (30, 105), beside the person label labelX51.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad43 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Passage width box at (421, 183), next to labelX52.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad44 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Total built area box at (708, 183), next to labelX53.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad45 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// At (30, 332) beside labelX54, the total licence issuance fees.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad46 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Only 42 pixels wide at (525, 384), it shares the y = 384 row with textboxX_chekad49,
        /// between the discount label labelX57 and labelX56.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad47 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Amount after discount, at (30, 384) beside labelX56.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad48 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad49 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Total fee amount at (708, 384) beside labelX58.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad50 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Expert fee charge at (30, 358) beside labelX59.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad51 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Registration plate number of the property, 392 wide at (421, 105) beside labelX60.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad52 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// First-floor projection area at (708, 280) beside labelX61.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad53 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Start of the delay date range, 72 wide at (177, 131) next to labelX62; textboxX_chekad68
        /// holds the end.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad54 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Placed at (421, 306) with tab index 334.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad55 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// These eleven boxes, textboxX_chekad56 through textboxX_chekad66, are added to
        /// tabControlPanel6 in InitializeComponentPart10.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad56 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad57 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad58 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad59 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad60 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad61 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad62 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad63 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad64 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad65 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad66 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Validity date box, 72 wide at (30, 158), beside labelX78.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad67 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// End of the delay date range at (30, 131) beside labelX79.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad68 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Starts with the text "2" and sits at (708, 358) beside labelX81, the per-month
        /// coefficient for the licence extension penalty.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad69 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Licence extension delay amount at (421, 358) beside labelX80.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad70 = new fensaro.TextboxX_chekadAll();
        /// <summary>
        /// Number of delay months at (421, 131) beside labelX84.
        /// </summary>
        internal fensaro.TextboxX_chekadAll textboxX_chekad71 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad95 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad100 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad101 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad102 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad103 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad104 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad105 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad106 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad107 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad108 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad109 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad110 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad111 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad112 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad113 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad114 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad115 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad116 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad117 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad118 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad119 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad120 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad121 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad122 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad123 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad124 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad125 = new fensaro.TextboxX_chekadAll();
        internal fensaro.TextboxX_chekadAll textboxX_chekad126 = new fensaro.TextboxX_chekadAll();
    }
}
