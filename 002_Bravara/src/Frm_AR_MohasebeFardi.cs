/*
 * Holds the state of a Windows Forms window: a counter, several public string fields that code
 * outside the form can set or read, twenty-three numbered pairs of string fields that start as
 * "0", a private data table and a component container. The constructor does nothing but call
 * InitializeComponent.
 */
using DevComponents.DotNetBar;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;

namespace Bravara {
    public partial class Frm_AR_MohasebeFardi : Form {
        public int dgcount = 0;
        /// <summary>
        /// These fields start as empty strings rather than null, so code that compares or
        /// concatenates them before they are assigned needs no null check.
        /// </summary>
        public string Mablagh_Kol = "";
        public string IdAvarez = "";
        public string Idfard = "";
        public string Idkhanevade = "";
        public string IdPI = "";
        public string MohlateEgdam = "";
        /// <summary>
        /// There are twenty-three pairs, the first unnumbered and the rest numbered 2 to 23. Each
        /// starts as the string "0", so a pair that is never assigned still reads "0", not empty.
        /// </summary>
        public string CodeKhanevar = "0";
        public string IdShaksh = "0";
        public string CodeKhanevar2 = "0";
        public string IdShaksh2 = "0";
        public string CodeKhanevar3 = "0";
        public string IdShaksh3 = "0";
        public string CodeKhanevar4 = "0";
        public string IdShaksh4 = "0";
        public string CodeKhanevar5 = "0";
        public string IdShaksh5 = "0";
        public string CodeKhanevar6 = "0";
        public string IdShaksh6 = "0";
        public string CodeKhanevar7 = "0";
        public string IdShaksh7 = "0";
        public string CodeKhanevar8 = "0";
        public string IdShaksh8 = "0";
        public string CodeKhanevar9 = "0";
        public string IdShaksh9 = "0";
        public string CodeKhanevar10 = "0";
        public string IdShaksh10 = "0";
        public string CodeKhanevar11 = "0";
        public string IdShaksh11 = "0";
        public string CodeKhanevar12 = "0";
        public string IdShaksh12 = "0";
        public string CodeKhanevar13 = "0";
        public string IdShaksh13 = "0";
        public string CodeKhanevar14 = "0";
        public string IdShaksh14 = "0";
        public string CodeKhanevar15 = "0";
        public string IdShaksh15 = "0";
        public string CodeKhanevar16 = "0";
        public string IdShaksh16 = "0";
        public string CodeKhanevar17 = "0";
        public string IdShaksh17 = "0";
        public string CodeKhanevar18 = "0";
        public string IdShaksh18 = "0";
        public string CodeKhanevar19 = "0";
        public string IdShaksh19 = "0";
        public string CodeKhanevar20 = "0";
        public string IdShaksh20 = "0";
        public string CodeKhanevar21 = "0";
        public string IdShaksh21 = "0";
        public string CodeKhanevar22 = "0";
        public string IdShaksh22 = "0";
        public string CodeKhanevar23 = "0";
        public string IdShaksh23 = "0";
        public string Sharh_save_delete = "";
        /// <summary>
        /// Created with the form as an empty table with no columns. It is private, so only this
        /// class can fill it.
        /// </summary>
        private DataTable dtr = new DataTable();
        /// <summary>
        /// Starts as null and holds the form's designer components once assigned.
        /// </summary>
        private IContainer components = null;

        /// <summary>
        /// Field initializers run before this body, so every default above is already set when
        /// InitializeComponent runs.
        /// </summary>
        public Frm_AR_MohasebeFardi() => this.InitializeComponent();
    }
}
