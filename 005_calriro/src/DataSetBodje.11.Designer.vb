Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tafrig_bodje_10DataTable
        Inherits Global.System.Data.TypedTableBase(Of tafrig_bodje_10Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tafrig_bodje_10Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tafrig_bodje_10RowChangedEvent) Is Nothing) Then
                RaiseEvent tafrig_bodje_10RowChanged(Me, New tafrig_bodje_10RowChangeEvent(CType(e.Row,tafrig_bodje_10Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tafrig_bodje_10RowChangingEvent) Is Nothing) Then
                RaiseEvent tafrig_bodje_10RowChanging(Me, New tafrig_bodje_10RowChangeEvent(CType(e.Row,tafrig_bodje_10Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tafrig_bodje_10RowDeletedEvent) Is Nothing) Then
                RaiseEvent tafrig_bodje_10RowDeleted(Me, New tafrig_bodje_10RowChangeEvent(CType(e.Row,tafrig_bodje_10Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tafrig_bodje_10RowDeletingEvent) Is Nothing) Then
                RaiseEvent tafrig_bodje_10RowDeleting(Me, New tafrig_bodje_10RowChangeEvent(CType(e.Row,tafrig_bodje_10Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removetafrig_bodje_10Row(ByVal row As tafrig_bodje_10Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetBodje = New DataSetBodje()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tafrig_bodje_10DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class sanad_kol2DataTable
        Inherits Global.System.Data.TypedTableBase(Of sanad_kol2Row)
        
        Private columnsalmali As Global.System.Data.DataColumn
        
        Private columncode_s As Global.System.Data.DataColumn
        
        Private columndate_s As Global.System.Data.DataColumn
        
        Private columnsharh As Global.System.Data.DataColumn
        
        Private columntaraz As Global.System.Data.DataColumn
        
        Private columnsabt_m As Global.System.Data.DataColumn
        
        Private columnsabt_g As Global.System.Data.DataColumn
        
        Private columnsum_bad As Global.System.Data.DataColumn
        
        Private columnsum_bas As Global.System.Data.DataColumn
        
        Private columnekhtalaf As Global.System.Data.DataColumn
        
        Private columnr As Global.System.Data.DataColumn
        
        Private columncode_h As Global.System.Data.DataColumn
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columncode_k As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_t As Global.System.Data.DataColumn
        
        Private columncode_mh As Global.System.Data.DataColumn
        
        Private columnsharh_articl As Global.System.Data.DataColumn
        
        Private columnmab_bad As Global.System.Data.DataColumn
        
        Private columnmab_bas As Global.System.Data.DataColumn
        
        Private columnname_m As Global.System.Data.DataColumn
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnnoe As Global.System.Data.DataColumn
        
        Private columnnoe_bad_bas As Global.System.Data.DataColumn
        
        Private columncode_h_m As Global.System.Data.DataColumn
        
        Private columnname_h_m As Global.System.Data.DataColumn
        
        Private columncode_sal As Global.System.Data.DataColumn
        
        Private columnsh_atf As Global.System.Data.DataColumn
        
        Private columnnoe_atf As Global.System.Data.DataColumn
        
        Private columncode_hk As Global.System.Data.DataColumn
        
        Private columnname_k As Global.System.Data.DataColumn
        
        Private columncode_hm As Global.System.Data.DataColumn
        
        Private columnname_mh As Global.System.Data.DataColumn
        
        Private columnname_t As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columnsh_fish As Global.System.Data.DataColumn
        
        Private columncode_t2 As Global.System.Data.DataColumn
        
        Private columncode_goroh As Global.System.Data.DataColumn
        
        Private columncode_zirgoroh As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "sanad_kol2"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property salmaliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsalmali
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_sColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_s
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_sColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_s
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sharhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsharh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tarazColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntaraz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sabt_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsabt_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sabt_gColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsabt_g
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sum_badColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsum_bad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sum_basColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsum_bas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ekhtalafColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnekhtalaf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_hColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_h
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_gColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_g
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_kColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_k
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_tColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_mhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_mh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sharh_articlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsharh_articl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_badColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_bad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_basColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_bas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property noeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property noe_bad_basColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoe_bad_bas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_h_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_h_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_h_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_h_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_salColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_sal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sh_atfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsh_atf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property noe_atfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoe_atf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_hkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_hk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_kColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_k
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_hmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_hm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_mhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_mh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_tColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_t
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_aColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_a
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_shColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_sh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_b
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_daColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_da
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_dyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_dy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sh_fishColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsh_fish
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_gorohColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_goroh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_zirgorohColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_zirgoroh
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As sanad_kol2Row
            Get
                Return CType(Me.Rows(index),sanad_kol2Row)
            End Get
        End Property
        
        Public Event sanad_kol2RowChanging As sanad_kol2RowChangeEventHandler
        
        Public Event sanad_kol2RowChanged As sanad_kol2RowChangeEventHandler
        
        Public Event sanad_kol2RowDeleting As sanad_kol2RowChangeEventHandler
        
        Public Event sanad_kol2RowDeleted As sanad_kol2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addsanad_kol2Row(ByVal row As sanad_kol2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addsanad_kol2Row( _
                    ByVal salmali As System.Int32,  _
                    ByVal code_s As System.Int32,  _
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
                    ByVal id As String,  _
                    ByVal noe As Integer,  _
                    ByVal noe_bad_bas As Integer,  _
                    ByVal code_h_m As String,  _
                    ByVal name_h_m As String,  _
                    ByVal code_sal As Integer,  _
                    ByVal sh_atf As Integer,  _
                    ByVal noe_atf As String,  _
                    ByVal code_hk As String,  _
                    ByVal name_k As String,  _
                    ByVal code_hm As String,  _
                    ByVal name_mh As String,  _
                    ByVal name_t As String,  _
                    ByVal code_a As String,  _
                    ByVal code_sh As String,  _
                    ByVal code_b As String,  _
                    ByVal code_da As String,  _
                    ByVal code_dy As String,  _
                    ByVal sh_fish As String,  _
                    ByVal code_t2 As Integer,  _
                    ByVal code_goroh As Integer,  _
                    ByVal code_zirgoroh As Integer) As sanad_kol2Row
            Dim rowsanad_kol2Row As sanad_kol2Row = CType(Me.NewRow,sanad_kol2Row)
            Dim columnValuesArray() As Object = New Object() {salmali, code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, name_m, id, noe, noe_bad_bas, code_h_m, name_h_m, code_sal, sh_atf, noe_atf, code_hk, name_k, code_hm, name_mh, name_t, code_a, code_sh, code_b, code_da, code_dy, sh_fish, code_t2, code_goroh, code_zirgoroh}
            rowsanad_kol2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowsanad_kol2Row)
            Return rowsanad_kol2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As sanad_kol2DataTable = CType(MyBase.Clone,sanad_kol2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New sanad_kol2DataTable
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
            Me.columnid = MyBase.Columns("id")
            Me.columnnoe = MyBase.Columns("noe")
            Me.columnnoe_bad_bas = MyBase.Columns("noe_bad_bas")
            Me.columncode_h_m = MyBase.Columns("code_h_m")
            Me.columnname_h_m = MyBase.Columns("name_h_m")
            Me.columncode_sal = MyBase.Columns("code_sal")
            Me.columnsh_atf = MyBase.Columns("sh_atf")
            Me.columnnoe_atf = MyBase.Columns("noe_atf")
            Me.columncode_hk = MyBase.Columns("code_hk")
            Me.columnname_k = MyBase.Columns("name_k")
            Me.columncode_hm = MyBase.Columns("code_hm")
            Me.columnname_mh = MyBase.Columns("name_mh")
            Me.columnname_t = MyBase.Columns("name_t")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columnsh_fish = MyBase.Columns("sh_fish")
            Me.columncode_t2 = MyBase.Columns("code_t2")
            Me.columncode_goroh = MyBase.Columns("code_goroh")
            Me.columncode_zirgoroh = MyBase.Columns("code_zirgoroh")
        End Sub
        
    End Class
    
End Class
