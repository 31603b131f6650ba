Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_pishnahadi_hazineomraniDataTable
        Inherits Global.System.Data.TypedTableBase(Of budje_pishnahadi_hazineomraniRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addbudje_pishnahadi_hazineomraniRow( _
                    ByVal salmali As Integer,  _
                    ByVal code_g As Integer,  _
                    ByVal code_k As Integer,  _
                    ByVal code_m As Integer,  _
                    ByVal code_t As Integer,  _
                    ByVal code_t2 As Integer,  _
                    ByVal code_a As String,  _
                    ByVal code_sh As String,  _
                    ByVal code_b As String,  _
                    ByVal code_da As String,  _
                    ByVal code_dy As String,  _
                    ByVal pi_salshoro As Decimal,  _
                    ByVal pi_salpayan As Decimal,  _
                    ByVal pi_modateejra As Decimal,  _
                    ByVal pi_olaviat As Decimal,  _
                    ByVal pi_address As String,  _
                    ByVal pi_karfarma As String,  _
                    ByVal pi_paymani As Boolean,  _
                    ByVal pi_amani As Boolean,  _
                    ByVal pi_garardadi As Boolean,  _
                    ByVal pi_sayer As Boolean,  _
                    ByVal pi_moamalati As Boolean,  _
                    ByVal pi_tamalok As Boolean,  _
                    ByVal pi_ejrayi As Boolean,  _
                    ByVal pi_jadid As Boolean,  _
                    ByVal pi_nimasakhte As Boolean,  _
                    ByVal pi_mostamer As Boolean,  _
                    ByVal ms_salshoro As Decimal,  _
                    ByVal ms_salpayan As Decimal,  _
                    ByVal ms_modateejra As Decimal,  _
                    ByVal ms_olaviat As Decimal,  _
                    ByVal ms_address As String,  _
                    ByVal ms_karfarma As String,  _
                    ByVal ms_paymani As Boolean,  _
                    ByVal ms_amani As Boolean,  _
                    ByVal ms_garardadi As Boolean,  _
                    ByVal ms_sayer As Boolean,  _
                    ByVal ms_moamalati As Boolean,  _
                    ByVal ms_tamalok As Boolean,  _
                    ByVal ms_ejrayi As Boolean,  _
                    ByVal ms_jadid As Boolean,  _
                    ByVal ms_nimasakhte As Boolean,  _
                    ByVal ms_mostamer As Boolean,  _
                    ByVal mt_salshoro As Decimal,  _
                    ByVal mt_salpayan As Decimal,  _
                    ByVal mt_modateejra As Decimal,  _
                    ByVal mt_olaviat As Decimal,  _
                    ByVal mt_address As String,  _
                    ByVal mt_karfarma As String,  _
                    ByVal mt_paymani As Boolean,  _
                    ByVal mt_amani As Boolean,  _
                    ByVal mt_garardadi As Boolean,  _
                    ByVal mt_sayer As Boolean,  _
                    ByVal mt_moamalati As Boolean,  _
                    ByVal mt_tamalok As Boolean,  _
                    ByVal mt_ejrayi As Boolean,  _
                    ByVal mt_jadid As Boolean,  _
                    ByVal mt_nimasakhte As Boolean,  _
                    ByVal mt_mostamer As Boolean,  _
                    ByVal p_mt_salshoro As Decimal,  _
                    ByVal p_mt_salpayan As Decimal,  _
                    ByVal p_mt_modateejra As Decimal,  _
                    ByVal p_mt_olaviat As Decimal,  _
                    ByVal p_mt_address As String,  _
                    ByVal p_mt_karfarma As String,  _
                    ByVal p_mt_paymani As Boolean,  _
                    ByVal p_mt_amani As Boolean,  _
                    ByVal p_mt_garardadi As Boolean,  _
                    ByVal p_mt_sayer As Boolean,  _
                    ByVal p_mt_moamalati As Boolean,  _
                    ByVal p_mt_tamalok As Boolean,  _
                    ByVal p_mt_ejrayi As Boolean,  _
                    ByVal p_mt_jadid As Boolean,  _
                    ByVal p_mt_nimasakhte As Boolean,  _
                    ByVal p_mt_mostamer As Boolean,  _
                    ByVal flag As Boolean,  _
                    ByVal pi_sabt As Boolean,  _
                    ByVal ms_sabt As Boolean,  _
                    ByVal mt_sabt As Boolean,  _
                    ByVal p_mt_sabt As Boolean,  _
                    ByVal flag_mosavab As Boolean,  _
                    ByVal flag_p_motamem As Boolean,  _
                    ByVal flag_motamem As Boolean,  _
                    ByVal DateSabt As String) As budje_pishnahadi_hazineomraniRow
            Dim rowbudje_pishnahadi_hazineomraniRow As budje_pishnahadi_hazineomraniRow = CType(Me.NewRow,budje_pishnahadi_hazineomraniRow)
            Dim columnValuesArray() As Object = New Object() {salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_salshoro, pi_salpayan, pi_modateejra, pi_olaviat, pi_address, pi_karfarma, pi_paymani, pi_amani, pi_garardadi, pi_sayer, pi_moamalati, pi_tamalok, pi_ejrayi, pi_jadid, pi_nimasakhte, pi_mostamer, ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani, ms_amani, ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address, p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi, p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer, flag, pi_sabt, ms_sabt, mt_sabt, p_mt_sabt, flag_mosavab, flag_p_motamem, flag_motamem, DateSabt}
            rowbudje_pishnahadi_hazineomraniRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowbudje_pishnahadi_hazineomraniRow)
            Return rowbudje_pishnahadi_hazineomraniRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As budje_pishnahadi_hazineomraniDataTable = CType(MyBase.Clone,budje_pishnahadi_hazineomraniDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New budje_pishnahadi_hazineomraniDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnsalmali = MyBase.Columns("salmali")
            Me.columncode_g = MyBase.Columns("code_g")
            Me.columncode_k = MyBase.Columns("code_k")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columncode_t = MyBase.Columns("code_t")
            Me.columncode_t2 = MyBase.Columns("code_t2")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columnpi_salshoro = MyBase.Columns("pi_salshoro")
            Me.columnpi_salpayan = MyBase.Columns("pi_salpayan")
            Me.columnpi_modateejra = MyBase.Columns("pi_modateejra")
            Me.columnpi_olaviat = MyBase.Columns("pi_olaviat")
            Me.columnpi_address = MyBase.Columns("pi_address")
            Me.columnpi_karfarma = MyBase.Columns("pi_karfarma")
            Me.columnpi_paymani = MyBase.Columns("pi_paymani")
            Me.columnpi_amani = MyBase.Columns("pi_amani")
            Me.columnpi_garardadi = MyBase.Columns("pi_garardadi")
            Me.columnpi_sayer = MyBase.Columns("pi_sayer")
            Me.columnpi_moamalati = MyBase.Columns("pi_moamalati")
            Me.columnpi_tamalok = MyBase.Columns("pi_tamalok")
            Me.columnpi_ejrayi = MyBase.Columns("pi_ejrayi")
            Me.columnpi_jadid = MyBase.Columns("pi_jadid")
            Me.columnpi_nimasakhte = MyBase.Columns("pi_nimasakhte")
            Me.columnpi_mostamer = MyBase.Columns("pi_mostamer")
            Me.columnms_salshoro = MyBase.Columns("ms_salshoro")
            Me.columnms_salpayan = MyBase.Columns("ms_salpayan")
            Me.columnms_modateejra = MyBase.Columns("ms_modateejra")
            Me.columnms_olaviat = MyBase.Columns("ms_olaviat")
            Me.columnms_address = MyBase.Columns("ms_address")
            Me.columnms_karfarma = MyBase.Columns("ms_karfarma")
            Me.columnms_paymani = MyBase.Columns("ms_paymani")
            Me.columnms_amani = MyBase.Columns("ms_amani")
            Me.columnms_garardadi = MyBase.Columns("ms_garardadi")
            Me.columnms_sayer = MyBase.Columns("ms_sayer")
            Me.columnms_moamalati = MyBase.Columns("ms_moamalati")
            Me.columnms_tamalok = MyBase.Columns("ms_tamalok")
            Me.columnms_ejrayi = MyBase.Columns("ms_ejrayi")
            Me.columnms_jadid = MyBase.Columns("ms_jadid")
            Me.columnms_nimasakhte = MyBase.Columns("ms_nimasakhte")
            Me.columnms_mostamer = MyBase.Columns("ms_mostamer")
            Me.columnmt_salshoro = MyBase.Columns("mt_salshoro")
            Me.columnmt_salpayan = MyBase.Columns("mt_salpayan")
            Me.columnmt_modateejra = MyBase.Columns("mt_modateejra")
            Me.columnmt_olaviat = MyBase.Columns("mt_olaviat")
            Me.columnmt_address = MyBase.Columns("mt_address")
            Me.columnmt_karfarma = MyBase.Columns("mt_karfarma")
            Me.columnmt_paymani = MyBase.Columns("mt_paymani")
            Me.columnmt_amani = MyBase.Columns("mt_amani")
            Me.columnmt_garardadi = MyBase.Columns("mt_garardadi")
            Me.columnmt_sayer = MyBase.Columns("mt_sayer")
            Me.columnmt_moamalati = MyBase.Columns("mt_moamalati")
            Me.columnmt_tamalok = MyBase.Columns("mt_tamalok")
            Me.columnmt_ejrayi = MyBase.Columns("mt_ejrayi")
            Me.columnmt_jadid = MyBase.Columns("mt_jadid")
            Me.columnmt_nimasakhte = MyBase.Columns("mt_nimasakhte")
            Me.columnmt_mostamer = MyBase.Columns("mt_mostamer")
            Me.columnp_mt_salshoro = MyBase.Columns("p_mt_salshoro")
            Me.columnp_mt_salpayan = MyBase.Columns("p_mt_salpayan")
            Me.columnp_mt_modateejra = MyBase.Columns("p_mt_modateejra")
            Me.columnp_mt_olaviat = MyBase.Columns("p_mt_olaviat")
            Me.columnp_mt_address = MyBase.Columns("p_mt_address")
            Me.columnp_mt_karfarma = MyBase.Columns("p_mt_karfarma")
            Me.columnp_mt_paymani = MyBase.Columns("p_mt_paymani")
            Me.columnp_mt_amani = MyBase.Columns("p_mt_amani")
            Me.columnp_mt_garardadi = MyBase.Columns("p_mt_garardadi")
            Me.columnp_mt_sayer = MyBase.Columns("p_mt_sayer")
            Me.columnp_mt_moamalati = MyBase.Columns("p_mt_moamalati")
            Me.columnp_mt_tamalok = MyBase.Columns("p_mt_tamalok")
            Me.columnp_mt_ejrayi = MyBase.Columns("p_mt_ejrayi")
            Me.columnp_mt_jadid = MyBase.Columns("p_mt_jadid")
            Me.columnp_mt_nimasakhte = MyBase.Columns("p_mt_nimasakhte")
            Me.columnp_mt_mostamer = MyBase.Columns("p_mt_mostamer")
            Me.columnflag = MyBase.Columns("flag")
            Me.columnpi_sabt = MyBase.Columns("pi_sabt")
            Me.columnms_sabt = MyBase.Columns("ms_sabt")
            Me.columnmt_sabt = MyBase.Columns("mt_sabt")
            Me.columnp_mt_sabt = MyBase.Columns("p_mt_sabt")
            Me.columnflag_mosavab = MyBase.Columns("flag_mosavab")
            Me.columnflag_p_motamem = MyBase.Columns("flag_p_motamem")
            Me.columnflag_motamem = MyBase.Columns("flag_motamem")
            Me.columnDateSabt = MyBase.Columns("DateSabt")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
            Me.columncode_g = New Global.System.Data.DataColumn("code_g", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_g)
            Me.columncode_k = New Global.System.Data.DataColumn("code_k", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_k)
            Me.columncode_m = New Global.System.Data.DataColumn("code_m", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m)
            Me.columncode_t = New Global.System.Data.DataColumn("code_t", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t)
            Me.columncode_t2 = New Global.System.Data.DataColumn("code_t2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2)
            Me.columncode_a = New Global.System.Data.DataColumn("code_a", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_a)
            Me.columncode_sh = New Global.System.Data.DataColumn("code_sh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_sh)
            Me.columncode_b = New Global.System.Data.DataColumn("code_b", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_b)
            Me.columncode_da = New Global.System.Data.DataColumn("code_da", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_da)
            Me.columncode_dy = New Global.System.Data.DataColumn("code_dy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_dy)
            Me.columnpi_salshoro = New Global.System.Data.DataColumn("pi_salshoro", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_salshoro)
            Me.columnpi_salpayan = New Global.System.Data.DataColumn("pi_salpayan", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_salpayan)
            Me.columnpi_modateejra = New Global.System.Data.DataColumn("pi_modateejra", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_modateejra)
            Me.columnpi_olaviat = New Global.System.Data.DataColumn("pi_olaviat", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_olaviat)
            Me.columnpi_address = New Global.System.Data.DataColumn("pi_address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_address)
            Me.columnpi_karfarma = New Global.System.Data.DataColumn("pi_karfarma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_karfarma)
            Me.columnpi_paymani = New Global.System.Data.DataColumn("pi_paymani", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_paymani)
            Me.columnpi_amani = New Global.System.Data.DataColumn("pi_amani", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_amani)
            Me.columnpi_garardadi = New Global.System.Data.DataColumn("pi_garardadi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_garardadi)
            Me.columnpi_sayer = New Global.System.Data.DataColumn("pi_sayer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_sayer)
            Me.columnpi_moamalati = New Global.System.Data.DataColumn("pi_moamalati", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_moamalati)
            Me.columnpi_tamalok = New Global.System.Data.DataColumn("pi_tamalok", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_tamalok)
            Me.columnpi_ejrayi = New Global.System.Data.DataColumn("pi_ejrayi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_ejrayi)
            Me.columnpi_jadid = New Global.System.Data.DataColumn("pi_jadid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_jadid)
            Me.columnpi_nimasakhte = New Global.System.Data.DataColumn("pi_nimasakhte", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_nimasakhte)
            Me.columnpi_mostamer = New Global.System.Data.DataColumn("pi_mostamer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_mostamer)
            Me.columnms_salshoro = New Global.System.Data.DataColumn("ms_salshoro", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_salshoro)
            Me.columnms_salpayan = New Global.System.Data.DataColumn("ms_salpayan", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_salpayan)
            Me.columnms_modateejra = New Global.System.Data.DataColumn("ms_modateejra", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_modateejra)
            Me.columnms_olaviat = New Global.System.Data.DataColumn("ms_olaviat", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_olaviat)
            Me.columnms_address = New Global.System.Data.DataColumn("ms_address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_address)
            Me.columnms_karfarma = New Global.System.Data.DataColumn("ms_karfarma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_karfarma)
            Me.columnms_paymani = New Global.System.Data.DataColumn("ms_paymani", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_paymani)
            Me.columnms_amani = New Global.System.Data.DataColumn("ms_amani", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_amani)
            Me.columnms_garardadi = New Global.System.Data.DataColumn("ms_garardadi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_garardadi)
            Me.columnms_sayer = New Global.System.Data.DataColumn("ms_sayer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_sayer)
            Me.columnms_moamalati = New Global.System.Data.DataColumn("ms_moamalati", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_moamalati)
            Me.columnms_tamalok = New Global.System.Data.DataColumn("ms_tamalok", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_tamalok)
            Me.columnms_ejrayi = New Global.System.Data.DataColumn("ms_ejrayi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_ejrayi)
            Me.columnms_jadid = New Global.System.Data.DataColumn("ms_jadid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_jadid)
            Me.columnms_nimasakhte = New Global.System.Data.DataColumn("ms_nimasakhte", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_nimasakhte)
            Me.columnms_mostamer = New Global.System.Data.DataColumn("ms_mostamer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_mostamer)
            Me.columnmt_salshoro = New Global.System.Data.DataColumn("mt_salshoro", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_salshoro)
            Me.columnmt_salpayan = New Global.System.Data.DataColumn("mt_salpayan", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_salpayan)
            Me.columnmt_modateejra = New Global.System.Data.DataColumn("mt_modateejra", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_modateejra)
            Me.columnmt_olaviat = New Global.System.Data.DataColumn("mt_olaviat", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_olaviat)
            Me.columnmt_address = New Global.System.Data.DataColumn("mt_address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_address)
            Me.columnmt_karfarma = New Global.System.Data.DataColumn("mt_karfarma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_karfarma)
            Me.columnmt_paymani = New Global.System.Data.DataColumn("mt_paymani", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_paymani)
            Me.columnmt_amani = New Global.System.Data.DataColumn("mt_amani", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_amani)
            Me.columnmt_garardadi = New Global.System.Data.DataColumn("mt_garardadi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_garardadi)
            Me.columnmt_sayer = New Global.System.Data.DataColumn("mt_sayer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_sayer)
            Me.columnmt_moamalati = New Global.System.Data.DataColumn("mt_moamalati", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_moamalati)
            Me.columnmt_tamalok = New Global.System.Data.DataColumn("mt_tamalok", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_tamalok)
            Me.columnmt_ejrayi = New Global.System.Data.DataColumn("mt_ejrayi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_ejrayi)
            Me.columnmt_jadid = New Global.System.Data.DataColumn("mt_jadid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_jadid)
            Me.columnmt_nimasakhte = New Global.System.Data.DataColumn("mt_nimasakhte", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_nimasakhte)
            Me.columnmt_mostamer = New Global.System.Data.DataColumn("mt_mostamer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_mostamer)
            Me.columnp_mt_salshoro = New Global.System.Data.DataColumn("p_mt_salshoro", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_salshoro)
            Me.columnp_mt_salpayan = New Global.System.Data.DataColumn("p_mt_salpayan", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_salpayan)
            Me.columnp_mt_modateejra = New Global.System.Data.DataColumn("p_mt_modateejra", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_modateejra)
            Me.columnp_mt_olaviat = New Global.System.Data.DataColumn("p_mt_olaviat", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_olaviat)
            Me.columnp_mt_address = New Global.System.Data.DataColumn("p_mt_address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_address)
            Me.columnp_mt_karfarma = New Global.System.Data.DataColumn("p_mt_karfarma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_karfarma)
            Me.columnp_mt_paymani = New Global.System.Data.DataColumn("p_mt_paymani", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_paymani)
            Me.columnp_mt_amani = New Global.System.Data.DataColumn("p_mt_amani", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_amani)
            Me.columnp_mt_garardadi = New Global.System.Data.DataColumn("p_mt_garardadi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_garardadi)
            Me.columnp_mt_sayer = New Global.System.Data.DataColumn("p_mt_sayer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_sayer)
            Me.columnp_mt_moamalati = New Global.System.Data.DataColumn("p_mt_moamalati", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_moamalati)
            Me.columnp_mt_tamalok = New Global.System.Data.DataColumn("p_mt_tamalok", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_tamalok)
            Me.columnp_mt_ejrayi = New Global.System.Data.DataColumn("p_mt_ejrayi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_ejrayi)
            Me.columnp_mt_jadid = New Global.System.Data.DataColumn("p_mt_jadid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_jadid)
            Me.columnp_mt_nimasakhte = New Global.System.Data.DataColumn("p_mt_nimasakhte", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_nimasakhte)
            Me.columnp_mt_mostamer = New Global.System.Data.DataColumn("p_mt_mostamer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_mostamer)
            Me.columnflag = New Global.System.Data.DataColumn("flag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnflag)
            Me.columnpi_sabt = New Global.System.Data.DataColumn("pi_sabt", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_sabt)
            Me.columnms_sabt = New Global.System.Data.DataColumn("ms_sabt", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_sabt)
            Me.columnmt_sabt = New Global.System.Data.DataColumn("mt_sabt", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_sabt)
            Me.columnp_mt_sabt = New Global.System.Data.DataColumn("p_mt_sabt", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_sabt)
            Me.columnflag_mosavab = New Global.System.Data.DataColumn("flag_mosavab", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnflag_mosavab)
            Me.columnflag_p_motamem = New Global.System.Data.DataColumn("flag_p_motamem", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnflag_p_motamem)
            Me.columnflag_motamem = New Global.System.Data.DataColumn("flag_motamem", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnflag_motamem)
            Me.columnDateSabt = New Global.System.Data.DataColumn("DateSabt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSabt)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint11", New Global.System.Data.DataColumn() {Me.columnsalmali, Me.columncode_g, Me.columncode_k, Me.columncode_m, Me.columncode_t, Me.columncode_t2, Me.columncode_a, Me.columncode_sh, Me.columncode_b, Me.columncode_da, Me.columncode_dy}, false))
            Me.columnsalmali.AllowDBNull = false
            Me.columncode_g.AllowDBNull = false
            Me.columncode_k.AllowDBNull = false
            Me.columncode_m.AllowDBNull = false
            Me.columncode_t.AllowDBNull = false
            Me.columncode_t2.AllowDBNull = false
            Me.columncode_a.AllowDBNull = false
            Me.columncode_a.MaxLength = 10
            Me.columncode_sh.AllowDBNull = false
            Me.columncode_sh.MaxLength = 10
            Me.columncode_b.AllowDBNull = false
            Me.columncode_b.MaxLength = 10
            Me.columncode_da.AllowDBNull = false
            Me.columncode_da.MaxLength = 10
            Me.columncode_dy.AllowDBNull = false
            Me.columncode_dy.MaxLength = 10
            Me.columnpi_salpayan.AllowDBNull = false
            Me.columnpi_address.MaxLength = 150
            Me.columnpi_karfarma.MaxLength = 100
            Me.columnms_address.MaxLength = 150
            Me.columnms_karfarma.MaxLength = 100
            Me.columnmt_address.MaxLength = 150
            Me.columnmt_karfarma.MaxLength = 100
            Me.columnp_mt_address.MaxLength = 150
            Me.columnp_mt_karfarma.MaxLength = 100
            Me.columnDateSabt.AllowDBNull = false
            Me.columnDateSabt.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newbudje_pishnahadi_hazineomraniRow() As budje_pishnahadi_hazineomraniRow
            Return CType(Me.NewRow,budje_pishnahadi_hazineomraniRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New budje_pishnahadi_hazineomraniRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(budje_pishnahadi_hazineomraniRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.budje_pishnahadi_hazineomraniRowChangedEvent) Is Nothing) Then
                RaiseEvent budje_pishnahadi_hazineomraniRowChanged(Me, New budje_pishnahadi_hazineomraniRowChangeEvent(CType(e.Row,budje_pishnahadi_hazineomraniRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.budje_pishnahadi_hazineomraniRowChangingEvent) Is Nothing) Then
                RaiseEvent budje_pishnahadi_hazineomraniRowChanging(Me, New budje_pishnahadi_hazineomraniRowChangeEvent(CType(e.Row,budje_pishnahadi_hazineomraniRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
