namespace Bravara {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class H_Table_Parvane3DataTable : global::System.Data.TypedTableBase<H_Table_Parvane3Row> {
            
            private global::System.Data.DataColumn columnId;
            
            private global::System.Data.DataColumn columncode_a;
            
            private global::System.Data.DataColumn columncode_sh;
            
            private global::System.Data.DataColumn columncode_b;
            
            private global::System.Data.DataColumn columncode_da;
            
            private global::System.Data.DataColumn columncode_dy;
            
            private global::System.Data.DataColumn columnChT31;
            
            private global::System.Data.DataColumn columnChT32;
            
            private global::System.Data.DataColumn columnChT33;
            
            private global::System.Data.DataColumn columnChT34;
            
            private global::System.Data.DataColumn columnChT35;
            
            private global::System.Data.DataColumn columnChT36;
            
            private global::System.Data.DataColumn columnChT37;
            
            private global::System.Data.DataColumn columnChT38;
            
            private global::System.Data.DataColumn columnChT39;
            
            private global::System.Data.DataColumn columnChT310;
            
            private global::System.Data.DataColumn columnChT311;
            
            private global::System.Data.DataColumn columnChT312;
            
            private global::System.Data.DataColumn columnChT313;
            
            private global::System.Data.DataColumn columnChT314;
            
            private global::System.Data.DataColumn columnChT315;
            
            private global::System.Data.DataColumn columnChT316;
            
            private global::System.Data.DataColumn columnChT317;
            
            private global::System.Data.DataColumn columnChT318;
            
            private global::System.Data.DataColumn columnChT319;
            
            private global::System.Data.DataColumn columnChT320;
            
            private global::System.Data.DataColumn columnChT321;
            
            private global::System.Data.DataColumn columnChT322;
            
            private global::System.Data.DataColumn columnChT323;
            
            private global::System.Data.DataColumn columnChT324;
            
            private global::System.Data.DataColumn columnChT325;
            
            private global::System.Data.DataColumn columnChT326;
            
            private global::System.Data.DataColumn columnChT327;
            
            private global::System.Data.DataColumn columnChT328;
            
            private global::System.Data.DataColumn columnTTT1;
            
            private global::System.Data.DataColumn columnTTT2;
            
            private global::System.Data.DataColumn columnTTT3;
            
            private global::System.Data.DataColumn columnTTT4;
            
            private global::System.Data.DataColumn columnTTT5;
            
            private global::System.Data.DataColumn columnTTT6;
            
            private global::System.Data.DataColumn columnTTT7;
            
            private global::System.Data.DataColumn columnTTT8;
            
            private global::System.Data.DataColumn columnTTT9;
            
            private global::System.Data.DataColumn columnTTT10;
            
            private global::System.Data.DataColumn columnTTT11;
            
            private global::System.Data.DataColumn columnTTT12;
            
            private global::System.Data.DataColumn columnTTT13;
            
            private global::System.Data.DataColumn columnTTT14;
            
            private global::System.Data.DataColumn columnTTT15;
            
            private global::System.Data.DataColumn columnTTT16;
            
            private global::System.Data.DataColumn columnTTT17;
            
            private global::System.Data.DataColumn columnTTT18;
            
            private global::System.Data.DataColumn columnTTT19;
            
            private global::System.Data.DataColumn columnTTT20;
            
            private global::System.Data.DataColumn columnTTT21;
            
            private global::System.Data.DataColumn columnTTT22;
            
            private global::System.Data.DataColumn columnTTT23;
            
            private global::System.Data.DataColumn columnTTT24;
            
            private global::System.Data.DataColumn columnTTT25;
            
            private global::System.Data.DataColumn columnTTT26;
            
            private global::System.Data.DataColumn columnTTT27;
            
            private global::System.Data.DataColumn columnTTT28;
            
            private global::System.Data.DataColumn columnTTT29;
            
            private global::System.Data.DataColumn columnTTT30;
            
            private global::System.Data.DataColumn columnTTT31;
            
            private global::System.Data.DataColumn columnTTT32;
            
            private global::System.Data.DataColumn columnTTT33;
            
            private global::System.Data.DataColumn columnTTT34;
            
            private global::System.Data.DataColumn columnTTT35;
            
            private global::System.Data.DataColumn columnTTT36;
            
            private global::System.Data.DataColumn columnTTT37;
            
            private global::System.Data.DataColumn columnTTT38;
            
            private global::System.Data.DataColumn columnTTT39;
            
            private global::System.Data.DataColumn columnTTT40;
            
            private global::System.Data.DataColumn columnTTT41;
            
            private global::System.Data.DataColumn columnTTT42;
            
            private global::System.Data.DataColumn columnTTT43;
            
            private global::System.Data.DataColumn columnTTT44;
            
            private global::System.Data.DataColumn columnTTT45;
            
            private global::System.Data.DataColumn columnTTT46;
            
            private global::System.Data.DataColumn columnTTT47;
            
            private global::System.Data.DataColumn columnTTT48;
            
            private global::System.Data.DataColumn columnTTT49;
            
            private global::System.Data.DataColumn columnTTT50;
            
            private global::System.Data.DataColumn columnTTT51;
            
            private global::System.Data.DataColumn columnTTT52;
            
            private global::System.Data.DataColumn columnTTT53;
            
            private global::System.Data.DataColumn columnTTT54;
            
            private global::System.Data.DataColumn columnTTT55;
            
            private global::System.Data.DataColumn columnTTT56;
            
            private global::System.Data.DataColumn columnTTT57;
            
            private global::System.Data.DataColumn columnTTT58;
            
            private global::System.Data.DataColumn columnTTT59;
            
            private global::System.Data.DataColumn columnTTT60;
            
            private global::System.Data.DataColumn columnTTT61;
            
            private global::System.Data.DataColumn columnTTT62;
            
            private global::System.Data.DataColumn columnTTT63;
            
            private global::System.Data.DataColumn columnTTT64;
            
            private global::System.Data.DataColumn columnTTT65;
            
            private global::System.Data.DataColumn columnTTT66;
            
            private global::System.Data.DataColumn columnTTT67;
            
            private global::System.Data.DataColumn columnTTT68;
            
            private global::System.Data.DataColumn columnTTT69;
            
            private global::System.Data.DataColumn columnTTT70;
            
            private global::System.Data.DataColumn columnTTT71;
            
            private global::System.Data.DataColumn columnTTT72;
            
            private global::System.Data.DataColumn columnTTT73;
            
            private global::System.Data.DataColumn columnTTT74;
            
            private global::System.Data.DataColumn columnTTT75;
            
            private global::System.Data.DataColumn columnTTT76;
            
            private global::System.Data.DataColumn columnTTT77;
            
            private global::System.Data.DataColumn columnTTT78;
            
            private global::System.Data.DataColumn columnTTT79;
            
            private global::System.Data.DataColumn columnTTT80;
            
            private global::System.Data.DataColumn columnTTT81;
            
            private global::System.Data.DataColumn columnTTT82;
            
            private global::System.Data.DataColumn columnTTT83;
            
            private global::System.Data.DataColumn columnTTT84;
            
            private global::System.Data.DataColumn columnTTT85;
            
            private global::System.Data.DataColumn columnTTT86;
            
            private global::System.Data.DataColumn columnTTT87;
            
            private global::System.Data.DataColumn columnTTT88;
            
            private global::System.Data.DataColumn columnTTT89;
            
            private global::System.Data.DataColumn columnTTT90;
            
            private global::System.Data.DataColumn columnTTT91;
            
            private global::System.Data.DataColumn columnTTT92;
            
            private global::System.Data.DataColumn columnTTT93;
            
            private global::System.Data.DataColumn columnTTT94;
            
            private global::System.Data.DataColumn columnTTT95;
            
            private global::System.Data.DataColumn columnTTT96;
            
            private global::System.Data.DataColumn columnTTT97;
            
            private global::System.Data.DataColumn columnTTT98;
            
            private global::System.Data.DataColumn columnTTT99;
            
            private global::System.Data.DataColumn columnTTT100;
            
            private global::System.Data.DataColumn columnTTT101;
            
            private global::System.Data.DataColumn columnTTT102;
            
            private global::System.Data.DataColumn columnTTT103;
            
            private global::System.Data.DataColumn columnTTT104;
            
            private global::System.Data.DataColumn columnTTT105;
            
            private global::System.Data.DataColumn columnTTT106;
            
            private global::System.Data.DataColumn columnTTT107;
            
            private global::System.Data.DataColumn columnTTT108;
            
            private global::System.Data.DataColumn columnTTT109;
            
            private global::System.Data.DataColumn columnTTT110;
            
            private global::System.Data.DataColumn columnTTT111;
            
            private global::System.Data.DataColumn columnTTT112;
            
            private global::System.Data.DataColumn columnTTT113;
            
            private global::System.Data.DataColumn columnTTT114;
            
            private global::System.Data.DataColumn columnTTT115;
            
            private global::System.Data.DataColumn columnTTT116;
            
            private global::System.Data.DataColumn columnTTT117;
            
            private global::System.Data.DataColumn columnTTT118;
            
            private global::System.Data.DataColumn columnTTT119;
            
            private global::System.Data.DataColumn columnMabalaghe_Kharid;
            
            private global::System.Data.DataColumn columnTTT120;
            
            private global::System.Data.DataColumn columnTTT121;
            
            private global::System.Data.DataColumn columnTTT122;
            
            private global::System.Data.DataColumn columnTTT123;
            
            private global::System.Data.DataColumn columnTTT124;
            
            private global::System.Data.DataColumn columnTTT125;
            
            private global::System.Data.DataColumn columnTTT126;
            
            private global::System.Data.DataColumn columnTTT127;
            
            private global::System.Data.DataColumn columnTTT128;
            
            private global::System.Data.DataColumn columnTTT129;
            
            private global::System.Data.DataColumn columnTTT130;
            
            private global::System.Data.DataColumn columnTTT131;
            
            private global::System.Data.DataColumn columnTTT132;
            
            private global::System.Data.DataColumn columnTTT133;
            
            private global::System.Data.DataColumn columnTTT134;
            
            private global::System.Data.DataColumn columnTTT135;
            
            private global::System.Data.DataColumn columnTTT136;
            
            private global::System.Data.DataColumn columnTTT137;
            
            private global::System.Data.DataColumn columnTTT138;
            
            private global::System.Data.DataColumn columnTTT139;
            
            private global::System.Data.DataColumn columnTTT140;
            
            private global::System.Data.DataColumn columnTTT141;
            
            private global::System.Data.DataColumn columnTTT142;
            
            private global::System.Data.DataColumn columnTTT143;
            
            private global::System.Data.DataColumn columnTTT144;
            
            private global::System.Data.DataColumn columnTTT145;
            
            private global::System.Data.DataColumn columnTTT146;
            
            private global::System.Data.DataColumn columnTTT147;
            
            private global::System.Data.DataColumn columnTTT148;
            
            private global::System.Data.DataColumn columnTTT149;
            
            private global::System.Data.DataColumn columnTTT150;
            
            private global::System.Data.DataColumn columnTTT151;
            
            private global::System.Data.DataColumn columnSayeir;
            
            private global::System.Data.DataColumn columnTTT152;

            /// <summary>
            ///Adds a H_Table_Parvane3Row row to the DataTable.
            ///</summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public H_Table_Parvane3Row AddH_Table_Parvane3Row(decimal Id, string code_a, string code_sh, string code_b, string code_da, string code_dy, bool ChT31, bool ChT32, bool ChT33, bool ChT34, bool ChT35, bool ChT36, bool ChT37, bool ChT38, bool ChT39, bool ChT310, bool ChT311, bool ChT312, bool ChT313, bool ChT314, bool ChT315, bool ChT316, bool ChT317, bool ChT318, bool ChT319, bool ChT320, bool ChT321, bool ChT322, bool ChT323, bool ChT324, bool ChT325, bool ChT326, bool ChT327, bool ChT328, string TTT1, string TTT2, string TTT3, string TTT4, string TTT5, string TTT6, string TTT7, string TTT8, string TTT9, string TTT10, string TTT11, string TTT12, string TTT13, string TTT14, string TTT15, string TTT16, string TTT17, string TTT18, string TTT19, string TTT20, string TTT21, string TTT22, string TTT23, string TTT24, string TTT25, string TTT26, string TTT27, string TTT28, string TTT29, string TTT30, string TTT31, string TTT32, string TTT33, string TTT34, string TTT35, string TTT36, string TTT37, string TTT38, string TTT39, string TTT40, string TTT41, string TTT42, string TTT43, string TTT44, string TTT45, string TTT46, string TTT47, string TTT48, string TTT49, string TTT50, string TTT51, string TTT52, string TTT53, string TTT54, string TTT55, string TTT56, string TTT57, string TTT58, string TTT59, string TTT60, string TTT61, string TTT62, string TTT63, string TTT64, string TTT65, string TTT66, string TTT67, string TTT68, string TTT69, string TTT70, string TTT71, string TTT72, string TTT73, string TTT74, string TTT75, string TTT76, string TTT77, string TTT78, string TTT79, string TTT80, string TTT81, string TTT82, string TTT83, string TTT84, string TTT85, string TTT86, string TTT87, string TTT88, string TTT89, string TTT90, string TTT91, string TTT92, string TTT93, string TTT94, string TTT95, string TTT96, string TTT97, string TTT98, string TTT99, string TTT100, string TTT101, string TTT102, string TTT103, string TTT104, string TTT105, string TTT106, string TTT107, string TTT108, string TTT109, string TTT110, string TTT111, string TTT112, string TTT113, string TTT114, string TTT115, string TTT116, string TTT117, string TTT118, string TTT119, string Mabalaghe_Kharid, string TTT120, string TTT121, string TTT122, string TTT123, string TTT124, string TTT125, string TTT126, string TTT127, string TTT128, string TTT129, string TTT130, string TTT131, string TTT132, string TTT133, string TTT134, string TTT135, string TTT136, string TTT137, string TTT138, string TTT139, string TTT140, string TTT141, string TTT142, string TTT143, string TTT144, string TTT145, string TTT146, string TTT147, string TTT148, string TTT149, string TTT150, string TTT151, string Sayeir, string TTT152) {
                H_Table_Parvane3Row rowH_Table_Parvane3Row = ((H_Table_Parvane3Row)(this.NewRow()));
                object[] columnValuesArray = new object[] {
                        Id,
                        code_a,
                        code_sh,
                        code_b,
                        code_da,
                        code_dy,
                        ChT31,
                        ChT32,
                        ChT33,
                        ChT34,
                        ChT35,
                        ChT36,
                        ChT37,
                        ChT38,
                        ChT39,
                        ChT310,
                        ChT311,
                        ChT312,
                        ChT313,
                        ChT314,
                        ChT315,
                        ChT316,
                        ChT317,
                        ChT318,
                        ChT319,
                        ChT320,
                        ChT321,
                        ChT322,
                        ChT323,
                        ChT324,
                        ChT325,
                        ChT326,
                        ChT327,
                        ChT328,
                        TTT1,
                        TTT2,
                        TTT3,
                        TTT4,
                        TTT5,
                        TTT6,
                        TTT7,
                        TTT8,
                        TTT9,
                        TTT10,
                        TTT11,
                        TTT12,
                        TTT13,
                        TTT14,
                        TTT15,
                        TTT16,
                        TTT17,
                        TTT18,
                        TTT19,
                        TTT20,
                        TTT21,
                        TTT22,
                        TTT23,
                        TTT24,
                        TTT25,
                        TTT26,
                        TTT27,
                        TTT28,
                        TTT29,
                        TTT30,
                        TTT31,
                        TTT32,
                        TTT33,
                        TTT34,
                        TTT35,
                        TTT36,
                        TTT37,
                        TTT38,
                        TTT39,
                        TTT40,
                        TTT41,
                        TTT42,
                        TTT43,
                        TTT44,
                        TTT45,
                        TTT46,
                        TTT47,
                        TTT48,
                        TTT49,
                        TTT50,
                        TTT51,
                        TTT52,
                        TTT53,
                        TTT54,
                        TTT55,
                        TTT56,
                        TTT57,
                        TTT58,
                        TTT59,
                        TTT60,
                        TTT61,
                        TTT62,
                        TTT63,
                        TTT64,
                        TTT65,
                        TTT66,
                        TTT67,
                        TTT68,
                        TTT69,
                        TTT70,
                        TTT71,
                        TTT72,
                        TTT73,
                        TTT74,
                        TTT75,
                        TTT76,
                        TTT77,
                        TTT78,
                        TTT79,
                        TTT80,
                        TTT81,
                        TTT82,
                        TTT83,
                        TTT84,
                        TTT85,
                        TTT86,
                        TTT87,
                        TTT88,
                        TTT89,
                        TTT90,
                        TTT91,
                        TTT92,
                        TTT93,
                        TTT94,
                        TTT95,
                        TTT96,
                        TTT97,
                        TTT98,
                        TTT99,
                        TTT100,
                        TTT101,
                        TTT102,
                        TTT103,
                        TTT104,
                        TTT105,
                        TTT106,
                        TTT107,
                        TTT108,
                        TTT109,
                        TTT110,
                        TTT111,
                        TTT112,
                        TTT113,
                        TTT114,
                        TTT115,
                        TTT116,
                        TTT117,
                        TTT118,
                        TTT119,
                        Mabalaghe_Kharid,
                        TTT120,
                        TTT121,
                        TTT122,
                        TTT123,
                        TTT124,
                        TTT125,
                        TTT126,
                        TTT127,
                        TTT128,
                        TTT129,
                        TTT130,
                        TTT131,
                        TTT132,
                        TTT133,
                        TTT134,
                        TTT135,
                        TTT136,
                        TTT137,
                        TTT138,
                        TTT139,
                        TTT140,
                        TTT141,
                        TTT142,
                        TTT143,
                        TTT144,
                        TTT145,
                        TTT146,
                        TTT147,
                        TTT148,
                        TTT149,
                        TTT150,
                        TTT151,
                        Sayeir,
                        TTT152};
                rowH_Table_Parvane3Row.ItemArray = columnValuesArray;
                this.Rows.Add(rowH_Table_Parvane3Row);
                return rowH_Table_Parvane3Row;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public override global::System.Data.DataTable Clone() {
                H_Table_Parvane3DataTable cln = ((H_Table_Parvane3DataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            protected override global::System.Data.DataTable CreateInstance() {
                return new H_Table_Parvane3DataTable();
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
                this.columnChT31 = base.Columns["ChT31"];
                this.columnChT32 = base.Columns["ChT32"];
                this.columnChT33 = base.Columns["ChT33"];
                this.columnChT34 = base.Columns["ChT34"];
                this.columnChT35 = base.Columns["ChT35"];
                this.columnChT36 = base.Columns["ChT36"];
                this.columnChT37 = base.Columns["ChT37"];
                this.columnChT38 = base.Columns["ChT38"];
                this.columnChT39 = base.Columns["ChT39"];
                this.columnChT310 = base.Columns["ChT310"];
                this.columnChT311 = base.Columns["ChT311"];
                this.columnChT312 = base.Columns["ChT312"];
                this.columnChT313 = base.Columns["ChT313"];
                this.columnChT314 = base.Columns["ChT314"];
                this.columnChT315 = base.Columns["ChT315"];
                this.columnChT316 = base.Columns["ChT316"];
                this.columnChT317 = base.Columns["ChT317"];
                this.columnChT318 = base.Columns["ChT318"];
                this.columnChT319 = base.Columns["ChT319"];
                this.columnChT320 = base.Columns["ChT320"];
                this.columnChT321 = base.Columns["ChT321"];
                this.columnChT322 = base.Columns["ChT322"];
                this.columnChT323 = base.Columns["ChT323"];
                this.columnChT324 = base.Columns["ChT324"];
                this.columnChT325 = base.Columns["ChT325"];
                this.columnChT326 = base.Columns["ChT326"];
                this.columnChT327 = base.Columns["ChT327"];
                this.columnChT328 = base.Columns["ChT328"];
                this.columnTTT1 = base.Columns["TTT1"];
                this.columnTTT2 = base.Columns["TTT2"];
                this.columnTTT3 = base.Columns["TTT3"];
                this.columnTTT4 = base.Columns["TTT4"];
                this.columnTTT5 = base.Columns["TTT5"];
                this.columnTTT6 = base.Columns["TTT6"];
                this.columnTTT7 = base.Columns["TTT7"];
                this.columnTTT8 = base.Columns["TTT8"];
                this.columnTTT9 = base.Columns["TTT9"];
                this.columnTTT10 = base.Columns["TTT10"];
                this.columnTTT11 = base.Columns["TTT11"];
                this.columnTTT12 = base.Columns["TTT12"];
                this.columnTTT13 = base.Columns["TTT13"];
                this.columnTTT14 = base.Columns["TTT14"];
                this.columnTTT15 = base.Columns["TTT15"];
                this.columnTTT16 = base.Columns["TTT16"];
                this.columnTTT17 = base.Columns["TTT17"];
                this.columnTTT18 = base.Columns["TTT18"];
                this.columnTTT19 = base.Columns["TTT19"];
                this.columnTTT20 = base.Columns["TTT20"];
                this.columnTTT21 = base.Columns["TTT21"];
                this.columnTTT22 = base.Columns["TTT22"];
                this.columnTTT23 = base.Columns["TTT23"];
                this.columnTTT24 = base.Columns["TTT24"];
                this.columnTTT25 = base.Columns["TTT25"];
                this.columnTTT26 = base.Columns["TTT26"];
                this.columnTTT27 = base.Columns["TTT27"];
                this.columnTTT28 = base.Columns["TTT28"];
                this.columnTTT29 = base.Columns["TTT29"];
                this.columnTTT30 = base.Columns["TTT30"];
                this.columnTTT31 = base.Columns["TTT31"];
                this.columnTTT32 = base.Columns["TTT32"];
                this.columnTTT33 = base.Columns["TTT33"];
                this.columnTTT34 = base.Columns["TTT34"];
                this.columnTTT35 = base.Columns["TTT35"];
                this.columnTTT36 = base.Columns["TTT36"];
                this.columnTTT37 = base.Columns["TTT37"];
                this.columnTTT38 = base.Columns["TTT38"];
                this.columnTTT39 = base.Columns["TTT39"];
                this.columnTTT40 = base.Columns["TTT40"];
                this.columnTTT41 = base.Columns["TTT41"];
                this.columnTTT42 = base.Columns["TTT42"];
                this.columnTTT43 = base.Columns["TTT43"];
                this.columnTTT44 = base.Columns["TTT44"];
                this.columnTTT45 = base.Columns["TTT45"];
                this.columnTTT46 = base.Columns["TTT46"];
                this.columnTTT47 = base.Columns["TTT47"];
                this.columnTTT48 = base.Columns["TTT48"];
                this.columnTTT49 = base.Columns["TTT49"];
                this.columnTTT50 = base.Columns["TTT50"];
                this.columnTTT51 = base.Columns["TTT51"];
                this.columnTTT52 = base.Columns["TTT52"];
                this.columnTTT53 = base.Columns["TTT53"];
                this.columnTTT54 = base.Columns["TTT54"];
                this.columnTTT55 = base.Columns["TTT55"];
                this.columnTTT56 = base.Columns["TTT56"];
                this.columnTTT57 = base.Columns["TTT57"];
                this.columnTTT58 = base.Columns["TTT58"];
                this.columnTTT59 = base.Columns["TTT59"];
                this.columnTTT60 = base.Columns["TTT60"];
                this.columnTTT61 = base.Columns["TTT61"];
                this.columnTTT62 = base.Columns["TTT62"];
                this.columnTTT63 = base.Columns["TTT63"];
                this.columnTTT64 = base.Columns["TTT64"];
                this.columnTTT65 = base.Columns["TTT65"];
                this.columnTTT66 = base.Columns["TTT66"];
                this.columnTTT67 = base.Columns["TTT67"];
                this.columnTTT68 = base.Columns["TTT68"];
                this.columnTTT69 = base.Columns["TTT69"];
                this.columnTTT70 = base.Columns["TTT70"];
                this.columnTTT71 = base.Columns["TTT71"];
                this.columnTTT72 = base.Columns["TTT72"];
                this.columnTTT73 = base.Columns["TTT73"];
                this.columnTTT74 = base.Columns["TTT74"];
                this.columnTTT75 = base.Columns["TTT75"];
                this.columnTTT76 = base.Columns["TTT76"];
                this.columnTTT77 = base.Columns["TTT77"];
                this.columnTTT78 = base.Columns["TTT78"];
                this.columnTTT79 = base.Columns["TTT79"];
                this.columnTTT80 = base.Columns["TTT80"];
                this.columnTTT81 = base.Columns["TTT81"];
                this.columnTTT82 = base.Columns["TTT82"];
                this.columnTTT83 = base.Columns["TTT83"];
                this.columnTTT84 = base.Columns["TTT84"];
                this.columnTTT85 = base.Columns["TTT85"];
                this.columnTTT86 = base.Columns["TTT86"];
                this.columnTTT87 = base.Columns["TTT87"];
                this.columnTTT88 = base.Columns["TTT88"];
                this.columnTTT89 = base.Columns["TTT89"];
                this.columnTTT90 = base.Columns["TTT90"];
                this.columnTTT91 = base.Columns["TTT91"];
                this.columnTTT92 = base.Columns["TTT92"];
                this.columnTTT93 = base.Columns["TTT93"];
                this.columnTTT94 = base.Columns["TTT94"];
                this.columnTTT95 = base.Columns["TTT95"];
                this.columnTTT96 = base.Columns["TTT96"];
                this.columnTTT97 = base.Columns["TTT97"];
                this.columnTTT98 = base.Columns["TTT98"];
                this.columnTTT99 = base.Columns["TTT99"];
                this.columnTTT100 = base.Columns["TTT100"];
                this.columnTTT101 = base.Columns["TTT101"];
                this.columnTTT102 = base.Columns["TTT102"];
                this.columnTTT103 = base.Columns["TTT103"];
                this.columnTTT104 = base.Columns["TTT104"];
                this.columnTTT105 = base.Columns["TTT105"];
                this.columnTTT106 = base.Columns["TTT106"];
                this.columnTTT107 = base.Columns["TTT107"];
                this.columnTTT108 = base.Columns["TTT108"];
                this.columnTTT109 = base.Columns["TTT109"];
                this.columnTTT110 = base.Columns["TTT110"];
                this.columnTTT111 = base.Columns["TTT111"];
                this.columnTTT112 = base.Columns["TTT112"];
                this.columnTTT113 = base.Columns["TTT113"];
                this.columnTTT114 = base.Columns["TTT114"];
                this.columnTTT115 = base.Columns["TTT115"];
                this.columnTTT116 = base.Columns["TTT116"];
                this.columnTTT117 = base.Columns["TTT117"];
                this.columnTTT118 = base.Columns["TTT118"];
                this.columnTTT119 = base.Columns["TTT119"];
                this.columnMabalaghe_Kharid = base.Columns["Mabalaghe_Kharid"];
                this.columnTTT120 = base.Columns["TTT120"];
                this.columnTTT121 = base.Columns["TTT121"];
                this.columnTTT122 = base.Columns["TTT122"];
                this.columnTTT123 = base.Columns["TTT123"];
                this.columnTTT124 = base.Columns["TTT124"];
                this.columnTTT125 = base.Columns["TTT125"];
                this.columnTTT126 = base.Columns["TTT126"];
                this.columnTTT127 = base.Columns["TTT127"];
                this.columnTTT128 = base.Columns["TTT128"];
                this.columnTTT129 = base.Columns["TTT129"];
                this.columnTTT130 = base.Columns["TTT130"];
                this.columnTTT131 = base.Columns["TTT131"];
                this.columnTTT132 = base.Columns["TTT132"];
                this.columnTTT133 = base.Columns["TTT133"];
                this.columnTTT134 = base.Columns["TTT134"];
                this.columnTTT135 = base.Columns["TTT135"];
                this.columnTTT136 = base.Columns["TTT136"];
                this.columnTTT137 = base.Columns["TTT137"];
                this.columnTTT138 = base.Columns["TTT138"];
                this.columnTTT139 = base.Columns["TTT139"];
                this.columnTTT140 = base.Columns["TTT140"];
                this.columnTTT141 = base.Columns["TTT141"];
                this.columnTTT142 = base.Columns["TTT142"];
                this.columnTTT143 = base.Columns["TTT143"];
                this.columnTTT144 = base.Columns["TTT144"];
                this.columnTTT145 = base.Columns["TTT145"];
                this.columnTTT146 = base.Columns["TTT146"];
                this.columnTTT147 = base.Columns["TTT147"];
                this.columnTTT148 = base.Columns["TTT148"];
                this.columnTTT149 = base.Columns["TTT149"];
                this.columnTTT150 = base.Columns["TTT150"];
                this.columnTTT151 = base.Columns["TTT151"];
                this.columnSayeir = base.Columns["Sayeir"];
                this.columnTTT152 = base.Columns["TTT152"];
            }
        }
    }
}

#pragma warning restore 1591
