Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    Partial Public Class chap_sanadDataTable
        Inherits Global.System.Data.TypedTableBase(Of chap_sanadRow)
        
        Public Event chap_sanadRowDeleted As chap_sanadRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addchap_sanadRow(ByVal row As chap_sanadRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addchap_sanadRow( _
                    ByVal salmali As Integer,  _
                    ByVal code_s As Integer,  _
                    ByVal date_s As String,  _
                    ByVal mab As Decimal,  _
                    ByVal code_g As Integer,  _
                    ByVal code_k As Integer,  _
                    ByVal code_hk As String,  _
                    ByVal name_k As String,  _
                    ByVal code_m As Integer,  _
                    ByVal code_t As Integer,  _
                    ByVal code_t2 As Integer,  _
                    ByVal code_goroh As Integer,  _
                    ByVal code_zirgoroh As Integer,  _
                    ByVal sath As String,  _
                    ByVal shomare As Decimal,  _
                    ByVal sharh As String,  _
                    ByVal sh_fish As String,  _
                    ByVal code_a As String,  _
                    ByVal code_sh As String,  _
                    ByVal code_b As String,  _
                    ByVal code_da As String,  _
                    ByVal code_dy As String,  _
                    ByVal sharh_articl As String,  _
                    ByVal noe_bad_bas As Integer,  _
                    ByVal r As Integer) As chap_sanadRow
            Dim rowchap_sanadRow As chap_sanadRow = CType(Me.NewRow,chap_sanadRow)
            Dim columnValuesArray() As Object = New Object() {salmali, code_s, date_s, mab, code_g, code_k, code_hk, name_k, code_m, code_t, code_t2, code_goroh, code_zirgoroh, sath, shomare, sharh, sh_fish, code_a, code_sh, code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r}
            rowchap_sanadRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowchap_sanadRow)
            Return rowchap_sanadRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As chap_sanadDataTable = CType(MyBase.Clone,chap_sanadDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New chap_sanadDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnsalmali = MyBase.Columns("salmali")
            Me.columncode_s = MyBase.Columns("code_s")
            Me.columndate_s = MyBase.Columns("date_s")
            Me.columnmab = MyBase.Columns("mab")
            Me.columncode_g = MyBase.Columns("code_g")
            Me.columncode_k = MyBase.Columns("code_k")
            Me.columncode_hk = MyBase.Columns("code_hk")
            Me.columnname_k = MyBase.Columns("name_k")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columncode_t = MyBase.Columns("code_t")
            Me.columncode_t2 = MyBase.Columns("code_t2")
            Me.columncode_goroh = MyBase.Columns("code_goroh")
            Me.columncode_zirgoroh = MyBase.Columns("code_zirgoroh")
            Me.columnsath = MyBase.Columns("sath")
            Me.columnshomare = MyBase.Columns("shomare")
            Me.columnsharh = MyBase.Columns("sharh")
            Me.columnsh_fish = MyBase.Columns("sh_fish")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columnsharh_articl = MyBase.Columns("sharh_articl")
            Me.columnnoe_bad_bas = MyBase.Columns("noe_bad_bas")
            Me.columnr = MyBase.Columns("r")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
            Me.columncode_s = New Global.System.Data.DataColumn("code_s", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_s)
            Me.columndate_s = New Global.System.Data.DataColumn("date_s", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_s)
            Me.columnmab = New Global.System.Data.DataColumn("mab", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab)
            Me.columncode_g = New Global.System.Data.DataColumn("code_g", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_g)
            Me.columncode_k = New Global.System.Data.DataColumn("code_k", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_k)
            Me.columncode_hk = New Global.System.Data.DataColumn("code_hk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hk)
            Me.columnname_k = New Global.System.Data.DataColumn("name_k", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_k)
            Me.columncode_m = New Global.System.Data.DataColumn("code_m", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m)
            Me.columncode_t = New Global.System.Data.DataColumn("code_t", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t)
            Me.columncode_t2 = New Global.System.Data.DataColumn("code_t2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2)
            Me.columncode_goroh = New Global.System.Data.DataColumn("code_goroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_goroh)
            Me.columncode_zirgoroh = New Global.System.Data.DataColumn("code_zirgoroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_zirgoroh)
            Me.columnsath = New Global.System.Data.DataColumn("sath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsath)
            Me.columnshomare = New Global.System.Data.DataColumn("shomare", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshomare)
            Me.columnsharh = New Global.System.Data.DataColumn("sharh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsharh)
            Me.columnsh_fish = New Global.System.Data.DataColumn("sh_fish", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsh_fish)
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
            Me.columnsharh_articl = New Global.System.Data.DataColumn("sharh_articl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsharh_articl)
            Me.columnnoe_bad_bas = New Global.System.Data.DataColumn("noe_bad_bas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoe_bad_bas)
            Me.columnr = New Global.System.Data.DataColumn("r", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnr)
            Me.columnsalmali.AllowDBNull = false
            Me.columncode_s.AllowDBNull = false
            Me.columndate_s.MaxLength = 10
            Me.columncode_hk.MaxLength = 45
            Me.columnname_k.MaxLength = 250
            Me.columnsath.AllowDBNull = false
            Me.columnsath.MaxLength = 7
            Me.columnsharh.MaxLength = 500
            Me.columnsh_fish.MaxLength = 50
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
            Me.columnsharh_articl.MaxLength = 500
            Me.columnnoe_bad_bas.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newchap_sanadRow() As chap_sanadRow
            Return CType(Me.NewRow,chap_sanadRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New chap_sanadRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(chap_sanadRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent chap_sanadRowChanged(Me, New chap_sanadRowChangeEvent(CType(e.Row,chap_sanadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent chap_sanadRowChanging(Me, New chap_sanadRowChangeEvent(CType(e.Row,chap_sanadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent chap_sanadRowDeleted(Me, New chap_sanadRowChangeEvent(CType(e.Row,chap_sanadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent chap_sanadRowDeleting(Me, New chap_sanadRowChangeEvent(CType(e.Row,chap_sanadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removechap_sanadRow(ByVal row As chap_sanadRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetSanad = New DataSetSanad()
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
            attribute2.FixedValue = "chap_sanadDataTable"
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dehyariDataTable
        Inherits Global.System.Data.TypedTableBase(Of dehyariRow)
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columnname_dy As Global.System.Data.DataColumn
        
        Private columncode_posty As Global.System.Data.DataColumn
        
        Private columntel As Global.System.Data.DataColumn
        
        Private columnfax As Global.System.Data.DataColumn
        
        Private columnadress As Global.System.Data.DataColumn
        
        Private columnarm As Global.System.Data.DataColumn
        
        Private columncodeing_p As Global.System.Data.DataColumn
        
        Private columnsabt As Global.System.Data.DataColumn
        
        Private columnShowArm As Global.System.Data.DataColumn
        
        Private columnDaraje As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dehyari"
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
        Public ReadOnly Property name_dyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_dy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_postyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_posty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property adressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnadress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property armColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnarm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property codeing_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncodeing_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sabtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsabt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShowArmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowArm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DarajeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDaraje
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dehyariRow
            Get
                Return CType(Me.Rows(index),dehyariRow)
            End Get
        End Property
        
        Public Event dehyariRowChanging As dehyariRowChangeEventHandler
        
        Public Event dehyariRowChanged As dehyariRowChangeEventHandler
        
        Public Event dehyariRowDeleting As dehyariRowChangeEventHandler
        
        Public Event dehyariRowDeleted As dehyariRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddehyariRow(ByVal row As dehyariRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddehyariRow( _
                    ByVal code_a As String,  _
                    ByVal code_sh As String,  _
                    ByVal code_b As String,  _
                    ByVal code_da As String,  _
                    ByVal code_dy As String,  _
                    ByVal name_dy As String,  _
                    ByVal code_posty As String,  _
                    ByVal tel As String,  _
                    ByVal fax As String,  _
                    ByVal adress As String,  _
                    ByVal arm() As Byte,  _
                    ByVal codeing_p As Boolean,  _
                    ByVal sabt As Boolean,  _
                    ByVal ShowArm As String,  _
                    ByVal Daraje As String) As dehyariRow
            Dim rowdehyariRow As dehyariRow = CType(Me.NewRow,dehyariRow)
            Dim columnValuesArray() As Object = New Object() {code_a, code_sh, code_b, code_da, code_dy, name_dy, code_posty, tel, fax, adress, arm, codeing_p, sabt, ShowArm, Daraje}
            rowdehyariRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdehyariRow)
            Return rowdehyariRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dehyariDataTable = CType(MyBase.Clone,dehyariDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dehyariDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columnname_dy = MyBase.Columns("name_dy")
            Me.columncode_posty = MyBase.Columns("code_posty")
            Me.columntel = MyBase.Columns("tel")
            Me.columnfax = MyBase.Columns("fax")
            Me.columnadress = MyBase.Columns("adress")
            Me.columnarm = MyBase.Columns("arm")
            Me.columncodeing_p = MyBase.Columns("codeing_p")
            Me.columnsabt = MyBase.Columns("sabt")
            Me.columnShowArm = MyBase.Columns("ShowArm")
            Me.columnDaraje = MyBase.Columns("Daraje")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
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
            Me.columnname_dy = New Global.System.Data.DataColumn("name_dy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_dy)
            Me.columncode_posty = New Global.System.Data.DataColumn("code_posty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_posty)
            Me.columntel = New Global.System.Data.DataColumn("tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntel)
            Me.columnfax = New Global.System.Data.DataColumn("fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfax)
            Me.columnadress = New Global.System.Data.DataColumn("adress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadress)
            Me.columnarm = New Global.System.Data.DataColumn("arm", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnarm)
            Me.columncodeing_p = New Global.System.Data.DataColumn("codeing_p", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncodeing_p)
            Me.columnsabt = New Global.System.Data.DataColumn("sabt", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsabt)
            Me.columnShowArm = New Global.System.Data.DataColumn("ShowArm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowArm)
            Me.columnDaraje = New Global.System.Data.DataColumn("Daraje", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDaraje)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint11", New Global.System.Data.DataColumn() {Me.columncode_a, Me.columncode_sh, Me.columncode_b, Me.columncode_da, Me.columncode_dy}, false))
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
            Me.columnname_dy.MaxLength = 150
            Me.columncode_posty.MaxLength = 15
            Me.columntel.MaxLength = 15
            Me.columnfax.MaxLength = 15
            Me.columnadress.MaxLength = 100
            Me.columnShowArm.AllowDBNull = false
            Me.columnShowArm.MaxLength = 1
            Me.columnDaraje.AllowDBNull = false
            Me.columnDaraje.MaxLength = 2
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdehyariRow() As dehyariRow
            Return CType(Me.NewRow,dehyariRow)
        End Function
        
    End Class
    
End Class
