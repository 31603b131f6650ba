namespace Bravara {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class H_Table_Parvane2DataTable : global::System.Data.TypedTableBase<H_Table_Parvane2Row> {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT21Column {
                get {
                    return this.columnTT21;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT22Column {
                get {
                    return this.columnTT22;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT23Column {
                get {
                    return this.columnTT23;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT24Column {
                get {
                    return this.columnTT24;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn ImColumn {
                get {
                    return this.columnIm;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn Im2Column {
                get {
                    return this.columnIm2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT25Column {
                get {
                    return this.columnTT25;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT26Column {
                get {
                    return this.columnTT26;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT27Column {
                get {
                    return this.columnTT27;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT28Column {
                get {
                    return this.columnTT28;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT29Column {
                get {
                    return this.columnTT29;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT30Column {
                get {
                    return this.columnTT30;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT31Column {
                get {
                    return this.columnTT31;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT32Column {
                get {
                    return this.columnTT32;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn Sharh_BarColumn {
                get {
                    return this.columnSharh_Bar;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn Sharh_KafColumn {
                get {
                    return this.columnSharh_Kaf;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT33Column {
                get {
                    return this.columnTT33;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT34Column {
                get {
                    return this.columnTT34;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT35Column {
                get {
                    return this.columnTT35;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT36Column {
                get {
                    return this.columnTT36;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT37Column {
                get {
                    return this.columnTT37;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT38Column {
                get {
                    return this.columnTT38;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT39Column {
                get {
                    return this.columnTT39;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT40Column {
                get {
                    return this.columnTT40;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT41Column {
                get {
                    return this.columnTT41;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT42Column {
                get {
                    return this.columnTT42;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT43Column {
                get {
                    return this.columnTT43;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT44Column {
                get {
                    return this.columnTT44;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT45Column {
                get {
                    return this.columnTT45;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT46Column {
                get {
                    return this.columnTT46;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT47Column {
                get {
                    return this.columnTT47;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT48Column {
                get {
                    return this.columnTT48;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT49Column {
                get {
                    return this.columnTT49;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT50Column {
                get {
                    return this.columnTT50;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT51Column {
                get {
                    return this.columnTT51;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT52Column {
                get {
                    return this.columnTT52;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT53Column {
                get {
                    return this.columnTT53;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT54Column {
                get {
                    return this.columnTT54;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public global::System.Data.DataColumn TT55Column {
                get {
                    return this.columnTT55;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public H_Table_Parvane2Row this[int index] {
                get {
                    return ((H_Table_Parvane2Row)(this.Rows[index]));
                }
            }
            
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public event H_Table_Parvane2RowChangeEventHandler H_Table_Parvane2RowChanging;
            
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public event H_Table_Parvane2RowChangeEventHandler H_Table_Parvane2RowChanged;
            
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public event H_Table_Parvane2RowChangeEventHandler H_Table_Parvane2RowDeleting;
            
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public event H_Table_Parvane2RowChangeEventHandler H_Table_Parvane2RowDeleted;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public void AddH_Table_Parvane2Row(H_Table_Parvane2Row row) {
                this.Rows.Add(row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public H_Table_Parvane2Row AddH_Table_Parvane2Row(decimal Id, string code_a, string code_sh, string code_b, string code_da, string code_dy, bool ChT21, bool ChT22, bool ChT23, bool ChT24, bool ChT25, string TT1, string TT2, string TT3, string TT4, string TT5, string TT6, string TT7, string TT8, string TT9, string TT10, string TT11, string TT12, string TT13, string TT14, string TT15, string TT16, string TT17, string TT18, string TT19, string TT20, string TT21, string TT22, string TT23, string TT24, byte[] Im, byte[] Im2, string TT25, string TT26, string TT27, string TT28, string TT29, string TT30, string TT31, string TT32, string Sharh_Bar, string Sharh_Kaf, string TT33, string TT34, string TT35, string TT36, string TT37, string TT38, string TT39, string TT40, string TT41, string TT42, string TT43, string TT44, string TT45, string TT46, string TT47, string TT48, string TT49, string TT50, string TT51, string TT52, string TT53, string TT54, string TT55) {
                H_Table_Parvane2Row rowH_Table_Parvane2Row = ((H_Table_Parvane2Row)(this.NewRow()));
                object[] columnValuesArray = new object[] {
                        Id,
                        code_a,
                        code_sh,
                        code_b,
                        code_da,
                        code_dy,
                        ChT21,
                        ChT22,
                        ChT23,
                        ChT24,
                        ChT25,
                        TT1,
                        TT2,
                        TT3,
                        TT4,
                        TT5,
                        TT6,
                        TT7,
                        TT8,
                        TT9,
                        TT10,
                        TT11,
                        TT12,
                        TT13,
                        TT14,
                        TT15,
                        TT16,
                        TT17,
                        TT18,
                        TT19,
                        TT20,
                        TT21,
                        TT22,
                        TT23,
                        TT24,
                        Im,
                        Im2,
                        TT25,
                        TT26,
                        TT27,
                        TT28,
                        TT29,
                        TT30,
                        TT31,
                        TT32,
                        Sharh_Bar,
                        Sharh_Kaf,
                        TT33,
                        TT34,
                        TT35,
                        TT36,
                        TT37,
                        TT38,
                        TT39,
                        TT40,
                        TT41,
                        TT42,
                        TT43,
                        TT44,
                        TT45,
                        TT46,
                        TT47,
                        TT48,
                        TT49,
                        TT50,
                        TT51,
                        TT52,
                        TT53,
                        TT54,
                        TT55};
                rowH_Table_Parvane2Row.ItemArray = columnValuesArray;
                this.Rows.Add(rowH_Table_Parvane2Row);
                return rowH_Table_Parvane2Row;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public override global::System.Data.DataTable Clone() {
                H_Table_Parvane2DataTable cln = ((H_Table_Parvane2DataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            protected override global::System.Data.DataTable CreateInstance() {
                return new H_Table_Parvane2DataTable();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            internal void InitVars() {
                this.columnId = base.Columns["Id"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnChT21 = base.Columns["ChT21"];
                this.columnChT22 = base.Columns["ChT22"];
                this.columnChT23 = base.Columns["ChT23"];
                this.columnChT24 = base.Columns["ChT24"];
                this.columnChT25 = base.Columns["ChT25"];
                this.columnTT1 = base.Columns["TT1"];
                this.columnTT2 = base.Columns["TT2"];
                this.columnTT3 = base.Columns["TT3"];
                this.columnTT4 = base.Columns["TT4"];
                this.columnTT5 = base.Columns["TT5"];
                this.columnTT6 = base.Columns["TT6"];
                this.columnTT7 = base.Columns["TT7"];
                this.columnTT8 = base.Columns["TT8"];
                this.columnTT9 = base.Columns["TT9"];
                this.columnTT10 = base.Columns["TT10"];
                this.columnTT11 = base.Columns["TT11"];
                this.columnTT12 = base.Columns["TT12"];
                this.columnTT13 = base.Columns["TT13"];
                this.columnTT14 = base.Columns["TT14"];
                this.columnTT15 = base.Columns["TT15"];
                this.columnTT16 = base.Columns["TT16"];
                this.columnTT17 = base.Columns["TT17"];
                this.columnTT18 = base.Columns["TT18"];
                this.columnTT19 = base.Columns["TT19"];
                this.columnTT20 = base.Columns["TT20"];
                this.columnTT21 = base.Columns["TT21"];
                this.columnTT22 = base.Columns["TT22"];
                this.columnTT23 = base.Columns["TT23"];
                this.columnTT24 = base.Columns["TT24"];
                this.columnIm = base.Columns["Im"];
                this.columnIm2 = base.Columns["Im2"];
                this.columnTT25 = base.Columns["TT25"];
                this.columnTT26 = base.Columns["TT26"];
                this.columnTT27 = base.Columns["TT27"];
                this.columnTT28 = base.Columns["TT28"];
                this.columnTT29 = base.Columns["TT29"];
                this.columnTT30 = base.Columns["TT30"];
                this.columnTT31 = base.Columns["TT31"];
                this.columnTT32 = base.Columns["TT32"];
                this.columnSharh_Bar = base.Columns["Sharh_Bar"];
                this.columnSharh_Kaf = base.Columns["Sharh_Kaf"];
                this.columnTT33 = base.Columns["TT33"];
                this.columnTT34 = base.Columns["TT34"];
                this.columnTT35 = base.Columns["TT35"];
                this.columnTT36 = base.Columns["TT36"];
                this.columnTT37 = base.Columns["TT37"];
                this.columnTT38 = base.Columns["TT38"];
                this.columnTT39 = base.Columns["TT39"];
                this.columnTT40 = base.Columns["TT40"];
                this.columnTT41 = base.Columns["TT41"];
                this.columnTT42 = base.Columns["TT42"];
                this.columnTT43 = base.Columns["TT43"];
                this.columnTT44 = base.Columns["TT44"];
                this.columnTT45 = base.Columns["TT45"];
                this.columnTT46 = base.Columns["TT46"];
                this.columnTT47 = base.Columns["TT47"];
                this.columnTT48 = base.Columns["TT48"];
                this.columnTT49 = base.Columns["TT49"];
                this.columnTT50 = base.Columns["TT50"];
                this.columnTT51 = base.Columns["TT51"];
                this.columnTT52 = base.Columns["TT52"];
                this.columnTT53 = base.Columns["TT53"];
                this.columnTT54 = base.Columns["TT54"];
                this.columnTT55 = base.Columns["TT55"];
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            private void InitClass() {
                this.columnId = new global::System.Data.DataColumn("Id", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnId);
                this.columncode_a = new global::System.Data.DataColumn("code_a", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode_a);
                this.columncode_sh = new global::System.Data.DataColumn("code_sh", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode_sh);
                this.columncode_b = new global::System.Data.DataColumn("code_b", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode_b);
                this.columncode_da = new global::System.Data.DataColumn("code_da", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode_da);
                this.columncode_dy = new global::System.Data.DataColumn("code_dy", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode_dy);
                this.columnChT21 = new global::System.Data.DataColumn("ChT21", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnChT21);
                this.columnChT22 = new global::System.Data.DataColumn("ChT22", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnChT22);
                this.columnChT23 = new global::System.Data.DataColumn("ChT23", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnChT23);
                this.columnChT24 = new global::System.Data.DataColumn("ChT24", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnChT24);
                this.columnChT25 = new global::System.Data.DataColumn("ChT25", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnChT25);
                this.columnTT1 = new global::System.Data.DataColumn("TT1", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT1);
                this.columnTT2 = new global::System.Data.DataColumn("TT2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT2);
                this.columnTT3 = new global::System.Data.DataColumn("TT3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT3);
                this.columnTT4 = new global::System.Data.DataColumn("TT4", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT4);
                this.columnTT5 = new global::System.Data.DataColumn("TT5", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT5);
                this.columnTT6 = new global::System.Data.DataColumn("TT6", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT6);
                this.columnTT7 = new global::System.Data.DataColumn("TT7", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT7);
                this.columnTT8 = new global::System.Data.DataColumn("TT8", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT8);
                this.columnTT9 = new global::System.Data.DataColumn("TT9", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT9);
                this.columnTT10 = new global::System.Data.DataColumn("TT10", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT10);
                this.columnTT11 = new global::System.Data.DataColumn("TT11", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT11);
                this.columnTT12 = new global::System.Data.DataColumn("TT12", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT12);
                this.columnTT13 = new global::System.Data.DataColumn("TT13", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT13);
                this.columnTT14 = new global::System.Data.DataColumn("TT14", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT14);
                this.columnTT15 = new global::System.Data.DataColumn("TT15", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT15);
                this.columnTT16 = new global::System.Data.DataColumn("TT16", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT16);
                this.columnTT17 = new global::System.Data.DataColumn("TT17", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT17);
                this.columnTT18 = new global::System.Data.DataColumn("TT18", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT18);
                this.columnTT19 = new global::System.Data.DataColumn("TT19", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT19);
                this.columnTT20 = new global::System.Data.DataColumn("TT20", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT20);
                this.columnTT21 = new global::System.Data.DataColumn("TT21", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT21);
                this.columnTT22 = new global::System.Data.DataColumn("TT22", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT22);
                this.columnTT23 = new global::System.Data.DataColumn("TT23", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT23);
                this.columnTT24 = new global::System.Data.DataColumn("TT24", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT24);
                this.columnIm = new global::System.Data.DataColumn("Im", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnIm);
                this.columnIm2 = new global::System.Data.DataColumn("Im2", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnIm2);
                this.columnTT25 = new global::System.Data.DataColumn("TT25", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT25);
                this.columnTT26 = new global::System.Data.DataColumn("TT26", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT26);
                this.columnTT27 = new global::System.Data.DataColumn("TT27", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT27);
                this.columnTT28 = new global::System.Data.DataColumn("TT28", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT28);
                this.columnTT29 = new global::System.Data.DataColumn("TT29", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT29);
                this.columnTT30 = new global::System.Data.DataColumn("TT30", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT30);
                this.columnTT31 = new global::System.Data.DataColumn("TT31", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT31);
                this.columnTT32 = new global::System.Data.DataColumn("TT32", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT32);
                this.columnSharh_Bar = new global::System.Data.DataColumn("Sharh_Bar", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSharh_Bar);
                this.columnSharh_Kaf = new global::System.Data.DataColumn("Sharh_Kaf", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSharh_Kaf);
                this.columnTT33 = new global::System.Data.DataColumn("TT33", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT33);
                this.columnTT34 = new global::System.Data.DataColumn("TT34", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT34);
                this.columnTT35 = new global::System.Data.DataColumn("TT35", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT35);
                this.columnTT36 = new global::System.Data.DataColumn("TT36", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT36);
                this.columnTT37 = new global::System.Data.DataColumn("TT37", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT37);
                this.columnTT38 = new global::System.Data.DataColumn("TT38", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT38);
                this.columnTT39 = new global::System.Data.DataColumn("TT39", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT39);
                this.columnTT40 = new global::System.Data.DataColumn("TT40", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT40);
                this.columnTT41 = new global::System.Data.DataColumn("TT41", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT41);
                this.columnTT42 = new global::System.Data.DataColumn("TT42", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT42);
                this.columnTT43 = new global::System.Data.DataColumn("TT43", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT43);
                this.columnTT44 = new global::System.Data.DataColumn("TT44", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT44);
                this.columnTT45 = new global::System.Data.DataColumn("TT45", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT45);
                this.columnTT46 = new global::System.Data.DataColumn("TT46", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT46);
                this.columnTT47 = new global::System.Data.DataColumn("TT47", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT47);
                this.columnTT48 = new global::System.Data.DataColumn("TT48", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT48);
                this.columnTT49 = new global::System.Data.DataColumn("TT49", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT49);
                this.columnTT50 = new global::System.Data.DataColumn("TT50", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT50);
                this.columnTT51 = new global::System.Data.DataColumn("TT51", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT51);
                this.columnTT52 = new global::System.Data.DataColumn("TT52", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT52);
                this.columnTT53 = new global::System.Data.DataColumn("TT53", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT53);
                this.columnTT54 = new global::System.Data.DataColumn("TT54", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT54);
                this.columnTT55 = new global::System.Data.DataColumn("TT55", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTT55);
                this.Constraints.Add(new global::System.Data.UniqueConstraint("Constraint11", new global::System.Data.DataColumn[] {
                                this.columnId,
                                this.columncode_a,
                                this.columncode_sh,
                                this.columncode_b,
                                this.columncode_da,
                                this.columncode_dy}, false));
                this.columnId.AllowDBNull = false;
                this.columncode_a.AllowDBNull = false;
                this.columncode_a.MaxLength = 10;
                this.columncode_sh.AllowDBNull = false;
                this.columncode_sh.MaxLength = 10;
                this.columncode_b.AllowDBNull = false;
                this.columncode_b.MaxLength = 10;
                this.columncode_da.AllowDBNull = false;
                this.columncode_da.MaxLength = 10;
                this.columncode_dy.AllowDBNull = false;
                this.columncode_dy.MaxLength = 50;
                this.columnChT21.AllowDBNull = false;
                this.columnChT22.AllowDBNull = false;
                this.columnChT23.AllowDBNull = false;
                this.columnChT24.AllowDBNull = false;
                this.columnChT25.AllowDBNull = false;
                this.columnTT1.AllowDBNull = false;
                this.columnTT1.MaxLength = 50;
                this.columnTT2.AllowDBNull = false;
                this.columnTT2.MaxLength = 50;
                this.columnTT3.AllowDBNull = false;
                this.columnTT3.MaxLength = 50;
                this.columnTT4.AllowDBNull = false;
                this.columnTT4.MaxLength = 50;
                this.columnTT5.AllowDBNull = false;
                this.columnTT5.MaxLength = 50;
                this.columnTT6.AllowDBNull = false;
                this.columnTT6.MaxLength = 50;
                this.columnTT7.AllowDBNull = false;
                this.columnTT7.MaxLength = 50;
                this.columnTT8.AllowDBNull = false;
                this.columnTT8.MaxLength = 50;
                this.columnTT9.AllowDBNull = false;
                this.columnTT9.MaxLength = 50;
                this.columnTT10.AllowDBNull = false;
                this.columnTT10.MaxLength = 50;
                this.columnTT11.AllowDBNull = false;
                this.columnTT11.MaxLength = 50;
                this.columnTT12.AllowDBNull = false;
                this.columnTT12.MaxLength = 50;
                this.columnTT13.AllowDBNull = false;
                this.columnTT13.MaxLength = 50;
                this.columnTT14.AllowDBNull = false;
                this.columnTT14.MaxLength = 50;
                this.columnTT15.AllowDBNull = false;
                this.columnTT15.MaxLength = 50;
                this.columnTT16.AllowDBNull = false;
                this.columnTT16.MaxLength = 50;
                this.columnTT17.AllowDBNull = false;
                this.columnTT17.MaxLength = 50;
                this.columnTT18.AllowDBNull = false;
                this.columnTT18.MaxLength = 50;
                this.columnTT19.AllowDBNull = false;
                this.columnTT19.MaxLength = 50;
                this.columnTT20.AllowDBNull = false;
                this.columnTT20.MaxLength = 50;
                this.columnTT21.AllowDBNull = false;
                this.columnTT21.MaxLength = 50;
                this.columnTT22.AllowDBNull = false;
                this.columnTT22.MaxLength = 50;
                this.columnTT23.AllowDBNull = false;
                this.columnTT23.MaxLength = 50;
                this.columnTT24.AllowDBNull = false;
                this.columnTT24.MaxLength = 50;
                this.columnTT25.MaxLength = 50;
                this.columnTT26.MaxLength = 50;
                this.columnTT27.MaxLength = 50;
                this.columnTT28.MaxLength = 50;
                this.columnTT29.MaxLength = 50;
                this.columnTT30.MaxLength = 50;
                this.columnTT31.MaxLength = 50;
                this.columnTT32.MaxLength = 50;
                this.columnSharh_Bar.MaxLength = 500;
                this.columnSharh_Kaf.MaxLength = 500;
                this.columnTT33.MaxLength = 500;
                this.columnTT34.MaxLength = 500;
                this.columnTT35.MaxLength = 300;
                this.columnTT36.MaxLength = 300;
                this.columnTT37.MaxLength = 300;
                this.columnTT38.MaxLength = 50;
                this.columnTT39.MaxLength = 50;
                this.columnTT40.MaxLength = 50;
                this.columnTT41.MaxLength = 50;
                this.columnTT42.MaxLength = 50;
                this.columnTT43.MaxLength = 50;
                this.columnTT44.MaxLength = 50;
                this.columnTT45.MaxLength = 50;
                this.columnTT46.MaxLength = 50;
                this.columnTT47.MaxLength = 50;
                this.columnTT48.MaxLength = 50;
                this.columnTT49.MaxLength = 50;
                this.columnTT50.MaxLength = 50;
                this.columnTT51.MaxLength = 50;
                this.columnTT52.MaxLength = 50;
                this.columnTT53.MaxLength = 50;
                this.columnTT54.MaxLength = 50;
                this.columnTT55.MaxLength = 50;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public H_Table_Parvane2Row NewH_Table_Parvane2Row() {
                return ((H_Table_Parvane2Row)(this.NewRow()));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new H_Table_Parvane2Row(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            protected override global::System.Type GetRowType() {
                return typeof(H_Table_Parvane2Row);
            }
        }
    }
}

#pragma warning restore 1591
