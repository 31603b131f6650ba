namespace Bravara {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class H_Table_Parvane4DataTable : global::System.Data.TypedTableBase<H_Table_Parvane4Row> {
            
            private global::System.Data.DataColumn columnId;
            
            private global::System.Data.DataColumn columncode_a;
            
            private global::System.Data.DataColumn columncode_sh;
            
            private global::System.Data.DataColumn columncode_b;
            
            private global::System.Data.DataColumn columncode_da;
            
            private global::System.Data.DataColumn columncode_dy;
            
            private global::System.Data.DataColumn columnTTTT1;
            
            private global::System.Data.DataColumn columnTTTT2;
            
            private global::System.Data.DataColumn columnTTTT3;
            
            private global::System.Data.DataColumn columnTTTT4;
            
            private global::System.Data.DataColumn columnTTTT5;
            
            private global::System.Data.DataColumn columnTTTT6;
            
            private global::System.Data.DataColumn columnTTTT7;
            
            private global::System.Data.DataColumn columnTTTT8;
            
            private global::System.Data.DataColumn columnTTTT9;
            
            private global::System.Data.DataColumn columnTTTT10;
            
            private global::System.Data.DataColumn columnTTTT11;
            
            private global::System.Data.DataColumn columnTTTT12;
            
            private global::System.Data.DataColumn columnTTTT13;
            
            private global::System.Data.DataColumn columnTTTT14;
            
            private global::System.Data.DataColumn columnTTTT15;
            
            private global::System.Data.DataColumn columnTTTT16;
            
            private global::System.Data.DataColumn columnTTTT17;
            
            private global::System.Data.DataColumn columnTTTT18;
            
            private global::System.Data.DataColumn columnTTTT19;
            
            private global::System.Data.DataColumn columnTTTT20;
            
            private global::System.Data.DataColumn columnTTTT21;
            
            private global::System.Data.DataColumn columnTTTT22;
            
            private global::System.Data.DataColumn columnTTTT23;
            
            private global::System.Data.DataColumn columnTTTT24;
            
            private global::System.Data.DataColumn columnTTTT25;
            
            private global::System.Data.DataColumn columnTTTT26;
            
            private global::System.Data.DataColumn columnTTTT27;
            
            private global::System.Data.DataColumn columnTTTT28;
            
            private global::System.Data.DataColumn columnTTTT29;
            
            private global::System.Data.DataColumn columnTTTT30;
            
            private global::System.Data.DataColumn columnTTTT31;
            
            private global::System.Data.DataColumn columnTTTT32;
            
            private global::System.Data.DataColumn columnTTTT33;
            
            private global::System.Data.DataColumn columnTTTT34;
            
            private global::System.Data.DataColumn columnTTTT35;
            
            private global::System.Data.DataColumn columnTTTT36;
            
            private global::System.Data.DataColumn columnTTTT37;
            
            private global::System.Data.DataColumn columnTTTT38;
            
            private global::System.Data.DataColumn columnTTTT39;
            
            private global::System.Data.DataColumn columnTTTT40;
            
            private global::System.Data.DataColumn columnTTTT41;
            
            private global::System.Data.DataColumn columnTTTT42;
            
            private global::System.Data.DataColumn columnTTTT43;
            
            private global::System.Data.DataColumn columnTTTT44;
            
            private global::System.Data.DataColumn columnTTTT45;
            
            private global::System.Data.DataColumn columnTTTT46;
            
            private global::System.Data.DataColumn columnTTTT47;
            
            private global::System.Data.DataColumn columnTTTT48;
            
            private global::System.Data.DataColumn columnTTTT49;
            
            private global::System.Data.DataColumn columnTTTT50;
            
            private global::System.Data.DataColumn columnTTTT51;
            
            private global::System.Data.DataColumn columnTTTT52;
            
            private global::System.Data.DataColumn columnTTTT53;
            
            private global::System.Data.DataColumn columnTTTT54;
            
            private global::System.Data.DataColumn columnTTTT55;
            
            private global::System.Data.DataColumn columnTTTT56;
            
            private global::System.Data.DataColumn columnTTTT57;
            
            private global::System.Data.DataColumn columnTTTT58;
            
            private global::System.Data.DataColumn columnTTTT59;
            
            private global::System.Data.DataColumn columnTTTT60;
            
            private global::System.Data.DataColumn columnTTTT61;
            
            private global::System.Data.DataColumn columnTTTT62;
            
            private global::System.Data.DataColumn columnTTTT63;
            
            private global::System.Data.DataColumn columnTTTT64;
            
            private global::System.Data.DataColumn columnTTTT65;
            
            private global::System.Data.DataColumn columnTTTT66;
            
            private global::System.Data.DataColumn columnTTTT67;
            
            private global::System.Data.DataColumn columnTTTT68;
            
            private global::System.Data.DataColumn columnTTTT69;
            
            private global::System.Data.DataColumn columnTTTT70;
            
            private global::System.Data.DataColumn columnTTTT71;
            
            private global::System.Data.DataColumn columnTTTT72;
            
            private global::System.Data.DataColumn columnTTTT73;
            
            private global::System.Data.DataColumn columnTTTT74;
            
            private global::System.Data.DataColumn columnTTTT75;
            
            private global::System.Data.DataColumn columnTTTT76;
            
            private global::System.Data.DataColumn columnTTTT77;
            
            private global::System.Data.DataColumn columnTTTT78;
            
            private global::System.Data.DataColumn columnTTTT79;
            
            private global::System.Data.DataColumn columnTTTT80;
            
            private global::System.Data.DataColumn columnTTTT81;
            
            private global::System.Data.DataColumn columnTTTT82;
            
            private global::System.Data.DataColumn columnTTTT83;
            
            private global::System.Data.DataColumn columnTTTT84;
            
            private global::System.Data.DataColumn columnTTTT85;
            
            private global::System.Data.DataColumn columnTTTT86;
            
            private global::System.Data.DataColumn columnTTTT87;
            
            private global::System.Data.DataColumn columnTTTT88;
            
            private global::System.Data.DataColumn columnTTTT89;
            
            private global::System.Data.DataColumn columnTTTT90;
            
            private global::System.Data.DataColumn columnTTTT91;
            
            private global::System.Data.DataColumn columnTTTT92;
            
            private global::System.Data.DataColumn columnTTTT93;
            
            private global::System.Data.DataColumn columnTTTT94;
            
            private global::System.Data.DataColumn columnTTTT95;
            
            private global::System.Data.DataColumn columnTTTT96;
            
            private global::System.Data.DataColumn columnTTTT97;
            
            private global::System.Data.DataColumn columnTTTT98;
            
            private global::System.Data.DataColumn columnTTTT99;
            
            private global::System.Data.DataColumn columnTTTT100;
            
            private global::System.Data.DataColumn columnTTTT101;
            
            private global::System.Data.DataColumn columnTTTT102;
            
            private global::System.Data.DataColumn columnTTTT103;
            
            private global::System.Data.DataColumn columnTTTT104;
            
            private global::System.Data.DataColumn columnTTTT105;
            
            private global::System.Data.DataColumn columnTTTT106;
            
            private global::System.Data.DataColumn columnTTTT107;
            
            private global::System.Data.DataColumn columnTTTT168;
            
            private global::System.Data.DataColumn columnTTTT169;
            
            private global::System.Data.DataColumn columnTTTT170;
            
            private global::System.Data.DataColumn columnTTTT171;
            
            private global::System.Data.DataColumn columnTTTT172;
            
            private global::System.Data.DataColumn columnTTTT173;
            
            private global::System.Data.DataColumn columnTTTT174;
            
            private global::System.Data.DataColumn columnTTTT108;
            
            private global::System.Data.DataColumn columnTTTT109;
            
            private global::System.Data.DataColumn columnTTTT110;
            
            private global::System.Data.DataColumn columnTTTT111;
            
            private global::System.Data.DataColumn columnTTTT112;
            
            private global::System.Data.DataColumn columnTTTT113;
            
            private global::System.Data.DataColumn columnTTTT114;
            
            private global::System.Data.DataColumn columnTTTT115;
            
            private global::System.Data.DataColumn columnTTTT116;
            
            private global::System.Data.DataColumn columnTTTT117;
            
            private global::System.Data.DataColumn columnTTTT118;
            
            private global::System.Data.DataColumn columnTTTT119;
            
            private global::System.Data.DataColumn columnTTTT120;
            
            private global::System.Data.DataColumn columnTTTT121;
            
            private global::System.Data.DataColumn columnTTTT122;
            
            private global::System.Data.DataColumn columnTTTT123;
            
            private global::System.Data.DataColumn columnTTTT124;
            
            private global::System.Data.DataColumn columnTTTT125;
            
            private global::System.Data.DataColumn columnTTTT126;
            
            private global::System.Data.DataColumn columnTTTT127;
            
            private global::System.Data.DataColumn columnTTTT128;
            
            private global::System.Data.DataColumn columnTTTT129;
            
            private global::System.Data.DataColumn columnTTTT130;
            
            private global::System.Data.DataColumn columnTTTT131;
            
            private global::System.Data.DataColumn columnTTTT132;
            
            private global::System.Data.DataColumn columnTTTT133;
            
            private global::System.Data.DataColumn columnTTTT134;
            
            private global::System.Data.DataColumn columnTTTT135;
            
            private global::System.Data.DataColumn columnTTTT136;
            
            private global::System.Data.DataColumn columnTTTT137;
            
            private global::System.Data.DataColumn columnTTTT138;
            
            private global::System.Data.DataColumn columnTTTT139;
            
            private global::System.Data.DataColumn columnTTTT140;
            
            private global::System.Data.DataColumn columnTTTT141;
            
            private global::System.Data.DataColumn columnTTTT142;
            
            private global::System.Data.DataColumn columnTTTT143;
            
            private global::System.Data.DataColumn columnTTTT144;
            
            private global::System.Data.DataColumn columnTTTT145;
            
            private global::System.Data.DataColumn columnTTTT146;
            
            private global::System.Data.DataColumn columnTTTT147;
            
            private global::System.Data.DataColumn columnTTTT148;
            
            private global::System.Data.DataColumn columnTTTT149;
            
            private global::System.Data.DataColumn columnTTTT150;
            
            private global::System.Data.DataColumn columnTTTT151;
            
            private global::System.Data.DataColumn columnTTTT152;
            
            private global::System.Data.DataColumn columnTTTT153;
            
            private global::System.Data.DataColumn columnTTTT154;
            
            private global::System.Data.DataColumn columnTTTT155;
            
            private global::System.Data.DataColumn columnTTTT156;
            
            private global::System.Data.DataColumn columnTTTT157;
            
            private global::System.Data.DataColumn columnTTTT158;
            
            private global::System.Data.DataColumn columnTTTT159;
            
            private global::System.Data.DataColumn columnTTTT160;
            
            private global::System.Data.DataColumn columnTTTT161;
            
            private global::System.Data.DataColumn columnTTTT162;
            
            private global::System.Data.DataColumn columnTTTT163;
            
            private global::System.Data.DataColumn columnTTTT164;
            
            private global::System.Data.DataColumn columnTTTT165;
            
            private global::System.Data.DataColumn columnTTTT166;
            
            private global::System.Data.DataColumn columnTTTT167;
            
            private global::System.Data.DataColumn columnErsal;
            
            private global::System.Data.DataColumn columnDataColumn1;
            
            private H_Table_Parvane4RowChangeEventHandler H_Table_Parvane4RowChanging;
            
            private H_Table_Parvane4RowChangeEventHandler H_Table_Parvane4RowChanged;
            
            private H_Table_Parvane4RowChangeEventHandler H_Table_Parvane4RowDeleting;
            
            private H_Table_Parvane4RowChangeEventHandler H_Table_Parvane4RowDeleted;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane4DataTable() {
                this.TableName = "H_Table_Parvane4";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane4DataTable(global::System.Data.DataTable table) {
                this.TableName = table.TableName;
                if ((table.CaseSensitive != table.DataSet.CaseSensitive)) {
                    this.CaseSensitive = table.CaseSensitive;
                }
                if ((table.Locale.ToString() != table.DataSet.Locale.ToString())) {
                    this.Locale = table.Locale;
                }
                if ((table.Namespace != table.DataSet.Namespace)) {
                    this.Namespace = table.Namespace;
                }
                this.Prefix = table.Prefix;
                this.MinimumCapacity = table.MinimumCapacity;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected H_Table_Parvane4DataTable(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : 
                    base(info, context) {
                this.InitVars();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn IdColumn {
                get {
                    return this.columnId;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn code_aColumn {
                get {
                    return this.columncode_a;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn code_shColumn {
                get {
                    return this.columncode_sh;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn code_bColumn {
                get {
                    return this.columncode_b;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn code_daColumn {
                get {
                    return this.columncode_da;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn code_dyColumn {
                get {
                    return this.columncode_dy;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT1Column {
                get {
                    return this.columnTTTT1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT2Column {
                get {
                    return this.columnTTTT2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT3Column {
                get {
                    return this.columnTTTT3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT4Column {
                get {
                    return this.columnTTTT4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT5Column {
                get {
                    return this.columnTTTT5;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT6Column {
                get {
                    return this.columnTTTT6;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT7Column {
                get {
                    return this.columnTTTT7;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT8Column {
                get {
                    return this.columnTTTT8;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT9Column {
                get {
                    return this.columnTTTT9;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT10Column {
                get {
                    return this.columnTTTT10;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT11Column {
                get {
                    return this.columnTTTT11;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT12Column {
                get {
                    return this.columnTTTT12;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT13Column {
                get {
                    return this.columnTTTT13;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT14Column {
                get {
                    return this.columnTTTT14;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT15Column {
                get {
                    return this.columnTTTT15;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT16Column {
                get {
                    return this.columnTTTT16;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT17Column {
                get {
                    return this.columnTTTT17;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT18Column {
                get {
                    return this.columnTTTT18;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT19Column {
                get {
                    return this.columnTTTT19;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT20Column {
                get {
                    return this.columnTTTT20;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT21Column {
                get {
                    return this.columnTTTT21;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT22Column {
                get {
                    return this.columnTTTT22;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT23Column {
                get {
                    return this.columnTTTT23;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT24Column {
                get {
                    return this.columnTTTT24;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT25Column {
                get {
                    return this.columnTTTT25;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT26Column {
                get {
                    return this.columnTTTT26;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT27Column {
                get {
                    return this.columnTTTT27;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT28Column {
                get {
                    return this.columnTTTT28;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT29Column {
                get {
                    return this.columnTTTT29;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT30Column {
                get {
                    return this.columnTTTT30;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT31Column {
                get {
                    return this.columnTTTT31;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT32Column {
                get {
                    return this.columnTTTT32;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT33Column {
                get {
                    return this.columnTTTT33;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT34Column {
                get {
                    return this.columnTTTT34;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT35Column {
                get {
                    return this.columnTTTT35;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT36Column {
                get {
                    return this.columnTTTT36;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT37Column {
                get {
                    return this.columnTTTT37;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT38Column {
                get {
                    return this.columnTTTT38;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT39Column {
                get {
                    return this.columnTTTT39;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT40Column {
                get {
                    return this.columnTTTT40;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT41Column {
                get {
                    return this.columnTTTT41;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT42Column {
                get {
                    return this.columnTTTT42;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT43Column {
                get {
                    return this.columnTTTT43;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT44Column {
                get {
                    return this.columnTTTT44;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT45Column {
                get {
                    return this.columnTTTT45;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT46Column {
                get {
                    return this.columnTTTT46;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT47Column {
                get {
                    return this.columnTTTT47;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT48Column {
                get {
                    return this.columnTTTT48;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT49Column {
                get {
                    return this.columnTTTT49;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT50Column {
                get {
                    return this.columnTTTT50;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT51Column {
                get {
                    return this.columnTTTT51;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT52Column {
                get {
                    return this.columnTTTT52;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT53Column {
                get {
                    return this.columnTTTT53;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT54Column {
                get {
                    return this.columnTTTT54;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT55Column {
                get {
                    return this.columnTTTT55;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT56Column {
                get {
                    return this.columnTTTT56;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT57Column {
                get {
                    return this.columnTTTT57;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT58Column {
                get {
                    return this.columnTTTT58;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT59Column {
                get {
                    return this.columnTTTT59;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT60Column {
                get {
                    return this.columnTTTT60;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT61Column {
                get {
                    return this.columnTTTT61;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT62Column {
                get {
                    return this.columnTTTT62;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT63Column {
                get {
                    return this.columnTTTT63;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT64Column {
                get {
                    return this.columnTTTT64;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT65Column {
                get {
                    return this.columnTTTT65;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT66Column {
                get {
                    return this.columnTTTT66;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT67Column {
                get {
                    return this.columnTTTT67;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT68Column {
                get {
                    return this.columnTTTT68;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT69Column {
                get {
                    return this.columnTTTT69;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT70Column {
                get {
                    return this.columnTTTT70;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT71Column {
                get {
                    return this.columnTTTT71;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT72Column {
                get {
                    return this.columnTTTT72;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT73Column {
                get {
                    return this.columnTTTT73;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT74Column {
                get {
                    return this.columnTTTT74;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT75Column {
                get {
                    return this.columnTTTT75;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT76Column {
                get {
                    return this.columnTTTT76;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT77Column {
                get {
                    return this.columnTTTT77;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT78Column {
                get {
                    return this.columnTTTT78;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT79Column {
                get {
                    return this.columnTTTT79;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT80Column {
                get {
                    return this.columnTTTT80;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT81Column {
                get {
                    return this.columnTTTT81;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT82Column {
                get {
                    return this.columnTTTT82;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT83Column {
                get {
                    return this.columnTTTT83;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT84Column {
                get {
                    return this.columnTTTT84;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT85Column {
                get {
                    return this.columnTTTT85;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT86Column {
                get {
                    return this.columnTTTT86;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTT87Column {
                get {
                    return this.columnTTTT87;
                }
            }
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        [global::System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")]
        public partial class H_Table_Parvane2DataTable : global::System.Data.TypedTableBase<H_Table_Parvane2Row> {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.H_Table_Parvane2RowChanged != null)) {
                    this.H_Table_Parvane2RowChanged(this, new H_Table_Parvane2RowChangeEvent(((H_Table_Parvane2Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.H_Table_Parvane2RowChanging != null)) {
                    this.H_Table_Parvane2RowChanging(this, new H_Table_Parvane2RowChangeEvent(((H_Table_Parvane2Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.H_Table_Parvane2RowDeleted != null)) {
                    this.H_Table_Parvane2RowDeleted(this, new H_Table_Parvane2RowChangeEvent(((H_Table_Parvane2Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.H_Table_Parvane2RowDeleting != null)) {
                    this.H_Table_Parvane2RowDeleting(this, new H_Table_Parvane2RowChangeEvent(((H_Table_Parvane2Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void RemoveH_Table_Parvane2Row(H_Table_Parvane2Row row) {
                this.Rows.Remove(row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public static global::System.Xml.Schema.XmlSchemaComplexType GetTypedTableSchema(global::System.Xml.Schema.XmlSchemaSet xs) {
                global::System.Xml.Schema.XmlSchemaComplexType type = new global::System.Xml.Schema.XmlSchemaComplexType();
                global::System.Xml.Schema.XmlSchemaSequence sequence = new global::System.Xml.Schema.XmlSchemaSequence();
                DataSetParvane ds = new DataSetParvane();
                global::System.Xml.Schema.XmlSchemaAny any1 = new global::System.Xml.Schema.XmlSchemaAny();
                any1.Namespace = "http://www.w3.org/2001/XMLSchema";
                any1.MinOccurs = new decimal(0);
                any1.MaxOccurs = decimal.MaxValue;
                any1.ProcessContents = global::System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any1);
                global::System.Xml.Schema.XmlSchemaAny any2 = new global::System.Xml.Schema.XmlSchemaAny();
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1";
                any2.MinOccurs = new decimal(1);
                any2.ProcessContents = global::System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any2);
                global::System.Xml.Schema.XmlSchemaAttribute attribute1 = new global::System.Xml.Schema.XmlSchemaAttribute();
                attribute1.Name = "namespace";
                attribute1.FixedValue = ds.Namespace;
                type.Attributes.Add(attribute1);
                global::System.Xml.Schema.XmlSchemaAttribute attribute2 = new global::System.Xml.Schema.XmlSchemaAttribute();
                attribute2.Name = "tableTypeName";
                attribute2.FixedValue = "H_Table_Parvane2DataTable";
                type.Attributes.Add(attribute2);
                type.Particle = sequence;
                global::System.Xml.Schema.XmlSchema dsSchema = ds.GetSchemaSerializable();
                if (xs.Contains(dsSchema.TargetNamespace)) {
                    global::System.IO.MemoryStream s1 = new global::System.IO.MemoryStream();
                    global::System.IO.MemoryStream s2 = new global::System.IO.MemoryStream();
                    try {
                        global::System.Xml.Schema.XmlSchema schema = null;
                        dsSchema.Write(s1);
                        for (global::System.Collections.IEnumerator schemas = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator(); schemas.MoveNext(); ) {
                            schema = ((global::System.Xml.Schema.XmlSchema)(schemas.Current));
                            s2.SetLength(0);
                            schema.Write(s2);
                            if ((s1.Length == s2.Length)) {
                                s1.Position = 0;
                                s2.Position = 0;
                                for (; ((s1.Position != s1.Length) 
                                            && (s1.ReadByte() == s2.ReadByte())); ) {
                                    ;
                                }
                                if ((s1.Position == s1.Length)) {
                                    return type;
                                }
                            }
                        }
                    }
                    finally {
                        if ((s1 != null)) {
                            s1.Close();
                        }
                        if ((s2 != null)) {
                            s2.Close();
                        }
                    }
                }
                xs.Add(dsSchema);
                return type;
            }
        }
    }
}
