Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sanadDataTable
        Inherits Global.System.Data.TypedTableBase(Of sanadRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodeHKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodeHK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As sanadRow
            Get
                Return CType(Me.Rows(index),sanadRow)
            End Get
        End Property
        
        Public Event sanadRowChanging As sanadRowChangeEventHandler
        
        Public Event sanadRowChanged As sanadRowChangeEventHandler
        
        Public Event sanadRowDeleting As sanadRowChangeEventHandler
        
        Public Event sanadRowDeleted As sanadRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddsanadRow(ByVal row As sanadRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddsanadRow( _
                    ByVal salmali As Integer,  _
                    ByVal code_s As Integer,  _
                    ByVal date_s As String,  _
                    ByVal sharh As String,  _
                    ByVal taraz As Boolean,  _
                    ByVal sabt_m As Boolean,  _
                    ByVal sabt_g As Boolean,  _
                    ByVal sum_bad As Decimal,  _
                    ByVal sum_bas As Decimal,  _
                    ByVal ekhtalaf As Decimal,  _
                    ByVal r As Integer,  _
                    ByVal code_h As String,  _
                    ByVal code_g As Integer,  _
                    ByVal code_k As Integer,  _
                    ByVal code_m As Integer,  _
                    ByVal code_t As Integer,  _
                    ByVal code_mh As Integer,  _
                    ByVal sharh_articl As String,  _
                    ByVal mab_bad As Decimal,  _
                    ByVal mab_bas As Decimal,  _
                    ByVal name_m As String,  _
                    ByVal name_ma As String,  _
                    ByVal id As String,  _
                    ByVal noe As Integer,  _
                    ByVal noe_bad_bas As Integer,  _
                    ByVal code_h_m As String,  _
                    ByVal name_h_m As String,  _
                    ByVal code_sal As Integer,  _
                    ByVal sh_atf As Integer,  _
                    ByVal noe_atf As String,  _
                    ByVal shomare As Decimal,  _
                    ByVal dae_ch As String,  _
                    ByVal code_hd As String,  _
                    ByVal code_gd As Integer,  _
                    ByVal code_kd As Integer,  _
                    ByVal code_md As Integer,  _
                    ByVal code_td As Integer,  _
                    ByVal vagh As String,  _
                    ByVal code_a As String,  _
                    ByVal code_sh As String,  _
                    ByVal code_b As String,  _
                    ByVal code_da As String,  _
                    ByVal code_dy As String,  _
                    ByVal chek As Boolean,  _
                    ByVal sh_fish As String,  _
                    ByVal code_t2 As Integer,  _
                    ByVal code_goroh As Integer,  _
                    ByVal code_zirgoroh As Integer,  _
                    ByVal name_vabaste As String,  _
                    ByVal DataColumn1 As String,  _
                    ByVal bada As Double,  _
                    ByVal basa As Double,  _
                    ByVal CodeHK As String) As sanadRow
            Dim rowsanadRow As sanadRow = CType(Me.NewRow,sanadRow)
            Dim columnValuesArray() As Object = New Object() {salmali, code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, name_m, name_ma, id, noe, noe_bad_bas, code_h_m, name_h_m, code_sal, sh_atf, noe_atf, shomare, dae_ch, code_hd, code_gd, code_kd, code_md, code_td, vagh, code_a, code_sh, code_b, code_da, code_dy, chek, sh_fish, code_t2, code_goroh, code_zirgoroh, name_vabaste, DataColumn1, bada, basa, CodeHK}
            rowsanadRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowsanadRow)
            Return rowsanadRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddsanadRow( _
                    ByVal salmali As Integer,  _
                    ByVal code_s As Integer,  _
                    ByVal date_s As String,  _
                    ByVal sharh As String,  _
                    ByVal taraz As Boolean,  _
                    ByVal sabt_m As Boolean,  _
                    ByVal sabt_g As Boolean,  _
                    ByVal sum_bad As Decimal,  _
                    ByVal sum_bas As Decimal,  _
                    ByVal ekhtalaf As Decimal,  _
                    ByVal r As Integer,  _
                    ByVal code_h As String,  _
                    ByVal code_g As Integer,  _
                    ByVal code_k As Integer,  _
                    ByVal code_m As Integer,  _
                    ByVal code_t As Integer,  _
                    ByVal code_mh As Integer,  _
                    ByVal sharh_articl As String,  _
                    ByVal mab_bad As Decimal,  _
                    ByVal mab_bas As Decimal,  _
                    ByVal name_m As String,  _
                    ByVal name_ma As String,  _
                    ByVal id As String,  _
                    ByVal noe As Integer,  _
                    ByVal noe_bad_bas As Integer,  _
                    ByVal code_h_m As String,  _
                    ByVal name_h_m As String,  _
                    ByVal code_sal As Integer,  _
                    ByVal sh_atf As Integer,  _
                    ByVal noe_atf As String,  _
                    ByVal shomare As Decimal,  _
                    ByVal dae_ch As String,  _
                    ByVal code_hd As String,  _
                    ByVal code_gd As Integer,  _
                    ByVal code_kd As Integer,  _
                    ByVal code_md As Integer,  _
                    ByVal code_td As Integer,  _
                    ByVal vagh As String,  _
                    ByVal code_a As String,  _
                    ByVal code_sh As String,  _
                    ByVal code_b As String,  _
                    ByVal code_da As String,  _
                    ByVal code_dy As String,  _
                    ByVal chek As Boolean,  _
                    ByVal sh_fish As String,  _
                    ByVal code_t2 As Integer,  _
                    ByVal code_goroh As Integer,  _
                    ByVal code_zirgoroh As Integer,  _
                    ByVal name_vabaste As String,  _
                    ByVal DataColumn1 As String,  _
                    ByVal basa As Double,  _
                    ByVal CodeHK As String) As sanadRow
            Dim rowsanadRow As sanadRow = CType(Me.NewRow,sanadRow)
            Dim columnValuesArray() As Object = New Object() {salmali, code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, name_m, name_ma, id, noe, noe_bad_bas, code_h_m, name_h_m, code_sal, sh_atf, noe_atf, shomare, dae_ch, code_hd, code_gd, code_kd, code_md, code_td, vagh, code_a, code_sh, code_b, code_da, code_dy, chek, sh_fish, code_t2, code_goroh, code_zirgoroh, name_vabaste, DataColumn1, Nothing, basa, CodeHK}
            rowsanadRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowsanadRow)
            Return rowsanadRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As sanadDataTable = CType(MyBase.Clone,sanadDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New sanadDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnsalmali = MyBase.Columns("salmali")
            Me.columncode_s = MyBase.Columns("code_s")
            Me.columndate_s = MyBase.Columns("date_s")
            Me.columnsharh = MyBase.Columns("sharh")
            Me.columntaraz = MyBase.Columns("taraz")
            Me.columnsabt_m = MyBase.Columns("sabt_m")
            Me.columnsabt_g = MyBase.Columns("sabt_g")
            Me.columnsum_bad = MyBase.Columns("sum_bad")
            Me.columnsum_bas = MyBase.Columns("sum_bas")
            Me.columnekhtalaf = MyBase.Columns("ekhtalaf")
            Me.columnr = MyBase.Columns("r")
            Me.columncode_h = MyBase.Columns("code_h")
            Me.columncode_g = MyBase.Columns("code_g")
            Me.columncode_k = MyBase.Columns("code_k")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columncode_t = MyBase.Columns("code_t")
            Me.columncode_mh = MyBase.Columns("code_mh")
            Me.columnsharh_articl = MyBase.Columns("sharh_articl")
            Me.columnmab_bad = MyBase.Columns("mab_bad")
            Me.columnmab_bas = MyBase.Columns("mab_bas")
            Me.columnname_m = MyBase.Columns("name_m")
            Me.columnname_ma = MyBase.Columns("name_ma")
            Me.columnid = MyBase.Columns("id")
            Me.columnnoe = MyBase.Columns("noe")
            Me.columnnoe_bad_bas = MyBase.Columns("noe_bad_bas")
            Me.columncode_h_m = MyBase.Columns("code_h_m")
            Me.columnname_h_m = MyBase.Columns("name_h_m")
            Me.columncode_sal = MyBase.Columns("code_sal")
            Me.columnsh_atf = MyBase.Columns("sh_atf")
            Me.columnnoe_atf = MyBase.Columns("noe_atf")
            Me.columnshomare = MyBase.Columns("shomare")
            Me.columndae_ch = MyBase.Columns("dae_ch")
            Me.columncode_hd = MyBase.Columns("code_hd")
            Me.columncode_gd = MyBase.Columns("code_gd")
            Me.columncode_kd = MyBase.Columns("code_kd")
            Me.columncode_md = MyBase.Columns("code_md")
            Me.columncode_td = MyBase.Columns("code_td")
            Me.columnvagh = MyBase.Columns("vagh")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columnchek = MyBase.Columns("chek")
            Me.columnsh_fish = MyBase.Columns("sh_fish")
            Me.columncode_t2 = MyBase.Columns("code_t2")
            Me.columncode_goroh = MyBase.Columns("code_goroh")
            Me.columncode_zirgoroh = MyBase.Columns("code_zirgoroh")
            Me.columnname_vabaste = MyBase.Columns("name_vabaste")
            Me.columnDataColumn1 = MyBase.Columns("DataColumn1")
            Me.columnbada = MyBase.Columns("bada")
            Me.columnbasa = MyBase.Columns("basa")
            Me.columnCodeHK = MyBase.Columns("CodeHK")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
            Me.columncode_s = New Global.System.Data.DataColumn("code_s", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_s)
            Me.columndate_s = New Global.System.Data.DataColumn("date_s", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_s)
            Me.columnsharh = New Global.System.Data.DataColumn("sharh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsharh)
            Me.columntaraz = New Global.System.Data.DataColumn("taraz", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntaraz)
            Me.columnsabt_m = New Global.System.Data.DataColumn("sabt_m", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsabt_m)
            Me.columnsabt_g = New Global.System.Data.DataColumn("sabt_g", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsabt_g)
            Me.columnsum_bad = New Global.System.Data.DataColumn("sum_bad", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsum_bad)
            Me.columnsum_bas = New Global.System.Data.DataColumn("sum_bas", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsum_bas)
            Me.columnekhtalaf = New Global.System.Data.DataColumn("ekhtalaf", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnekhtalaf)
            Me.columnr = New Global.System.Data.DataColumn("r", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnr)
            Me.columncode_h = New Global.System.Data.DataColumn("code_h", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h)
            Me.columncode_g = New Global.System.Data.DataColumn("code_g", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_g)
            Me.columncode_k = New Global.System.Data.DataColumn("code_k", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_k)
            Me.columncode_m = New Global.System.Data.DataColumn("code_m", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m)
            Me.columncode_t = New Global.System.Data.DataColumn("code_t", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t)
            Me.columncode_mh = New Global.System.Data.DataColumn("code_mh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_mh)
            Me.columnsharh_articl = New Global.System.Data.DataColumn("sharh_articl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsharh_articl)
            Me.columnmab_bad = New Global.System.Data.DataColumn("mab_bad", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_bad)
            Me.columnmab_bas = New Global.System.Data.DataColumn("mab_bas", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_bas)
            Me.columnname_m = New Global.System.Data.DataColumn("name_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_m)
            Me.columnname_ma = New Global.System.Data.DataColumn("name_ma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_ma)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnnoe = New Global.System.Data.DataColumn("noe", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoe)
            Me.columnnoe_bad_bas = New Global.System.Data.DataColumn("noe_bad_bas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoe_bad_bas)
            Me.columncode_h_m = New Global.System.Data.DataColumn("code_h_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h_m)
            Me.columnname_h_m = New Global.System.Data.DataColumn("name_h_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_h_m)
            Me.columncode_sal = New Global.System.Data.DataColumn("code_sal", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_sal)
            Me.columnsh_atf = New Global.System.Data.DataColumn("sh_atf", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsh_atf)
            Me.columnnoe_atf = New Global.System.Data.DataColumn("noe_atf", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoe_atf)
            Me.columnshomare = New Global.System.Data.DataColumn("shomare", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshomare)
            Me.columndae_ch = New Global.System.Data.DataColumn("dae_ch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndae_ch)
            Me.columncode_hd = New Global.System.Data.DataColumn("code_hd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hd)
            Me.columncode_gd = New Global.System.Data.DataColumn("code_gd", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_gd)
            Me.columncode_kd = New Global.System.Data.DataColumn("code_kd", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_kd)
            Me.columncode_md = New Global.System.Data.DataColumn("code_md", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_md)
            Me.columncode_td = New Global.System.Data.DataColumn("code_td", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_td)
            Me.columnvagh = New Global.System.Data.DataColumn("vagh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvagh)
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
            Me.columnchek = New Global.System.Data.DataColumn("chek", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchek)
            Me.columnsh_fish = New Global.System.Data.DataColumn("sh_fish", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsh_fish)
            Me.columncode_t2 = New Global.System.Data.DataColumn("code_t2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2)
            Me.columncode_goroh = New Global.System.Data.DataColumn("code_goroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_goroh)
            Me.columncode_zirgoroh = New Global.System.Data.DataColumn("code_zirgoroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_zirgoroh)
            Me.columnname_vabaste = New Global.System.Data.DataColumn("name_vabaste", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_vabaste)
            Me.columnDataColumn1 = New Global.System.Data.DataColumn("DataColumn1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn1)
            Me.columnbada = New Global.System.Data.DataColumn("bada", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbada)
            Me.columnbasa = New Global.System.Data.DataColumn("basa", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbasa)
            Me.columnCodeHK = New Global.System.Data.DataColumn("CodeHK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodeHK)
            Me.columnsalmali.AllowDBNull = false
            Me.columncode_s.AllowDBNull = false
            Me.columndate_s.MaxLength = 10
            Me.columnsharh.MaxLength = 500
            Me.columncode_h.MaxLength = 20
            Me.columnsharh_articl.MaxLength = 500
            Me.columnname_m.MaxLength = 250
            Me.columnname_ma.MaxLength = 100
            Me.columnid.MaxLength = 1
            Me.columnnoe.ReadOnly = true
            Me.columnnoe_bad_bas.ReadOnly = true
            Me.columncode_h_m.ReadOnly = true
            Me.columncode_h_m.MaxLength = 45
            Me.columnname_h_m.ReadOnly = true
            Me.columnname_h_m.MaxLength = 250
            Me.columnnoe_atf.ReadOnly = true
            Me.columnnoe_atf.MaxLength = 20
            Me.columndae_ch.MaxLength = 10
            Me.columncode_hd.MaxLength = 20
            Me.columnvagh.MaxLength = 150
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
            Me.columnsh_fish.MaxLength = 50
            Me.columnname_vabaste.MaxLength = 150
            Me.columnbada.ReadOnly = true
            Me.columnbasa.DefaultValue = CType(0,Double)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewsanadRow() As sanadRow
            Return CType(Me.NewRow,sanadRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New sanadRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(sanadRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitExpressions()
            Me.badaColumn.Expression = "0"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent sanadRowChanged(Me, New sanadRowChangeEvent(CType(e.Row,sanadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent sanadRowChanging(Me, New sanadRowChangeEvent(CType(e.Row,sanadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent sanadRowDeleted(Me, New sanadRowChangeEvent(CType(e.Row,sanadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent sanadRowDeleting(Me, New sanadRowChangeEvent(CType(e.Row,sanadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovesanadRow(ByVal row As sanadRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DataSetSanad = New DataSetSanad
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "sanadDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub sanadDataTable_sanadRowChanging(ByVal sender As Global.System.Object, ByVal e As sanadRowChangeEvent) Handles Me.sanadRowChanging
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class kol_hasabDataTable
        Inherits Global.System.Data.TypedTableBase(Of kol_hasabRow)
        
        Private columnsalmali As Global.System.Data.DataColumn
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columncode_k As Global.System.Data.DataColumn
        
        Private columnname_k As Global.System.Data.DataColumn
        
        Private columnmahiat_h As Global.System.Data.DataColumn
        
        Private columncode_h As Global.System.Data.DataColumn
        
        Private columnsharh As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columnDateSabt As Global.System.Data.DataColumn
        
        Private columnErsal As Global.System.Data.DataColumn
        
        Private columnSagf As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "kol_hasab"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
