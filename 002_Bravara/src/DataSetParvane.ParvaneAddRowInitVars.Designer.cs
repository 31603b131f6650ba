#pragma warning disable 1591

namespace Bravara {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class H_Table_ParvaneDataTable : global::System.Data.TypedTableBase<H_Table_ParvaneRow> {
            private global::System.Data.DataColumn columnId;

            private global::System.Data.DataColumn columncode_a;

            private global::System.Data.DataColumn columncode_sh;

            private global::System.Data.DataColumn columncode_b;

            private global::System.Data.DataColumn columncode_da;

            private global::System.Data.DataColumn columncode_dy;

            private global::System.Data.DataColumn columnnoeparvane;

            private global::System.Data.DataColumn columnShAvarezzirbena;

            private global::System.Data.DataColumn columnShParvane;

            private global::System.Data.DataColumn columnShAvarezPazire;

            private global::System.Data.DataColumn columnDateS;

            private global::System.Data.DataColumn columnShBime;

            private global::System.Data.DataColumn columnCode;

            private global::System.Data.DataColumn columnDatePayan;

            private global::System.Data.DataColumn columnSalT;

            private global::System.Data.DataColumn columnShPelak;

            private global::System.Data.DataColumn columnbakh;

            private global::System.Data.DataColumn columnGatae;

            private global::System.Data.DataColumn columnHoze;

            private global::System.Data.DataColumn columnnameMalek;

            private global::System.Data.DataColumn columnFarzand;

            private global::System.Data.DataColumn columnnameVakil;

            private global::System.Data.DataColumn columnShVekalat;

            private global::System.Data.DataColumn columnShShenasnameM;

            private global::System.Data.DataColumn columnSadreAs;

            private global::System.Data.DataColumn columnShMeli;

            private global::System.Data.DataColumn columnnoeMelkiyat;

            private global::System.Data.DataColumn columnbakshMelk;

            private global::System.Data.DataColumn columnRosta;

            private global::System.Data.DataColumn columnKHyaban;

            private global::System.Data.DataColumn columnKoche;

            private global::System.Data.DataColumn columnPelak;

            private global::System.Data.DataColumn columnCodePosti;

            private global::System.Data.DataColumn columnnazer1;

            private global::System.Data.DataColumn columnnazerr2;

            private global::System.Data.DataColumn columnShPAshtegal;

            private global::System.Data.DataColumn columnShEmza;

            private global::System.Data.DataColumn columnMohaseb1;

            private global::System.Data.DataColumn columnMohaseb2;

            private global::System.Data.DataColumn columnShParVaneA;

            private global::System.Data.DataColumn columnShEmzaA;

            private global::System.Data.DataColumn columnZaminId;

            private global::System.Data.DataColumn columnShParVaneB;

            private global::System.Data.DataColumn columnShEmzaB;

            private global::System.Data.DataColumn columnNoeSanad;

            private global::System.Data.DataColumn columnShomareFani;

            private global::System.Data.DataColumn columnDateFani;

            private global::System.Data.DataColumn columnCodeRahgiri;

            private global::System.Data.DataColumn columnFileNmae2;

            private global::System.Data.DataColumn columnFileImage2;

            private global::System.Data.DataColumn columnSh_ParvaneMemari;

            private global::System.Data.DataColumn columnSh_EmzaMemari;

            private global::System.Data.DataColumn columnSh_ParvaneMekaniki;

            private global::System.Data.DataColumn columnSh_EmzaMekaniki;

            private global::System.Data.DataColumn columnSh_ParvaneBarg;

            private global::System.Data.DataColumn columnSh_EmzaBarg;

            private global::System.Data.DataColumn columnName_Memari;

            private global::System.Data.DataColumn columnName_Mekaniki;

            private global::System.Data.DataColumn columnName_Barg;

            private global::System.Data.DataColumn columnSh_Tamas1;

            private global::System.Data.DataColumn columnSh_Tamas2;

            private global::System.Data.DataColumn columnCode_Nosazi;

            private global::System.Data.DataColumn columnSh_ParvandeN;

            private global::System.Data.DataColumn columnName_TSaze;

            private global::System.Data.DataColumn columnSh_ParavneTsaze;

            private global::System.Data.DataColumn columnSh_EmzaTsaze;

            private global::System.Data.DataColumn columnName_Nagshebardar;

            private global::System.Data.DataColumn columnSh_PNagshebardar;

            private global::System.Data.DataColumn columnSh_ENagshebardar;

            private global::System.Data.DataColumn columnMemar_Nazer;

            private global::System.Data.DataColumn columnShMemar_Nazer;

            private global::System.Data.DataColumn columnEmMemar_Nazer;

            private global::System.Data.DataColumn columnMekanik_Nazer;

            private global::System.Data.DataColumn columnShMekanik_Nazer;

            private global::System.Data.DataColumn columnEmMekanik_Nazer;

            private global::System.Data.DataColumn columnBarg_Nazer;

            private global::System.Data.DataColumn columnShBarg_Nazer;

            private global::System.Data.DataColumn columnEmBarg_Nazer;

            private global::System.Data.DataColumn columnSaze_Nazer;

            private global::System.Data.DataColumn columnShSaze_Nazer;

            private global::System.Data.DataColumn columnEmSaze_Nazer;

            private global::System.Data.DataColumn columnMojri;

            private global::System.Data.DataColumn columnShMojri;

            private global::System.Data.DataColumn columnEmMojri;

            private global::System.Data.DataColumn columnFName3;

            private global::System.Data.DataColumn columnLName3;

            private global::System.Data.DataColumn columnFarzand3;

            private global::System.Data.DataColumn columnnameVakil3;

            private global::System.Data.DataColumn columnShVekalat3;

            private global::System.Data.DataColumn columnShShenasnameM3;

            private global::System.Data.DataColumn columnSadreAs3;

            private global::System.Data.DataColumn columnShMeli3;

            private global::System.Data.DataColumn columnSh_Tamas3;

            private global::System.Data.DataColumn columnnoeMelkiyat3;

            private global::System.Data.DataColumn columnIdAVarez;

            private global::System.Data.DataColumn columnErsal;

            private global::System.Data.DataColumn columnErsalKonande;

            private global::System.Data.DataColumn columnErsalTim;

            private global::System.Data.DataColumn columnTayed;

            private global::System.Data.DataColumn columnTayedKonande;

            private global::System.Data.DataColumn columnTayedTim;

            private global::System.Data.DataColumn columnFamilMalek;

            private global::System.Data.DataColumn columnFamilMalek2;

            private global::System.Data.DataColumn columnnameMalek2;

            private global::System.Data.DataColumn columnFarzand2;

            private global::System.Data.DataColumn columnnameVakil2;

            private global::System.Data.DataColumn columnShVekalat2;

            private global::System.Data.DataColumn columnShShenasnameM2;

            private global::System.Data.DataColumn columnSadreAs2;

            private global::System.Data.DataColumn columnShMeli2;

            private global::System.Data.DataColumn columnnoeMelkiyat2;

            private global::System.Data.DataColumn columnFileNmae;

            private global::System.Data.DataColumn columnFileImage;

        



            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public H_Table_ParvaneRow AddH_Table_ParvaneRow(decimal Id, string code_a, string code_sh, string code_b, string code_da, string code_dy, string noeparvane, string ShAvarezzirbena, string ShParvane, string ShAvarezPazire, string DateS, string ShBime, string Code, string DatePayan, string SalT, string ShPelak, string bakh, string Gatae, string Hoze, string nameMalek, string Farzand, string nameVakil, string ShVekalat, string ShShenasnameM, string SadreAs, string ShMeli, string noeMelkiyat, string bakshMelk, string Rosta, string KHyaban, string Koche, string Pelak, string CodePosti, string nazer1, string nazerr2, string ShPAshtegal, string ShEmza, string Mohaseb1, string Mohaseb2, string ShParVaneA, string ShEmzaA, long ZaminId, string ShParVaneB, string ShEmzaB, string NoeSanad, string ShomareFani, string DateFani, string CodeRahgiri, string FileNmae2, byte[] FileImage2, string Sh_ParvaneMemari, string Sh_EmzaMemari, string Sh_ParvaneMekaniki, string Sh_EmzaMekaniki, string Sh_ParvaneBarg, string Sh_EmzaBarg, string Name_Memari, string Name_Mekaniki, string Name_Barg, string Sh_Tamas1, string Sh_Tamas2, string Code_Nosazi, string Sh_ParvandeN, string Name_TSaze, string Sh_ParavneTsaze, string Sh_EmzaTsaze, string Name_Nagshebardar, string Sh_PNagshebardar, string Sh_ENagshebardar, string Memar_Nazer, string ShMemar_Nazer, string EmMemar_Nazer, string Mekanik_Nazer, string ShMekanik_Nazer, string EmMekanik_Nazer, string Barg_Nazer, string ShBarg_Nazer, string EmBarg_Nazer, string Saze_Nazer, string ShSaze_Nazer, string EmSaze_Nazer, string Mojri, string ShMojri, string EmMojri, string FName3, string LName3, string Farzand3, string nameVakil3, string ShVekalat3, string ShShenasnameM3, string SadreAs3, string ShMeli3, string Sh_Tamas3, string noeMelkiyat3, int IdAVarez, bool Ersal, int ErsalKonande, string ErsalTim, bool Tayed, int TayedKonande, string TayedTim, string FamilMalek, string FamilMalek2, string nameMalek2, string Farzand2, string nameVakil2, string ShVekalat2, string ShShenasnameM2, string SadreAs2, string ShMeli2, string noeMelkiyat2, string FileNmae, byte[] FileImage) {
                H_Table_ParvaneRow rowH_Table_ParvaneRow = ((H_Table_ParvaneRow)(this.NewRow()));
                object[] columnValuesArray = new object[] {
                        Id,
                        code_a,
                        code_sh,
                        code_b,
                        code_da,
                        code_dy,
                        noeparvane,
                        ShAvarezzirbena,
                        ShParvane,
                        ShAvarezPazire,
                        DateS,
                        ShBime,
                        Code,
                        DatePayan,
                        SalT,
                        ShPelak,
                        bakh,
                        Gatae,
                        Hoze,
                        nameMalek,
                        Farzand,
                        nameVakil,
                        ShVekalat,
                        ShShenasnameM,
                        SadreAs,
                        ShMeli,
                        noeMelkiyat,
                        bakshMelk,
                        Rosta,
                        KHyaban,
                        Koche,
                        Pelak,
                        CodePosti,
                        nazer1,
                        nazerr2,
                        ShPAshtegal,
                        ShEmza,
                        Mohaseb1,
                        Mohaseb2,
                        ShParVaneA,
                        ShEmzaA,
                        ZaminId,
                        ShParVaneB,
                        ShEmzaB,
                        NoeSanad,
                        ShomareFani,
                        DateFani,
                        CodeRahgiri,
                        FileNmae2,
                        FileImage2,
                        Sh_ParvaneMemari,
                        Sh_EmzaMemari,
                        Sh_ParvaneMekaniki,
                        Sh_EmzaMekaniki,
                        Sh_ParvaneBarg,
                        Sh_EmzaBarg,
                        Name_Memari,
                        Name_Mekaniki,
                        Name_Barg,
                        Sh_Tamas1,
                        Sh_Tamas2,
                        Code_Nosazi,
                        Sh_ParvandeN,
                        Name_TSaze,
                        Sh_ParavneTsaze,
                        Sh_EmzaTsaze,
                        Name_Nagshebardar,
                        Sh_PNagshebardar,
                        Sh_ENagshebardar,
                        Memar_Nazer,
                        ShMemar_Nazer,
                        EmMemar_Nazer,
                        Mekanik_Nazer,
                        ShMekanik_Nazer,
                        EmMekanik_Nazer,
                        Barg_Nazer,
                        ShBarg_Nazer,
                        EmBarg_Nazer,
                        Saze_Nazer,
                        ShSaze_Nazer,
                        EmSaze_Nazer,
                        Mojri,
                        ShMojri,
                        EmMojri,
                        FName3,
                        LName3,
                        Farzand3,
                        nameVakil3,
                        ShVekalat3,
                        ShShenasnameM3,
                        SadreAs3,
                        ShMeli3,
                        Sh_Tamas3,
                        noeMelkiyat3,
                        IdAVarez,
                        Ersal,
                        ErsalKonande,
                        ErsalTim,
                        Tayed,
                        TayedKonande,
                        TayedTim,
                        FamilMalek,
                        FamilMalek2,
                        nameMalek2,
                        Farzand2,
                        nameVakil2,
                        ShVekalat2,
                        ShShenasnameM2,
                        SadreAs2,
                        ShMeli2,
                        noeMelkiyat2,
                        FileNmae,
                        FileImage};
                rowH_Table_ParvaneRow.ItemArray = columnValuesArray;
                this.Rows.Add(rowH_Table_ParvaneRow);
                return rowH_Table_ParvaneRow;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public override global::System.Data.DataTable Clone() {
                H_Table_ParvaneDataTable cln = ((H_Table_ParvaneDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            protected override global::System.Data.DataTable CreateInstance() {
                return new H_Table_ParvaneDataTable();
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
                this.columnnoeparvane = base.Columns["noeparvane"];
                this.columnShAvarezzirbena = base.Columns["ShAvarezzirbena"];
                this.columnShParvane = base.Columns["ShParvane"];
                this.columnShAvarezPazire = base.Columns["ShAvarezPazire"];
                this.columnDateS = base.Columns["DateS"];
                this.columnShBime = base.Columns["ShBime"];
                this.columnCode = base.Columns["Code"];
                this.columnDatePayan = base.Columns["DatePayan"];
                this.columnSalT = base.Columns["SalT"];
                this.columnShPelak = base.Columns["ShPelak"];
                this.columnbakh = base.Columns["bakh"];
                this.columnGatae = base.Columns["Gatae"];
                this.columnHoze = base.Columns["Hoze"];
                this.columnnameMalek = base.Columns["nameMalek"];
                this.columnFarzand = base.Columns["Farzand"];
                this.columnnameVakil = base.Columns["nameVakil"];
                this.columnShVekalat = base.Columns["ShVekalat"];
                this.columnShShenasnameM = base.Columns["ShShenasnameM"];
                this.columnSadreAs = base.Columns["SadreAs"];
                this.columnShMeli = base.Columns["ShMeli"];
                this.columnnoeMelkiyat = base.Columns["noeMelkiyat"];
                this.columnbakshMelk = base.Columns["bakshMelk"];
                this.columnRosta = base.Columns["Rosta"];
                this.columnKHyaban = base.Columns["KHyaban"];
                this.columnKoche = base.Columns["Koche"];
                this.columnPelak = base.Columns["Pelak"];
                this.columnCodePosti = base.Columns["CodePosti"];
                this.columnnazer1 = base.Columns["nazer1"];
                this.columnnazerr2 = base.Columns["nazerr2"];
                this.columnShPAshtegal = base.Columns["ShPAshtegal"];
                this.columnShEmza = base.Columns["ShEmza"];
                this.columnMohaseb1 = base.Columns["Mohaseb1"];
                this.columnMohaseb2 = base.Columns["Mohaseb2"];
                this.columnShParVaneA = base.Columns["ShParVaneA"];
                this.columnShEmzaA = base.Columns["ShEmzaA"];
                this.columnZaminId = base.Columns["ZaminId"];
                this.columnShParVaneB = base.Columns["ShParVaneB"];
                this.columnShEmzaB = base.Columns["ShEmzaB"];
                this.columnNoeSanad = base.Columns["NoeSanad"];
                this.columnShomareFani = base.Columns["ShomareFani"];
                this.columnDateFani = base.Columns["DateFani"];
                this.columnCodeRahgiri = base.Columns["CodeRahgiri"];
                this.columnFileNmae2 = base.Columns["FileNmae2"];
                this.columnFileImage2 = base.Columns["FileImage2"];
                this.columnSh_ParvaneMemari = base.Columns["Sh_ParvaneMemari"];
                this.columnSh_EmzaMemari = base.Columns["Sh_EmzaMemari"];
                this.columnSh_ParvaneMekaniki = base.Columns["Sh_ParvaneMekaniki"];
                this.columnSh_EmzaMekaniki = base.Columns["Sh_EmzaMekaniki"];
                this.columnSh_ParvaneBarg = base.Columns["Sh_ParvaneBarg"];
                this.columnSh_EmzaBarg = base.Columns["Sh_EmzaBarg"];
                this.columnName_Memari = base.Columns["Name_Memari"];
                this.columnName_Mekaniki = base.Columns["Name_Mekaniki"];
                this.columnName_Barg = base.Columns["Name_Barg"];
                this.columnSh_Tamas1 = base.Columns["Sh_Tamas1"];
                this.columnSh_Tamas2 = base.Columns["Sh_Tamas2"];
                this.columnCode_Nosazi = base.Columns["Code_Nosazi"];
                this.columnSh_ParvandeN = base.Columns["Sh_ParvandeN"];
                this.columnName_TSaze = base.Columns["Name_TSaze"];
                this.columnSh_ParavneTsaze = base.Columns["Sh_ParavneTsaze"];
                this.columnSh_EmzaTsaze = base.Columns["Sh_EmzaTsaze"];
                this.columnName_Nagshebardar = base.Columns["Name_Nagshebardar"];
                this.columnSh_PNagshebardar = base.Columns["Sh_PNagshebardar"];
                this.columnSh_ENagshebardar = base.Columns["Sh_ENagshebardar"];
                this.columnMemar_Nazer = base.Columns["Memar_Nazer"];
                this.columnShMemar_Nazer = base.Columns["ShMemar_Nazer"];
                this.columnEmMemar_Nazer = base.Columns["EmMemar_Nazer"];
                this.columnMekanik_Nazer = base.Columns["Mekanik_Nazer"];
                this.columnShMekanik_Nazer = base.Columns["ShMekanik_Nazer"];
                this.columnEmMekanik_Nazer = base.Columns["EmMekanik_Nazer"];
                this.columnBarg_Nazer = base.Columns["Barg_Nazer"];
                this.columnShBarg_Nazer = base.Columns["ShBarg_Nazer"];
                this.columnEmBarg_Nazer = base.Columns["EmBarg_Nazer"];
                this.columnSaze_Nazer = base.Columns["Saze_Nazer"];
                this.columnShSaze_Nazer = base.Columns["ShSaze_Nazer"];
                this.columnEmSaze_Nazer = base.Columns["EmSaze_Nazer"];
                this.columnMojri = base.Columns["Mojri"];
                this.columnShMojri = base.Columns["ShMojri"];
                this.columnEmMojri = base.Columns["EmMojri"];
                this.columnFName3 = base.Columns["FName3"];
                this.columnLName3 = base.Columns["LName3"];
                this.columnFarzand3 = base.Columns["Farzand3"];
                this.columnnameVakil3 = base.Columns["nameVakil3"];
                this.columnShVekalat3 = base.Columns["ShVekalat3"];
                this.columnShShenasnameM3 = base.Columns["ShShenasnameM3"];
                this.columnSadreAs3 = base.Columns["SadreAs3"];
                this.columnShMeli3 = base.Columns["ShMeli3"];
                this.columnSh_Tamas3 = base.Columns["Sh_Tamas3"];
                this.columnnoeMelkiyat3 = base.Columns["noeMelkiyat3"];
                this.columnIdAVarez = base.Columns["IdAVarez"];
                this.columnErsal = base.Columns["Ersal"];
                this.columnErsalKonande = base.Columns["ErsalKonande"];
                this.columnErsalTim = base.Columns["ErsalTim"];
                this.columnTayed = base.Columns["Tayed"];
                this.columnTayedKonande = base.Columns["TayedKonande"];
                this.columnTayedTim = base.Columns["TayedTim"];
                this.columnFamilMalek = base.Columns["FamilMalek"];
                this.columnFamilMalek2 = base.Columns["FamilMalek2"];
                this.columnnameMalek2 = base.Columns["nameMalek2"];
                this.columnFarzand2 = base.Columns["Farzand2"];
                this.columnnameVakil2 = base.Columns["nameVakil2"];
                this.columnShVekalat2 = base.Columns["ShVekalat2"];
                this.columnShShenasnameM2 = base.Columns["ShShenasnameM2"];
                this.columnSadreAs2 = base.Columns["SadreAs2"];
                this.columnShMeli2 = base.Columns["ShMeli2"];
                this.columnnoeMelkiyat2 = base.Columns["noeMelkiyat2"];
                this.columnFileNmae = base.Columns["FileNmae"];
                this.columnFileImage = base.Columns["FileImage"];
            }
        }
    }
}

#pragma warning restore 1591
