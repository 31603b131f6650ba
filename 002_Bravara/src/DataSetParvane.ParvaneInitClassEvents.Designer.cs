namespace Bravara {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        public partial class H_Table_ParvaneDataTable : global::System.Data.TypedTableBase<H_Table_ParvaneRow> {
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
                this.columnnoeparvane = new global::System.Data.DataColumn("noeparvane", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnnoeparvane);
                this.columnShAvarezzirbena = new global::System.Data.DataColumn("ShAvarezzirbena", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShAvarezzirbena);
                this.columnShParvane = new global::System.Data.DataColumn("ShParvane", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShParvane);
                this.columnShAvarezPazire = new global::System.Data.DataColumn("ShAvarezPazire", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShAvarezPazire);
                this.columnDateS = new global::System.Data.DataColumn("DateS", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnDateS);
                this.columnShBime = new global::System.Data.DataColumn("ShBime", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShBime);
                this.columnCode = new global::System.Data.DataColumn("Code", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCode);
                this.columnDatePayan = new global::System.Data.DataColumn("DatePayan", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnDatePayan);
                this.columnSalT = new global::System.Data.DataColumn("SalT", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSalT);
                this.columnShPelak = new global::System.Data.DataColumn("ShPelak", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShPelak);
                this.columnbakh = new global::System.Data.DataColumn("bakh", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnbakh);
                this.columnGatae = new global::System.Data.DataColumn("Gatae", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnGatae);
                this.columnHoze = new global::System.Data.DataColumn("Hoze", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnHoze);
                this.columnnameMalek = new global::System.Data.DataColumn("nameMalek", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnnameMalek);
                this.columnFarzand = new global::System.Data.DataColumn("Farzand", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFarzand);
                this.columnnameVakil = new global::System.Data.DataColumn("nameVakil", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnnameVakil);
                this.columnShVekalat = new global::System.Data.DataColumn("ShVekalat", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShVekalat);
                this.columnShShenasnameM = new global::System.Data.DataColumn("ShShenasnameM", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShShenasnameM);
                this.columnSadreAs = new global::System.Data.DataColumn("SadreAs", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSadreAs);
                this.columnShMeli = new global::System.Data.DataColumn("ShMeli", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShMeli);
                this.columnnoeMelkiyat = new global::System.Data.DataColumn("noeMelkiyat", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnnoeMelkiyat);
                this.columnbakshMelk = new global::System.Data.DataColumn("bakshMelk", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnbakshMelk);
                this.columnRosta = new global::System.Data.DataColumn("Rosta", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnRosta);
                this.columnKHyaban = new global::System.Data.DataColumn("KHyaban", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnKHyaban);
                this.columnKoche = new global::System.Data.DataColumn("Koche", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnKoche);
                this.columnPelak = new global::System.Data.DataColumn("Pelak", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPelak);
                this.columnCodePosti = new global::System.Data.DataColumn("CodePosti", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCodePosti);
                this.columnnazer1 = new global::System.Data.DataColumn("nazer1", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnnazer1);
                this.columnnazerr2 = new global::System.Data.DataColumn("nazerr2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnnazerr2);
                this.columnShPAshtegal = new global::System.Data.DataColumn("ShPAshtegal", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShPAshtegal);
                this.columnShEmza = new global::System.Data.DataColumn("ShEmza", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShEmza);
                this.columnMohaseb1 = new global::System.Data.DataColumn("Mohaseb1", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMohaseb1);
                this.columnMohaseb2 = new global::System.Data.DataColumn("Mohaseb2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMohaseb2);
                this.columnShParVaneA = new global::System.Data.DataColumn("ShParVaneA", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShParVaneA);
                this.columnShEmzaA = new global::System.Data.DataColumn("ShEmzaA", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShEmzaA);
                this.columnZaminId = new global::System.Data.DataColumn("ZaminId", typeof(long), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnZaminId);
                this.columnShParVaneB = new global::System.Data.DataColumn("ShParVaneB", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShParVaneB);
                this.columnShEmzaB = new global::System.Data.DataColumn("ShEmzaB", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShEmzaB);
                this.columnNoeSanad = new global::System.Data.DataColumn("NoeSanad", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnNoeSanad);
                this.columnShomareFani = new global::System.Data.DataColumn("ShomareFani", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShomareFani);
                this.columnDateFani = new global::System.Data.DataColumn("DateFani", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnDateFani);
                this.columnCodeRahgiri = new global::System.Data.DataColumn("CodeRahgiri", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCodeRahgiri);
                this.columnFileNmae2 = new global::System.Data.DataColumn("FileNmae2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFileNmae2);
                this.columnFileImage2 = new global::System.Data.DataColumn("FileImage2", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFileImage2);
                this.columnSh_ParvaneMemari = new global::System.Data.DataColumn("Sh_ParvaneMemari", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_ParvaneMemari);
                this.columnSh_EmzaMemari = new global::System.Data.DataColumn("Sh_EmzaMemari", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_EmzaMemari);
                this.columnSh_ParvaneMekaniki = new global::System.Data.DataColumn("Sh_ParvaneMekaniki", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_ParvaneMekaniki);
                this.columnSh_EmzaMekaniki = new global::System.Data.DataColumn("Sh_EmzaMekaniki", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_EmzaMekaniki);
                this.columnSh_ParvaneBarg = new global::System.Data.DataColumn("Sh_ParvaneBarg", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_ParvaneBarg);
                this.columnSh_EmzaBarg = new global::System.Data.DataColumn("Sh_EmzaBarg", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_EmzaBarg);
                this.columnName_Memari = new global::System.Data.DataColumn("Name_Memari", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnName_Memari);
                this.columnName_Mekaniki = new global::System.Data.DataColumn("Name_Mekaniki", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnName_Mekaniki);
                this.columnName_Barg = new global::System.Data.DataColumn("Name_Barg", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnName_Barg);
                this.columnSh_Tamas1 = new global::System.Data.DataColumn("Sh_Tamas1", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_Tamas1);
                this.columnSh_Tamas2 = new global::System.Data.DataColumn("Sh_Tamas2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_Tamas2);
                this.columnCode_Nosazi = new global::System.Data.DataColumn("Code_Nosazi", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCode_Nosazi);
                this.columnSh_ParvandeN = new global::System.Data.DataColumn("Sh_ParvandeN", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_ParvandeN);
                this.columnName_TSaze = new global::System.Data.DataColumn("Name_TSaze", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnName_TSaze);
                this.columnSh_ParavneTsaze = new global::System.Data.DataColumn("Sh_ParavneTsaze", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_ParavneTsaze);
                this.columnSh_EmzaTsaze = new global::System.Data.DataColumn("Sh_EmzaTsaze", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_EmzaTsaze);
                this.columnName_Nagshebardar = new global::System.Data.DataColumn("Name_Nagshebardar", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnName_Nagshebardar);
                this.columnSh_PNagshebardar = new global::System.Data.DataColumn("Sh_PNagshebardar", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_PNagshebardar);
                this.columnSh_ENagshebardar = new global::System.Data.DataColumn("Sh_ENagshebardar", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_ENagshebardar);
                this.columnMemar_Nazer = new global::System.Data.DataColumn("Memar_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMemar_Nazer);
                this.columnShMemar_Nazer = new global::System.Data.DataColumn("ShMemar_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShMemar_Nazer);
                this.columnEmMemar_Nazer = new global::System.Data.DataColumn("EmMemar_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnEmMemar_Nazer);
                this.columnMekanik_Nazer = new global::System.Data.DataColumn("Mekanik_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMekanik_Nazer);
                this.columnShMekanik_Nazer = new global::System.Data.DataColumn("ShMekanik_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShMekanik_Nazer);
                this.columnEmMekanik_Nazer = new global::System.Data.DataColumn("EmMekanik_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnEmMekanik_Nazer);
                this.columnBarg_Nazer = new global::System.Data.DataColumn("Barg_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnBarg_Nazer);
                this.columnShBarg_Nazer = new global::System.Data.DataColumn("ShBarg_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShBarg_Nazer);
                this.columnEmBarg_Nazer = new global::System.Data.DataColumn("EmBarg_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnEmBarg_Nazer);
                this.columnSaze_Nazer = new global::System.Data.DataColumn("Saze_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSaze_Nazer);
                this.columnShSaze_Nazer = new global::System.Data.DataColumn("ShSaze_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShSaze_Nazer);
                this.columnEmSaze_Nazer = new global::System.Data.DataColumn("EmSaze_Nazer", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnEmSaze_Nazer);
                this.columnMojri = new global::System.Data.DataColumn("Mojri", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMojri);
                this.columnShMojri = new global::System.Data.DataColumn("ShMojri", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShMojri);
                this.columnEmMojri = new global::System.Data.DataColumn("EmMojri", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnEmMojri);
                this.columnFName3 = new global::System.Data.DataColumn("FName3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFName3);
                this.columnLName3 = new global::System.Data.DataColumn("LName3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnLName3);
                this.columnFarzand3 = new global::System.Data.DataColumn("Farzand3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFarzand3);
                this.columnnameVakil3 = new global::System.Data.DataColumn("nameVakil3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnnameVakil3);
                this.columnShVekalat3 = new global::System.Data.DataColumn("ShVekalat3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShVekalat3);
                this.columnShShenasnameM3 = new global::System.Data.DataColumn("ShShenasnameM3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShShenasnameM3);
                this.columnSadreAs3 = new global::System.Data.DataColumn("SadreAs3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSadreAs3);
                this.columnShMeli3 = new global::System.Data.DataColumn("ShMeli3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShMeli3);
                this.columnSh_Tamas3 = new global::System.Data.DataColumn("Sh_Tamas3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSh_Tamas3);
                this.columnnoeMelkiyat3 = new global::System.Data.DataColumn("noeMelkiyat3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnnoeMelkiyat3);
                this.columnIdAVarez = new global::System.Data.DataColumn("IdAVarez", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnIdAVarez);
                this.columnErsal = new global::System.Data.DataColumn("Ersal", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnErsal);
                this.columnErsalKonande = new global::System.Data.DataColumn("ErsalKonande", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnErsalKonande);
                this.columnErsalTim = new global::System.Data.DataColumn("ErsalTim", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnErsalTim);
                this.columnTayed = new global::System.Data.DataColumn("Tayed", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTayed);
                this.columnTayedKonande = new global::System.Data.DataColumn("TayedKonande", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTayedKonande);
                this.columnTayedTim = new global::System.Data.DataColumn("TayedTim", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTayedTim);
                this.columnFamilMalek = new global::System.Data.DataColumn("FamilMalek", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFamilMalek);
                this.columnFamilMalek2 = new global::System.Data.DataColumn("FamilMalek2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFamilMalek2);
                this.columnnameMalek2 = new global::System.Data.DataColumn("nameMalek2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnnameMalek2);
                this.columnFarzand2 = new global::System.Data.DataColumn("Farzand2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFarzand2);
                this.columnnameVakil2 = new global::System.Data.DataColumn("nameVakil2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnnameVakil2);
                this.columnShVekalat2 = new global::System.Data.DataColumn("ShVekalat2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShVekalat2);
                this.columnShShenasnameM2 = new global::System.Data.DataColumn("ShShenasnameM2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShShenasnameM2);
                this.columnSadreAs2 = new global::System.Data.DataColumn("SadreAs2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSadreAs2);
                this.columnShMeli2 = new global::System.Data.DataColumn("ShMeli2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnShMeli2);
                this.columnnoeMelkiyat2 = new global::System.Data.DataColumn("noeMelkiyat2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnnoeMelkiyat2);
                this.columnFileNmae = new global::System.Data.DataColumn("FileNmae", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFileNmae);
                this.columnFileImage = new global::System.Data.DataColumn("FileImage", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFileImage);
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
                this.columnnoeparvane.MaxLength = 50;
                this.columnShAvarezzirbena.MaxLength = 50;
                this.columnShParvane.MaxLength = 50;
                this.columnShAvarezPazire.MaxLength = 50;
                this.columnDateS.MaxLength = 10;
                this.columnShBime.MaxLength = 50;
                this.columnCode.MaxLength = 50;
                this.columnDatePayan.MaxLength = 50;
                this.columnSalT.MaxLength = 4;
                this.columnShPelak.MaxLength = 50;
                this.columnbakh.MaxLength = 50;
                this.columnGatae.MaxLength = 50;
                this.columnHoze.MaxLength = 50;
                this.columnnameMalek.MaxLength = 50;
                this.columnFarzand.MaxLength = 50;
                this.columnnameVakil.MaxLength = 50;
                this.columnShVekalat.MaxLength = 50;
                this.columnShShenasnameM.MaxLength = 50;
                this.columnSadreAs.MaxLength = 50;
                this.columnShMeli.MaxLength = 50;
                this.columnnoeMelkiyat.MaxLength = 50;
                this.columnbakshMelk.MaxLength = 50;
                this.columnRosta.MaxLength = 50;
                this.columnKHyaban.MaxLength = 50;
                this.columnKoche.MaxLength = 50;
                this.columnPelak.MaxLength = 50;
                this.columnCodePosti.MaxLength = 50;
                this.columnnazer1.MaxLength = 50;
                this.columnnazerr2.MaxLength = 50;
                this.columnShPAshtegal.MaxLength = 50;
                this.columnShEmza.MaxLength = 50;
                this.columnMohaseb1.MaxLength = 50;
                this.columnMohaseb2.MaxLength = 50;
                this.columnShParVaneA.MaxLength = 50;
                this.columnShEmzaA.MaxLength = 50;
                this.columnShParVaneB.MaxLength = 50;
                this.columnShEmzaB.MaxLength = 50;
                this.columnNoeSanad.MaxLength = 50;
                this.columnShomareFani.MaxLength = 50;
                this.columnDateFani.MaxLength = 10;
                this.columnCodeRahgiri.MaxLength = 50;
                this.columnFileNmae2.MaxLength = 50;
                this.columnSh_ParvaneMemari.MaxLength = 50;
                this.columnSh_EmzaMemari.MaxLength = 50;
                this.columnSh_ParvaneMekaniki.MaxLength = 50;
                this.columnSh_EmzaMekaniki.MaxLength = 50;
                this.columnSh_ParvaneBarg.MaxLength = 50;
                this.columnSh_EmzaBarg.MaxLength = 50;
                this.columnName_Memari.MaxLength = 50;
                this.columnName_Mekaniki.MaxLength = 50;
                this.columnName_Barg.MaxLength = 50;
                this.columnSh_Tamas1.MaxLength = 50;
                this.columnSh_Tamas2.MaxLength = 50;
                this.columnCode_Nosazi.MaxLength = 50;
                this.columnSh_ParvandeN.MaxLength = 50;
                this.columnName_TSaze.MaxLength = 50;
                this.columnSh_ParavneTsaze.MaxLength = 50;
                this.columnSh_EmzaTsaze.MaxLength = 50;
                this.columnName_Nagshebardar.MaxLength = 50;
                this.columnSh_PNagshebardar.MaxLength = 50;
                this.columnSh_ENagshebardar.MaxLength = 50;
                this.columnMemar_Nazer.MaxLength = 50;
                this.columnShMemar_Nazer.MaxLength = 50;
                this.columnEmMemar_Nazer.MaxLength = 50;
                this.columnMekanik_Nazer.MaxLength = 50;
                this.columnShMekanik_Nazer.MaxLength = 50;
                this.columnEmMekanik_Nazer.MaxLength = 50;
                this.columnBarg_Nazer.MaxLength = 50;
                this.columnShBarg_Nazer.MaxLength = 50;
                this.columnEmBarg_Nazer.MaxLength = 50;
                this.columnSaze_Nazer.MaxLength = 50;
                this.columnShSaze_Nazer.MaxLength = 50;
                this.columnEmSaze_Nazer.MaxLength = 50;
                this.columnMojri.MaxLength = 50;
                this.columnShMojri.MaxLength = 50;
                this.columnEmMojri.MaxLength = 50;
                this.columnFName3.MaxLength = 50;
                this.columnLName3.MaxLength = 50;
                this.columnFarzand3.MaxLength = 50;
                this.columnnameVakil3.MaxLength = 50;
                this.columnShVekalat3.MaxLength = 50;
                this.columnShShenasnameM3.MaxLength = 50;
                this.columnSadreAs3.MaxLength = 50;
                this.columnShMeli3.MaxLength = 50;
                this.columnSh_Tamas3.MaxLength = 50;
                this.columnnoeMelkiyat3.MaxLength = 50;
                this.columnIdAVarez.AllowDBNull = false;
                this.columnErsal.AllowDBNull = false;
                this.columnErsalKonande.AllowDBNull = false;
                this.columnErsalTim.AllowDBNull = false;
                this.columnErsalTim.MaxLength = 10;
                this.columnTayed.AllowDBNull = false;
                this.columnTayedKonande.AllowDBNull = false;
                this.columnTayedTim.AllowDBNull = false;
                this.columnTayedTim.MaxLength = 10;
                this.columnFamilMalek.AllowDBNull = false;
                this.columnFamilMalek.MaxLength = 50;
                this.columnFamilMalek2.AllowDBNull = false;
                this.columnFamilMalek2.MaxLength = 50;
                this.columnnameMalek2.AllowDBNull = false;
                this.columnnameMalek2.MaxLength = 50;
                this.columnFarzand2.AllowDBNull = false;
                this.columnFarzand2.MaxLength = 50;
                this.columnnameVakil2.AllowDBNull = false;
                this.columnnameVakil2.MaxLength = 50;
                this.columnShVekalat2.AllowDBNull = false;
                this.columnShVekalat2.MaxLength = 50;
                this.columnShShenasnameM2.AllowDBNull = false;
                this.columnShShenasnameM2.MaxLength = 50;
                this.columnSadreAs2.AllowDBNull = false;
                this.columnSadreAs2.MaxLength = 50;
                this.columnShMeli2.AllowDBNull = false;
                this.columnShMeli2.MaxLength = 50;
                this.columnnoeMelkiyat2.AllowDBNull = false;
                this.columnnoeMelkiyat2.MaxLength = 50;
                this.columnFileNmae.AllowDBNull = false;
                this.columnFileNmae.MaxLength = 50;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public H_Table_ParvaneRow NewH_Table_ParvaneRow() {
                return ((H_Table_ParvaneRow)(this.NewRow()));
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new H_Table_ParvaneRow(builder);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            protected override global::System.Type GetRowType() {
                return typeof(H_Table_ParvaneRow);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.H_Table_ParvaneRowChanged != null)) {
                    this.H_Table_ParvaneRowChanged(this, new H_Table_ParvaneRowChangeEvent(((H_Table_ParvaneRow)(e.Row)), e.Action));
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.H_Table_ParvaneRowChanging != null)) {
                    this.H_Table_ParvaneRowChanging(this, new H_Table_ParvaneRowChangeEvent(((H_Table_ParvaneRow)(e.Row)), e.Action));
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.H_Table_ParvaneRowDeleted != null)) {
                    this.H_Table_ParvaneRowDeleted(this, new H_Table_ParvaneRowChangeEvent(((H_Table_ParvaneRow)(e.Row)), e.Action));
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.H_Table_ParvaneRowDeleting != null)) {
                    this.H_Table_ParvaneRowDeleting(this, new H_Table_ParvaneRowChangeEvent(((H_Table_ParvaneRow)(e.Row)), e.Action));
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            public void RemoveH_Table_ParvaneRow(H_Table_ParvaneRow row) {
                this.Rows.Remove(row);
            }
        }
    }
}
