Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetSoratRiz
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SoratAglam2DataTable
        Inherits Global.System.Data.TypedTableBase(Of SoratAglam2Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_h_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_h_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property name_h_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_h_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_aColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_a
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_shColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_sh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_b
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_daColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_da
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_dyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_dy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_gorohColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_goroh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_zirgorohColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_zirgoroh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property tadadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntadad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property NameKalaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNameKala
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property VahedKalaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVahedKala
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_hpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_hp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_gPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_gP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_kPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_kP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_mPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_mP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_tPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_tP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_t2PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t2P
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property date_sColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_s
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property code_ssanadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_ssanad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property EntekhabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntekhab
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property RSanadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRSanad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Browsable(false)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SoratAglam2Row
            Get
                Return CType(Me.Rows(index),SoratAglam2Row)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Sub AddSoratAglam2Row(ByVal row As SoratAglam2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Function AddSoratAglam2Row( _
                    ByVal salmali As Integer,  _
                    ByVal code_s As Integer,  _
                    ByVal r As Integer,  _
                    ByVal code_h As String,  _
                    ByVal code_g As Integer,  _
                    ByVal code_k As Integer,  _
                    ByVal code_m As Integer,  _
                    ByVal code_t As Integer,  _
                    ByVal code_mh As String,  _
                    ByVal sharh_articl As String,  _
                    ByVal mab_bad As Decimal,  _
                    ByVal code_h_m As String,  _
                    ByVal name_h_m As String,  _
                    ByVal code_a As String,  _
                    ByVal code_sh As String,  _
                    ByVal code_b As String,  _
                    ByVal code_da As String,  _
                    ByVal code_dy As String,  _
                    ByVal code_t2 As Integer,  _
                    ByVal code_goroh As Integer,  _
                    ByVal code_zirgoroh As Integer,  _
                    ByVal tadad As Decimal,  _
                    ByVal NameKala As String,  _
                    ByVal VahedKala As String,  _
                    ByVal code_hp As String,  _
                    ByVal code_gP As Integer,  _
                    ByVal code_kP As Integer,  _
                    ByVal code_mP As Integer,  _
                    ByVal code_tP As Integer,  _
                    ByVal code_t2P As Integer,  _
                    ByVal date_s As String,  _
                    ByVal code_ssanad As Integer,  _
                    ByVal Entekhab As Boolean,  _
                    ByVal RSanad As Integer) As SoratAglam2Row
            Dim rowSoratAglam2Row As SoratAglam2Row = CType(Me.NewRow,SoratAglam2Row)
            Dim columnValuesArray() As Object = New Object() {salmali, code_s, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, code_h_m, name_h_m, code_a, code_sh, code_b, code_da, code_dy, code_t2, code_goroh, code_zirgoroh, tadad, NameKala, VahedKala, code_hp, code_gP, code_kP, code_mP, code_tP, code_t2P, date_s, code_ssanad, Entekhab, RSanad}
            rowSoratAglam2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowSoratAglam2Row)
            Return rowSoratAglam2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SoratAglam2DataTable = CType(MyBase.Clone,SoratAglam2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SoratAglam2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub InitVars()
            Me.columnsalmali = MyBase.Columns("salmali")
            Me.columncode_s = MyBase.Columns("code_s")
            Me.columnr = MyBase.Columns("r")
            Me.columncode_h = MyBase.Columns("code_h")
            Me.columncode_g = MyBase.Columns("code_g")
            Me.columncode_k = MyBase.Columns("code_k")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columncode_t = MyBase.Columns("code_t")
            Me.columncode_mh = MyBase.Columns("code_mh")
            Me.columnsharh_articl = MyBase.Columns("sharh_articl")
            Me.columnmab_bad = MyBase.Columns("mab_bad")
            Me.columncode_h_m = MyBase.Columns("code_h_m")
            Me.columnname_h_m = MyBase.Columns("name_h_m")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columncode_t2 = MyBase.Columns("code_t2")
            Me.columncode_goroh = MyBase.Columns("code_goroh")
            Me.columncode_zirgoroh = MyBase.Columns("code_zirgoroh")
            Me.columntadad = MyBase.Columns("tadad")
            Me.columnNameKala = MyBase.Columns("NameKala")
            Me.columnVahedKala = MyBase.Columns("VahedKala")
            Me.columncode_hp = MyBase.Columns("code_hp")
            Me.columncode_gP = MyBase.Columns("code_gP")
            Me.columncode_kP = MyBase.Columns("code_kP")
            Me.columncode_mP = MyBase.Columns("code_mP")
            Me.columncode_tP = MyBase.Columns("code_tP")
            Me.columncode_t2P = MyBase.Columns("code_t2P")
            Me.columndate_s = MyBase.Columns("date_s")
            Me.columncode_ssanad = MyBase.Columns("code_ssanad")
            Me.columnEntekhab = MyBase.Columns("Entekhab")
            Me.columnRSanad = MyBase.Columns("RSanad")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitClass()
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
            Me.columncode_s = New Global.System.Data.DataColumn("code_s", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_s)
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
            Me.columncode_mh = New Global.System.Data.DataColumn("code_mh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_mh)
            Me.columnsharh_articl = New Global.System.Data.DataColumn("sharh_articl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsharh_articl)
            Me.columnmab_bad = New Global.System.Data.DataColumn("mab_bad", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_bad)
            Me.columncode_h_m = New Global.System.Data.DataColumn("code_h_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h_m)
            Me.columnname_h_m = New Global.System.Data.DataColumn("name_h_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_h_m)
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
            Me.columncode_t2 = New Global.System.Data.DataColumn("code_t2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2)
            Me.columncode_goroh = New Global.System.Data.DataColumn("code_goroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_goroh)
            Me.columncode_zirgoroh = New Global.System.Data.DataColumn("code_zirgoroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_zirgoroh)
            Me.columntadad = New Global.System.Data.DataColumn("tadad", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntadad)
            Me.columnNameKala = New Global.System.Data.DataColumn("NameKala", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNameKala)
            Me.columnVahedKala = New Global.System.Data.DataColumn("VahedKala", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVahedKala)
            Me.columncode_hp = New Global.System.Data.DataColumn("code_hp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hp)
            Me.columncode_gP = New Global.System.Data.DataColumn("code_gP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_gP)
            Me.columncode_kP = New Global.System.Data.DataColumn("code_kP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_kP)
            Me.columncode_mP = New Global.System.Data.DataColumn("code_mP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_mP)
            Me.columncode_tP = New Global.System.Data.DataColumn("code_tP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_tP)
            Me.columncode_t2P = New Global.System.Data.DataColumn("code_t2P", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2P)
            Me.columndate_s = New Global.System.Data.DataColumn("date_s", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_s)
            Me.columncode_ssanad = New Global.System.Data.DataColumn("code_ssanad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_ssanad)
            Me.columnEntekhab = New Global.System.Data.DataColumn("Entekhab", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntekhab)
            Me.columnRSanad = New Global.System.Data.DataColumn("RSanad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSanad)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint11", New Global.System.Data.DataColumn() {Me.columnsalmali, Me.columncode_s, Me.columnr, Me.columncode_a, Me.columncode_sh, Me.columncode_b, Me.columncode_da, Me.columncode_dy}, false))
            Me.columnsalmali.AllowDBNull = false
            Me.columncode_s.AllowDBNull = false
            Me.columnr.AllowDBNull = false
            Me.columncode_h.MaxLength = 20
            Me.columncode_mh.MaxLength = 50
            Me.columnsharh_articl.MaxLength = 500
            Me.columncode_h_m.MaxLength = 20
            Me.columnname_h_m.MaxLength = 100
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
            Me.columntadad.AllowDBNull = false
            Me.columnNameKala.AllowDBNull = false
            Me.columnNameKala.MaxLength = 200
            Me.columnVahedKala.AllowDBNull = false
            Me.columnVahedKala.MaxLength = 200
            Me.columncode_hp.AllowDBNull = false
            Me.columncode_hp.MaxLength = 50
            Me.columncode_gP.AllowDBNull = false
            Me.columncode_kP.AllowDBNull = false
            Me.columncode_mP.AllowDBNull = false
            Me.columncode_tP.AllowDBNull = false
            Me.columncode_t2P.AllowDBNull = false
            Me.columndate_s.AllowDBNull = false
            Me.columndate_s.MaxLength = 10
            Me.columncode_ssanad.AllowDBNull = false
            Me.columnEntekhab.AllowDBNull = false
            Me.columnRSanad.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function NewSoratAglam2Row() As SoratAglam2Row
            Return CType(Me.NewRow,SoratAglam2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SoratAglam2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SoratAglam2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SoratAglam2RowChanged(Me, New SoratAglam2RowChangeEvent(CType(e.Row,SoratAglam2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SoratAglam2RowChanging(Me, New SoratAglam2RowChangeEvent(CType(e.Row,SoratAglam2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SoratAglam2RowDeleted(Me, New SoratAglam2RowChangeEvent(CType(e.Row,SoratAglam2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SoratAglam2RowDeleting(Me, New SoratAglam2RowChangeEvent(CType(e.Row,SoratAglam2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub RemoveSoratAglam2Row(ByVal row As SoratAglam2Row)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
