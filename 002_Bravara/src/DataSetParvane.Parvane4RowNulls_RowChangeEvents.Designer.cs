#pragma warning disable 1591

namespace Bravara {
    public partial class DataSetParvane : global::System.Data.DataSet {
        public partial class H_Table_Parvane4Row : global::System.Data.DataRow {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT113Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT113Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT113Null() {
                this[this.tableH_Table_Parvane4.TTTT113Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT114Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT114Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT114Null() {
                this[this.tableH_Table_Parvane4.TTTT114Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT115Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT115Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT115Null() {
                this[this.tableH_Table_Parvane4.TTTT115Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT116Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT116Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT116Null() {
                this[this.tableH_Table_Parvane4.TTTT116Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT117Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT117Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT117Null() {
                this[this.tableH_Table_Parvane4.TTTT117Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT118Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT118Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT118Null() {
                this[this.tableH_Table_Parvane4.TTTT118Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT119Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT119Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT119Null() {
                this[this.tableH_Table_Parvane4.TTTT119Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT120Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT120Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT120Null() {
                this[this.tableH_Table_Parvane4.TTTT120Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT121Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT121Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT121Null() {
                this[this.tableH_Table_Parvane4.TTTT121Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT122Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT122Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT122Null() {
                this[this.tableH_Table_Parvane4.TTTT122Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT123Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT123Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT123Null() {
                this[this.tableH_Table_Parvane4.TTTT123Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT124Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT124Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT124Null() {
                this[this.tableH_Table_Parvane4.TTTT124Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT125Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT125Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT125Null() {
                this[this.tableH_Table_Parvane4.TTTT125Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT126Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT126Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT126Null() {
                this[this.tableH_Table_Parvane4.TTTT126Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT127Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT127Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT127Null() {
                this[this.tableH_Table_Parvane4.TTTT127Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT128Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT128Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT128Null() {
                this[this.tableH_Table_Parvane4.TTTT128Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT129Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT129Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT129Null() {
                this[this.tableH_Table_Parvane4.TTTT129Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT130Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT130Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT130Null() {
                this[this.tableH_Table_Parvane4.TTTT130Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT131Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT131Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT131Null() {
                this[this.tableH_Table_Parvane4.TTTT131Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT132Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT132Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT132Null() {
                this[this.tableH_Table_Parvane4.TTTT132Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT133Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT133Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT133Null() {
                this[this.tableH_Table_Parvane4.TTTT133Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT134Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT134Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT134Null() {
                this[this.tableH_Table_Parvane4.TTTT134Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT135Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT135Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT135Null() {
                this[this.tableH_Table_Parvane4.TTTT135Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT136Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT136Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT136Null() {
                this[this.tableH_Table_Parvane4.TTTT136Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT137Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT137Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT137Null() {
                this[this.tableH_Table_Parvane4.TTTT137Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT138Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT138Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT138Null() {
                this[this.tableH_Table_Parvane4.TTTT138Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT139Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT139Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT139Null() {
                this[this.tableH_Table_Parvane4.TTTT139Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT140Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT140Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT140Null() {
                this[this.tableH_Table_Parvane4.TTTT140Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT141Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT141Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT141Null() {
                this[this.tableH_Table_Parvane4.TTTT141Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT142Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT142Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT142Null() {
                this[this.tableH_Table_Parvane4.TTTT142Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT143Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT143Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT143Null() {
                this[this.tableH_Table_Parvane4.TTTT143Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT144Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT144Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT144Null() {
                this[this.tableH_Table_Parvane4.TTTT144Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT145Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT145Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT145Null() {
                this[this.tableH_Table_Parvane4.TTTT145Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT146Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT146Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT146Null() {
                this[this.tableH_Table_Parvane4.TTTT146Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT147Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT147Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT147Null() {
                this[this.tableH_Table_Parvane4.TTTT147Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT148Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT148Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT148Null() {
                this[this.tableH_Table_Parvane4.TTTT148Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT149Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT149Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT149Null() {
                this[this.tableH_Table_Parvane4.TTTT149Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT150Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT150Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT150Null() {
                this[this.tableH_Table_Parvane4.TTTT150Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT151Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT151Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT151Null() {
                this[this.tableH_Table_Parvane4.TTTT151Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT152Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT152Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT152Null() {
                this[this.tableH_Table_Parvane4.TTTT152Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT153Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT153Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT153Null() {
                this[this.tableH_Table_Parvane4.TTTT153Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT154Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT154Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT154Null() {
                this[this.tableH_Table_Parvane4.TTTT154Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT155Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT155Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT155Null() {
                this[this.tableH_Table_Parvane4.TTTT155Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT156Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT156Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT156Null() {
                this[this.tableH_Table_Parvane4.TTTT156Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT157Null()
            {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT157Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT157Null()
            {
                this[this.tableH_Table_Parvane4.TTTT157Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT158Null()
            {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT158Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT158Null()
            {
                this[this.tableH_Table_Parvane4.TTTT158Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT159Null()
            {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT159Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT159Null()
            {
                this[this.tableH_Table_Parvane4.TTTT159Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT160Null()
            {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT160Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT160Null()
            {
                this[this.tableH_Table_Parvane4.TTTT160Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT161Null()
            {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT161Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT161Null()
            {
                this[this.tableH_Table_Parvane4.TTTT161Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT162Null()
            {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT162Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT162Null()
            {
                this[this.tableH_Table_Parvane4.TTTT162Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT163Null()
            {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT163Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT163Null()
            {
                this[this.tableH_Table_Parvane4.TTTT163Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT164Null()
            {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT164Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT164Null()
            {
                this[this.tableH_Table_Parvane4.TTTT164Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT165Null()
            {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT165Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT165Null()
            {
                this[this.tableH_Table_Parvane4.TTTT165Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT166Null()
            {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT166Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT166Null()
            {
                this[this.tableH_Table_Parvane4.TTTT166Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT167Null()
            {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT167Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT167Null()
            {
                this[this.tableH_Table_Parvane4.TTTT167Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsDataColumn1Null() {
                return this.IsNull(this.tableH_Table_Parvane4.DataColumn1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetDataColumn1Null() {
                this[this.tableH_Table_Parvane4.DataColumn1Column] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class amzakonadeganDehyarRowChangeEvent : global::System.EventArgs {
            
            private amzakonadeganDehyarRow eventRow;
            
            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public amzakonadeganDehyarRowChangeEvent(amzakonadeganDehyarRow row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public amzakonadeganDehyarRow Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }
        
        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class amzakonadeganNazerRowChangeEvent : global::System.EventArgs {
            
            private amzakonadeganNazerRow eventRow;
            
            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public amzakonadeganNazerRowChangeEvent(amzakonadeganNazerRow row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public amzakonadeganNazerRow Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }
        
        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class H_Table_Parvane5RowChangeEvent : global::System.EventArgs {
            
            private H_Table_Parvane5Row eventRow;
            
            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane5RowChangeEvent(H_Table_Parvane5Row row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane5Row Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }
        
        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class H_Table_Parvane6RowChangeEvent : global::System.EventArgs {
            
            private H_Table_Parvane6Row eventRow;
            
            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane6RowChangeEvent(H_Table_Parvane6Row row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane6Row Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }

        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class H_Table_Parvane8RowChangeEvent : global::System.EventArgs {
            
            private H_Table_Parvane8Row eventRow;
            
            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane8RowChangeEvent(H_Table_Parvane8Row row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane8Row Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }
        
        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class H_Table_Parvane3RowChangeEvent : global::System.EventArgs {
            private H_Table_Parvane3Row eventRow;

            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane3RowChangeEvent(H_Table_Parvane3Row row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane3Row Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }
        
        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class H_Table_Parvane7RowChangeEvent : global::System.EventArgs {

            private H_Table_Parvane7Row eventRow;

            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane7RowChangeEvent(H_Table_Parvane7Row row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane7Row Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }
        
        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class Table_ImageBarcodeRowChangeEvent : global::System.EventArgs {
            
            private Table_ImageBarcodeRow eventRow;
            
            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public Table_ImageBarcodeRowChangeEvent(Table_ImageBarcodeRow row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public Table_ImageBarcodeRow Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }

        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class amzakonadeganMemariRowChangeEvent : global::System.EventArgs {
            
            private amzakonadeganMemariRow eventRow;
            
            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public amzakonadeganMemariRowChangeEvent(amzakonadeganMemariRow row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public amzakonadeganMemariRow Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }
        
        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class amzakonadeganTraraheSazeRowChangeEvent : global::System.EventArgs {
            
            private amzakonadeganTraraheSazeRow eventRow;
            
            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public amzakonadeganTraraheSazeRowChangeEvent(amzakonadeganTraraheSazeRow row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public amzakonadeganTraraheSazeRow Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }
        
        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class amzakonadeganNazer1RowChangeEvent : global::System.EventArgs {
            
            private amzakonadeganNazer1Row eventRow;
            
            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public amzakonadeganNazer1RowChangeEvent(amzakonadeganNazer1Row row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public amzakonadeganNazer1Row Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }

        /// <summary>
        ///Row event argument class
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class H_Table_ParvaneRowChangeEvent : global::System.EventArgs {
            private H_Table_ParvaneRow eventRow;

            private global::System.Data.DataRowAction eventAction;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_ParvaneRowChangeEvent(H_Table_ParvaneRow row, global::System.Data.DataRowAction action) {
                this.eventRow = row;
                this.eventAction = action;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_ParvaneRow Row {
                get {
                    return this.eventRow;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataRowAction Action {
                get {
                    return this.eventAction;
                }
            }
        }
    }
}

#pragma warning restore 1591
