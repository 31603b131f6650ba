namespace Bravara {
    public partial class DataSetParvane : global::System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        [global::System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")]
        public partial class H_Table_ParvaneDataTable : global::System.Data.TypedTableBase<H_Table_ParvaneRow> {

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_ParvaneDataTable() {
                this.TableName = "H_Table_Parvane";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_ParvaneDataTable(global::System.Data.DataTable table) {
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
            protected H_Table_ParvaneDataTable(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : 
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
            public global::System.Data.DataColumn noeparvaneColumn {
                get {
                    return this.columnnoeparvane;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShAvarezzirbenaColumn {
                get {
                    return this.columnShAvarezzirbena;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShParvaneColumn {
                get {
                    return this.columnShParvane;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShAvarezPazireColumn {
                get {
                    return this.columnShAvarezPazire;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn DateSColumn {
                get {
                    return this.columnDateS;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShBimeColumn {
                get {
                    return this.columnShBime;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn CodeColumn {
                get {
                    return this.columnCode;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn DatePayanColumn {
                get {
                    return this.columnDatePayan;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn SalTColumn {
                get {
                    return this.columnSalT;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShPelakColumn {
                get {
                    return this.columnShPelak;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn bakhColumn {
                get {
                    return this.columnbakh;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn GataeColumn {
                get {
                    return this.columnGatae;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn HozeColumn {
                get {
                    return this.columnHoze;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn nameMalekColumn {
                get {
                    return this.columnnameMalek;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn FarzandColumn {
                get {
                    return this.columnFarzand;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn nameVakilColumn {
                get {
                    return this.columnnameVakil;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShVekalatColumn {
                get {
                    return this.columnShVekalat;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShShenasnameMColumn {
                get {
                    return this.columnShShenasnameM;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn SadreAsColumn {
                get {
                    return this.columnSadreAs;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShMeliColumn {
                get {
                    return this.columnShMeli;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn noeMelkiyatColumn {
                get {
                    return this.columnnoeMelkiyat;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn bakshMelkColumn {
                get {
                    return this.columnbakshMelk;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn RostaColumn {
                get {
                    return this.columnRosta;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn KHyabanColumn {
                get {
                    return this.columnKHyaban;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn KocheColumn {
                get {
                    return this.columnKoche;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PelakColumn {
                get {
                    return this.columnPelak;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn CodePostiColumn {
                get {
                    return this.columnCodePosti;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn nazer1Column {
                get {
                    return this.columnnazer1;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn nazerr2Column {
                get {
                    return this.columnnazerr2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShPAshtegalColumn {
                get {
                    return this.columnShPAshtegal;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShEmzaColumn {
                get {
                    return this.columnShEmza;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Mohaseb1Column {
                get {
                    return this.columnMohaseb1;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Mohaseb2Column {
                get {
                    return this.columnMohaseb2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShParVaneAColumn {
                get {
                    return this.columnShParVaneA;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShEmzaAColumn {
                get {
                    return this.columnShEmzaA;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ZaminIdColumn {
                get {
                    return this.columnZaminId;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShParVaneBColumn {
                get {
                    return this.columnShParVaneB;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShEmzaBColumn {
                get {
                    return this.columnShEmzaB;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn NoeSanadColumn {
                get {
                    return this.columnNoeSanad;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShomareFaniColumn {
                get {
                    return this.columnShomareFani;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn DateFaniColumn {
                get {
                    return this.columnDateFani;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn CodeRahgiriColumn {
                get {
                    return this.columnCodeRahgiri;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn FileNmae2Column {
                get {
                    return this.columnFileNmae2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn FileImage2Column {
                get {
                    return this.columnFileImage2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_ParvaneMemariColumn {
                get {
                    return this.columnSh_ParvaneMemari;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_EmzaMemariColumn {
                get {
                    return this.columnSh_EmzaMemari;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_ParvaneMekanikiColumn {
                get {
                    return this.columnSh_ParvaneMekaniki;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_EmzaMekanikiColumn {
                get {
                    return this.columnSh_EmzaMekaniki;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_ParvaneBargColumn {
                get {
                    return this.columnSh_ParvaneBarg;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_EmzaBargColumn {
                get {
                    return this.columnSh_EmzaBarg;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Name_MemariColumn {
                get {
                    return this.columnName_Memari;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Name_MekanikiColumn {
                get {
                    return this.columnName_Mekaniki;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Name_BargColumn {
                get {
                    return this.columnName_Barg;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_Tamas1Column {
                get {
                    return this.columnSh_Tamas1;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_Tamas2Column {
                get {
                    return this.columnSh_Tamas2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Code_NosaziColumn {
                get {
                    return this.columnCode_Nosazi;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_ParvandeNColumn {
                get {
                    return this.columnSh_ParvandeN;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Name_TSazeColumn {
                get {
                    return this.columnName_TSaze;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_ParavneTsazeColumn {
                get {
                    return this.columnSh_ParavneTsaze;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_EmzaTsazeColumn {
                get {
                    return this.columnSh_EmzaTsaze;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Name_NagshebardarColumn {
                get {
                    return this.columnName_Nagshebardar;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_PNagshebardarColumn {
                get {
                    return this.columnSh_PNagshebardar;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_ENagshebardarColumn {
                get {
                    return this.columnSh_ENagshebardar;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Memar_NazerColumn {
                get {
                    return this.columnMemar_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShMemar_NazerColumn {
                get {
                    return this.columnShMemar_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn EmMemar_NazerColumn {
                get {
                    return this.columnEmMemar_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Mekanik_NazerColumn {
                get {
                    return this.columnMekanik_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShMekanik_NazerColumn {
                get {
                    return this.columnShMekanik_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn EmMekanik_NazerColumn {
                get {
                    return this.columnEmMekanik_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Barg_NazerColumn {
                get {
                    return this.columnBarg_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShBarg_NazerColumn {
                get {
                    return this.columnShBarg_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn EmBarg_NazerColumn {
                get {
                    return this.columnEmBarg_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Saze_NazerColumn {
                get {
                    return this.columnSaze_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShSaze_NazerColumn {
                get {
                    return this.columnShSaze_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn EmSaze_NazerColumn {
                get {
                    return this.columnEmSaze_Nazer;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn MojriColumn {
                get {
                    return this.columnMojri;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShMojriColumn {
                get {
                    return this.columnShMojri;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn EmMojriColumn {
                get {
                    return this.columnEmMojri;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn FName3Column {
                get {
                    return this.columnFName3;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn LName3Column {
                get {
                    return this.columnLName3;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Farzand3Column {
                get {
                    return this.columnFarzand3;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn nameVakil3Column {
                get {
                    return this.columnnameVakil3;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShVekalat3Column {
                get {
                    return this.columnShVekalat3;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShShenasnameM3Column {
                get {
                    return this.columnShShenasnameM3;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn SadreAs3Column {
                get {
                    return this.columnSadreAs3;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShMeli3Column {
                get {
                    return this.columnShMeli3;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Sh_Tamas3Column {
                get {
                    return this.columnSh_Tamas3;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn noeMelkiyat3Column {
                get {
                    return this.columnnoeMelkiyat3;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn IdAVarezColumn {
                get {
                    return this.columnIdAVarez;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ErsalColumn {
                get {
                    return this.columnErsal;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ErsalKonandeColumn {
                get {
                    return this.columnErsalKonande;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ErsalTimColumn {
                get {
                    return this.columnErsalTim;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TayedColumn {
                get {
                    return this.columnTayed;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TayedKonandeColumn {
                get {
                    return this.columnTayedKonande;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TayedTimColumn {
                get {
                    return this.columnTayedTim;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn FamilMalekColumn {
                get {
                    return this.columnFamilMalek;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn FamilMalek2Column {
                get {
                    return this.columnFamilMalek2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn nameMalek2Column {
                get {
                    return this.columnnameMalek2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Farzand2Column {
                get {
                    return this.columnFarzand2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn nameVakil2Column {
                get {
                    return this.columnnameVakil2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShVekalat2Column {
                get {
                    return this.columnShVekalat2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShShenasnameM2Column {
                get {
                    return this.columnShShenasnameM2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn SadreAs2Column {
                get {
                    return this.columnSadreAs2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ShMeli2Column {
                get {
                    return this.columnShMeli2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn noeMelkiyat2Column {
                get {
                    return this.columnnoeMelkiyat2;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn FileNmaeColumn {
                get {
                    return this.columnFileNmae;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn FileImageColumn {
                get {
                    return this.columnFileImage;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_ParvaneRow this[int index] {
                get {
                    return ((H_Table_ParvaneRow)(this.Rows[index]));
                }
            }

            public event H_Table_ParvaneRowChangeEventHandler H_Table_ParvaneRowChanging;

            public event H_Table_ParvaneRowChangeEventHandler H_Table_ParvaneRowChanged;

            public event H_Table_ParvaneRowChangeEventHandler H_Table_ParvaneRowDeleting;

            public event H_Table_ParvaneRowChangeEventHandler H_Table_ParvaneRowDeleted;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddH_Table_ParvaneRow(H_Table_ParvaneRow row) {
                this.Rows.Add(row);
            }
        }
    }
}

#pragma warning restore 1591
