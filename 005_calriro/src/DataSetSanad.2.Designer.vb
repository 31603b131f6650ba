Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    Partial Public Class View_3DataTable
        Inherits Global.System.Data.TypedTableBase(Of View_3Row)
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_m1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_m2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_m3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m3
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
        Public ReadOnly Property code_htColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_ht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_tColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_t
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_h_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_h_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_bojeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_boje
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_zvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_zv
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As View_3Row
            Get
                Return CType(Me.Rows(index),View_3Row)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddView_3Row(ByVal row As View_3Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddView_3Row(ByVal code_g As Integer, ByVal code_k As Integer, ByVal code_m As Integer, ByVal code_t As Integer, ByVal code_t2 As Integer, ByVal code_goroh As Integer, ByVal code_zirgoroh As Integer, ByVal code_m1 As Integer, ByVal code_m2 As Integer, ByVal code_m3 As Integer, ByVal mab_bad As Decimal, ByVal mab_bas As Decimal, ByVal code_hk As String, ByVal name_k As String, ByVal code_hm As String, ByVal name_mh As String, ByVal code_ht As String, ByVal name_t As String, ByVal code_h_t2 As String, ByVal name_t2 As String, ByVal code_boje As String, ByVal name_zv As String) As View_3Row
            Dim rowView_3Row As View_3Row = CType(Me.NewRow,View_3Row)
            Dim columnValuesArray() As Object = New Object() {code_g, code_k, code_m, code_t, code_t2, code_goroh, code_zirgoroh, code_m1, code_m2, code_m3, mab_bad, mab_bas, code_hk, name_k, code_hm, name_mh, code_ht, name_t, code_h_t2, name_t2, code_boje, name_zv}
            rowView_3Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowView_3Row)
            Return rowView_3Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As View_3DataTable = CType(MyBase.Clone,View_3DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New View_3DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncode_g = MyBase.Columns("code_g")
            Me.columncode_k = MyBase.Columns("code_k")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columncode_t = MyBase.Columns("code_t")
            Me.columncode_t2 = MyBase.Columns("code_t2")
            Me.columncode_goroh = MyBase.Columns("code_goroh")
            Me.columncode_zirgoroh = MyBase.Columns("code_zirgoroh")
            Me.columncode_m1 = MyBase.Columns("code_m1")
            Me.columncode_m2 = MyBase.Columns("code_m2")
            Me.columncode_m3 = MyBase.Columns("code_m3")
            Me.columnmab_bad = MyBase.Columns("mab_bad")
            Me.columnmab_bas = MyBase.Columns("mab_bas")
            Me.columncode_hk = MyBase.Columns("code_hk")
            Me.columnname_k = MyBase.Columns("name_k")
            Me.columncode_hm = MyBase.Columns("code_hm")
            Me.columnname_mh = MyBase.Columns("name_mh")
            Me.columncode_ht = MyBase.Columns("code_ht")
            Me.columnname_t = MyBase.Columns("name_t")
            Me.columncode_h_t2 = MyBase.Columns("code_h_t2")
            Me.columnname_t2 = MyBase.Columns("name_t2")
            Me.columncode_boje = MyBase.Columns("code_boje")
            Me.columnname_zv = MyBase.Columns("name_zv")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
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
            Me.columncode_goroh = New Global.System.Data.DataColumn("code_goroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_goroh)
            Me.columncode_zirgoroh = New Global.System.Data.DataColumn("code_zirgoroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_zirgoroh)
            Me.columncode_m1 = New Global.System.Data.DataColumn("code_m1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m1)
            Me.columncode_m2 = New Global.System.Data.DataColumn("code_m2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m2)
            Me.columncode_m3 = New Global.System.Data.DataColumn("code_m3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m3)
            Me.columnmab_bad = New Global.System.Data.DataColumn("mab_bad", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_bad)
            Me.columnmab_bas = New Global.System.Data.DataColumn("mab_bas", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_bas)
            Me.columncode_hk = New Global.System.Data.DataColumn("code_hk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hk)
            Me.columnname_k = New Global.System.Data.DataColumn("name_k", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_k)
            Me.columncode_hm = New Global.System.Data.DataColumn("code_hm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hm)
            Me.columnname_mh = New Global.System.Data.DataColumn("name_mh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_mh)
            Me.columncode_ht = New Global.System.Data.DataColumn("code_ht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_ht)
            Me.columnname_t = New Global.System.Data.DataColumn("name_t", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_t)
            Me.columncode_h_t2 = New Global.System.Data.DataColumn("code_h_t2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h_t2)
            Me.columnname_t2 = New Global.System.Data.DataColumn("name_t2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_t2)
            Me.columncode_boje = New Global.System.Data.DataColumn("code_boje", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_boje)
            Me.columnname_zv = New Global.System.Data.DataColumn("name_zv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_zv)
            Me.columncode_goroh.ReadOnly = true
            Me.columncode_zirgoroh.ReadOnly = true
            Me.columncode_m1.ReadOnly = true
            Me.columncode_m2.ReadOnly = true
            Me.columncode_m3.ReadOnly = true
            Me.columnmab_bad.ReadOnly = true
            Me.columnmab_bas.ReadOnly = true
            Me.columncode_hk.MaxLength = 15
            Me.columnname_k.MaxLength = 250
            Me.columncode_hm.MaxLength = 15
            Me.columnname_mh.MaxLength = 250
            Me.columncode_ht.MaxLength = 15
            Me.columnname_t.MaxLength = 150
            Me.columncode_h_t2.MaxLength = 15
            Me.columnname_t2.MaxLength = 150
            Me.columncode_boje.MaxLength = 50
            Me.columnname_zv.MaxLength = 300
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewView_3Row() As View_3Row
            Return CType(Me.NewRow,View_3Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New View_3Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(View_3Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent View_3RowChanged(Me, New View_3RowChangeEvent(CType(e.Row,View_3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent View_3RowChanging(Me, New View_3RowChangeEvent(CType(e.Row,View_3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent View_3RowDeleted(Me, New View_3RowChangeEvent(CType(e.Row,View_3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent View_3RowDeleting(Me, New View_3RowChangeEvent(CType(e.Row,View_3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveView_3Row(ByVal row As View_3Row)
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
            attribute2.FixedValue = "View_3DataTable"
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
    Partial Public Class chap_sanadDataTable
        Inherits Global.System.Data.TypedTableBase(Of chap_sanadRow)
        
        Private columnsalmali As Global.System.Data.DataColumn
        
        Private columncode_s As Global.System.Data.DataColumn
        
        Private columndate_s As Global.System.Data.DataColumn
        
        Private columnmab As Global.System.Data.DataColumn
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columncode_k As Global.System.Data.DataColumn
        
        Private columncode_hk As Global.System.Data.DataColumn
        
        Private columnname_k As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_t As Global.System.Data.DataColumn
        
        Private columncode_t2 As Global.System.Data.DataColumn
        
        Private columncode_goroh As Global.System.Data.DataColumn
        
        Private columncode_zirgoroh As Global.System.Data.DataColumn
        
        Private columnsath As Global.System.Data.DataColumn
        
        Private columnshomare As Global.System.Data.DataColumn
        
        Private columnsharh As Global.System.Data.DataColumn
        
        Private columnsh_fish As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columnsharh_articl As Global.System.Data.DataColumn
        
        Private columnnoe_bad_bas As Global.System.Data.DataColumn
        
        Private columnr As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "chap_sanad"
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
        Public ReadOnly Property mabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property shomareColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshomare
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sharhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsharh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sh_fishColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsh_fish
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
        Public ReadOnly Property sharh_articlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsharh_articl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property noe_bad_basColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoe_bad_bas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnr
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As chap_sanadRow
            Get
                Return CType(Me.Rows(index),chap_sanadRow)
            End Get
        End Property
        
        Public Event chap_sanadRowChanging As chap_sanadRowChangeEventHandler
        
        Public Event chap_sanadRowChanged As chap_sanadRowChangeEventHandler
        
        Public Event chap_sanadRowDeleting As chap_sanadRowChangeEventHandler
        
    End Class
    
End Class
