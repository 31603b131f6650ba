Option Compare Text
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSetBodje99"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DataSetBodje99
    Inherits Global.System.Data.DataSet
    
    Private tableM3 As M3DataTable
    
    Private tableM4 As M4DataTable
    
    Private tableEmza As EmzaDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("M3")) Is Nothing) Then
                MyBase.Tables.Add(New M3DataTable(ds.Tables("M3")))
            End If
            If (Not (ds.Tables("M4")) Is Nothing) Then
                MyBase.Tables.Add(New M4DataTable(ds.Tables("M4")))
            End If
            If (Not (ds.Tables("Emza")) Is Nothing) Then
                MyBase.Tables.Add(New EmzaDataTable(ds.Tables("Emza")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M3() As M3DataTable
        Get
            Return Me.tableM3
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property M4() As M4DataTable
        Get
            Return Me.tableM4
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Emza() As EmzaDataTable
        Get
            Return Me.tableEmza
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetBodje99 = CType(MyBase.Clone,DataSetBodje99)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("M3")) Is Nothing) Then
                MyBase.Tables.Add(New M3DataTable(ds.Tables("M3")))
            End If
            If (Not (ds.Tables("M4")) Is Nothing) Then
                MyBase.Tables.Add(New M4DataTable(ds.Tables("M4")))
            End If
            If (Not (ds.Tables("Emza")) Is Nothing) Then
                MyBase.Tables.Add(New EmzaDataTable(ds.Tables("Emza")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableM3 = CType(MyBase.Tables("M3"),M3DataTable)
        If (initTable = true) Then
            If (Not (Me.tableM3) Is Nothing) Then
                Me.tableM3.InitVars
            End If
        End If
        Me.tableM4 = CType(MyBase.Tables("M4"),M4DataTable)
        If (initTable = true) Then
            If (Not (Me.tableM4) Is Nothing) Then
                Me.tableM4.InitVars
            End If
        End If
        Me.tableEmza = CType(MyBase.Tables("Emza"),EmzaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEmza) Is Nothing) Then
                Me.tableEmza.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSetBodje99"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSetBodje99.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableM3 = New M3DataTable()
        MyBase.Tables.Add(Me.tableM3)
        Me.tableM4 = New M4DataTable()
        MyBase.Tables.Add(Me.tableM4)
        Me.tableEmza = New EmzaDataTable()
        MyBase.Tables.Add(Me.tableEmza)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM3() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeM4() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEmza() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DataSetBodje99 = New DataSetBodje99()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    Public Delegate Sub M3RowChangeEventHandler(ByVal sender As Object, ByVal e As M3RowChangeEvent)
    
    Public Delegate Sub M4RowChangeEventHandler(ByVal sender As Object, ByVal e As M4RowChangeEvent)
    
    Public Delegate Sub EmzaRowChangeEventHandler(ByVal sender As Object, ByVal e As EmzaRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class M3DataTable
        Inherits Global.System.Data.TypedTableBase(Of M3Row)
        
        Private columncode_groh As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_m1 As Global.System.Data.DataColumn
        
        Private columncode_m2 As Global.System.Data.DataColumn
        
        Private columncode_m3 As Global.System.Data.DataColumn
        
        Private columncode_boje As Global.System.Data.DataColumn
        
        Private columnname_m As Global.System.Data.DataColumn
        
        Private columnmab1 As Global.System.Data.DataColumn
        
        Private columnmab2 As Global.System.Data.DataColumn
        
        Private columnmab3 As Global.System.Data.DataColumn
        
        Private columnmab4 As Global.System.Data.DataColumn
        
        Private columnmab5 As Global.System.Data.DataColumn
        
        Private columnmab6 As Global.System.Data.DataColumn
        
        Private columnmab7 As Global.System.Data.DataColumn
        
        Private columnmab8 As Global.System.Data.DataColumn
        
        Private columnmab9 As Global.System.Data.DataColumn
        
        Private columnmab10 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "M3"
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
        Public ReadOnly Property code_grohColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_groh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m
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
        Public ReadOnly Property code_bojeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_boje
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab10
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As M3Row
            Get
                Return CType(Me.Rows(index),M3Row)
            End Get
        End Property
        
        Public Event M3RowChanging As M3RowChangeEventHandler
        
        Public Event M3RowChanged As M3RowChangeEventHandler
        
        Public Event M3RowDeleting As M3RowChangeEventHandler
        
        Public Event M3RowDeleted As M3RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddM3Row(ByVal row As M3Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddM3Row(ByVal code_groh As Decimal, ByVal code_m As Decimal, ByVal code_m1 As Decimal, ByVal code_m2 As Decimal, ByVal code_m3 As Decimal, ByVal code_boje As String, ByVal name_m As String, ByVal mab1 As Decimal, ByVal mab2 As Decimal, ByVal mab3 As Decimal, ByVal mab4 As Decimal, ByVal mab5 As Decimal, ByVal mab6 As Decimal, ByVal mab7 As Decimal, ByVal mab8 As Decimal, ByVal mab9 As Decimal, ByVal mab10 As Decimal) As M3Row
            Dim rowM3Row As M3Row = CType(Me.NewRow,M3Row)
            Dim columnValuesArray() As Object = New Object() {code_groh, code_m, code_m1, code_m2, code_m3, code_boje, name_m, mab1, mab2, mab3, mab4, mab5, mab6, mab7, mab8, mab9, mab10}
            rowM3Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowM3Row)
            Return rowM3Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M3DataTable = CType(MyBase.Clone,M3DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M3DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncode_groh = MyBase.Columns("code_groh")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columncode_m1 = MyBase.Columns("code_m1")
            Me.columncode_m2 = MyBase.Columns("code_m2")
            Me.columncode_m3 = MyBase.Columns("code_m3")
            Me.columncode_boje = MyBase.Columns("code_boje")
            Me.columnname_m = MyBase.Columns("name_m")
            Me.columnmab1 = MyBase.Columns("mab1")
            Me.columnmab2 = MyBase.Columns("mab2")
            Me.columnmab3 = MyBase.Columns("mab3")
            Me.columnmab4 = MyBase.Columns("mab4")
            Me.columnmab5 = MyBase.Columns("mab5")
            Me.columnmab6 = MyBase.Columns("mab6")
            Me.columnmab7 = MyBase.Columns("mab7")
            Me.columnmab8 = MyBase.Columns("mab8")
            Me.columnmab9 = MyBase.Columns("mab9")
            Me.columnmab10 = MyBase.Columns("mab10")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncode_groh = New Global.System.Data.DataColumn("code_groh", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_groh)
            Me.columncode_m = New Global.System.Data.DataColumn("code_m", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m)
            Me.columncode_m1 = New Global.System.Data.DataColumn("code_m1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m1)
            Me.columncode_m2 = New Global.System.Data.DataColumn("code_m2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m2)
            Me.columncode_m3 = New Global.System.Data.DataColumn("code_m3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m3)
            Me.columncode_boje = New Global.System.Data.DataColumn("code_boje", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_boje)
            Me.columnname_m = New Global.System.Data.DataColumn("name_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_m)
            Me.columnmab1 = New Global.System.Data.DataColumn("mab1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab1)
            Me.columnmab2 = New Global.System.Data.DataColumn("mab2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab2)
            Me.columnmab3 = New Global.System.Data.DataColumn("mab3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab3)
            Me.columnmab4 = New Global.System.Data.DataColumn("mab4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab4)
            Me.columnmab5 = New Global.System.Data.DataColumn("mab5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab5)
            Me.columnmab6 = New Global.System.Data.DataColumn("mab6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab6)
            Me.columnmab7 = New Global.System.Data.DataColumn("mab7", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab7)
            Me.columnmab8 = New Global.System.Data.DataColumn("mab8", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab8)
            Me.columnmab9 = New Global.System.Data.DataColumn("mab9", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab9)
            Me.columnmab10 = New Global.System.Data.DataColumn("mab10", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab10)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewM3Row() As M3Row
            Return CType(Me.NewRow,M3Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M3Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M3Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent M3RowChanged(Me, New M3RowChangeEvent(CType(e.Row,M3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent M3RowChanging(Me, New M3RowChangeEvent(CType(e.Row,M3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent M3RowDeleted(Me, New M3RowChangeEvent(CType(e.Row,M3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent M3RowDeleting(Me, New M3RowChangeEvent(CType(e.Row,M3Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveM3Row(ByVal row As M3Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetBodje99 = New DataSetBodje99()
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
            attribute2.FixedValue = "M3DataTable"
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
    Public Class M4DataTable
        Inherits Global.System.Data.TypedTableBase(Of M4Row)
        
        Private columncode_groh As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_m1 As Global.System.Data.DataColumn
        
        Private columncode_m2 As Global.System.Data.DataColumn
        
        Private columncode_m3 As Global.System.Data.DataColumn
        
        Private columncode_bojem As Global.System.Data.DataColumn
        
        Private columncode_bojem1 As Global.System.Data.DataColumn
        
        Private columncode_bojem2 As Global.System.Data.DataColumn
        
        Private columncode_bojem3 As Global.System.Data.DataColumn
        
        Private columnname_m As Global.System.Data.DataColumn
        
        Private columnname_m1 As Global.System.Data.DataColumn
        
        Private columnname_m2 As Global.System.Data.DataColumn
        
        Private columnname_m3 As Global.System.Data.DataColumn
        
        Private columnmab1 As Global.System.Data.DataColumn
        
        Private columnmab2 As Global.System.Data.DataColumn
        
        Private columnmab3 As Global.System.Data.DataColumn
        
        Private columnmab4 As Global.System.Data.DataColumn
        
        Private columnmab5 As Global.System.Data.DataColumn
        
        Private columnmab6 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "M4"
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
        Public ReadOnly Property code_grohColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_groh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m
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
        Public ReadOnly Property code_bojemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_bojem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_bojem1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_bojem1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_bojem2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_bojem2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_bojem3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_bojem3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_m1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_m1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_m2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_m2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_m3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_m3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab6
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As M4Row
            Get
                Return CType(Me.Rows(index),M4Row)
            End Get
        End Property
        
        Public Event M4RowChanging As M4RowChangeEventHandler
        
        Public Event M4RowChanged As M4RowChangeEventHandler
        
        Public Event M4RowDeleting As M4RowChangeEventHandler
        
        Public Event M4RowDeleted As M4RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddM4Row(ByVal row As M4Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddM4Row(ByVal code_groh As Decimal, ByVal code_m As Decimal, ByVal code_m1 As Decimal, ByVal code_m2 As Decimal, ByVal code_m3 As Decimal, ByVal code_bojem As String, ByVal code_bojem1 As String, ByVal code_bojem2 As String, ByVal code_bojem3 As String, ByVal name_m As String, ByVal name_m1 As String, ByVal name_m2 As String, ByVal name_m3 As String, ByVal mab1 As Decimal, ByVal mab2 As Decimal, ByVal mab3 As Decimal, ByVal mab4 As Decimal, ByVal mab5 As Decimal, ByVal mab6 As Decimal) As M4Row
            Dim rowM4Row As M4Row = CType(Me.NewRow,M4Row)
            Dim columnValuesArray() As Object = New Object() {code_groh, code_m, code_m1, code_m2, code_m3, code_bojem, code_bojem1, code_bojem2, code_bojem3, name_m, name_m1, name_m2, name_m3, mab1, mab2, mab3, mab4, mab5, mab6}
            rowM4Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowM4Row)
            Return rowM4Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M4DataTable = CType(MyBase.Clone,M4DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M4DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncode_groh = MyBase.Columns("code_groh")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columncode_m1 = MyBase.Columns("code_m1")
            Me.columncode_m2 = MyBase.Columns("code_m2")
            Me.columncode_m3 = MyBase.Columns("code_m3")
            Me.columncode_bojem = MyBase.Columns("code_bojem")
            Me.columncode_bojem1 = MyBase.Columns("code_bojem1")
            Me.columncode_bojem2 = MyBase.Columns("code_bojem2")
            Me.columncode_bojem3 = MyBase.Columns("code_bojem3")
            Me.columnname_m = MyBase.Columns("name_m")
            Me.columnname_m1 = MyBase.Columns("name_m1")
            Me.columnname_m2 = MyBase.Columns("name_m2")
            Me.columnname_m3 = MyBase.Columns("name_m3")
            Me.columnmab1 = MyBase.Columns("mab1")
            Me.columnmab2 = MyBase.Columns("mab2")
            Me.columnmab3 = MyBase.Columns("mab3")
            Me.columnmab4 = MyBase.Columns("mab4")
            Me.columnmab5 = MyBase.Columns("mab5")
            Me.columnmab6 = MyBase.Columns("mab6")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncode_groh = New Global.System.Data.DataColumn("code_groh", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_groh)
            Me.columncode_m = New Global.System.Data.DataColumn("code_m", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m)
            Me.columncode_m1 = New Global.System.Data.DataColumn("code_m1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m1)
            Me.columncode_m2 = New Global.System.Data.DataColumn("code_m2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m2)
            Me.columncode_m3 = New Global.System.Data.DataColumn("code_m3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m3)
            Me.columncode_bojem = New Global.System.Data.DataColumn("code_bojem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_bojem)
            Me.columncode_bojem1 = New Global.System.Data.DataColumn("code_bojem1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_bojem1)
            Me.columncode_bojem2 = New Global.System.Data.DataColumn("code_bojem2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_bojem2)
            Me.columncode_bojem3 = New Global.System.Data.DataColumn("code_bojem3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_bojem3)
            Me.columnname_m = New Global.System.Data.DataColumn("name_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_m)
            Me.columnname_m1 = New Global.System.Data.DataColumn("name_m1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_m1)
            Me.columnname_m2 = New Global.System.Data.DataColumn("name_m2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_m2)
            Me.columnname_m3 = New Global.System.Data.DataColumn("name_m3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_m3)
            Me.columnmab1 = New Global.System.Data.DataColumn("mab1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab1)
            Me.columnmab2 = New Global.System.Data.DataColumn("mab2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab2)
            Me.columnmab3 = New Global.System.Data.DataColumn("mab3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab3)
            Me.columnmab4 = New Global.System.Data.DataColumn("mab4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab4)
            Me.columnmab5 = New Global.System.Data.DataColumn("mab5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab5)
            Me.columnmab6 = New Global.System.Data.DataColumn("mab6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab6)
            Me.columncode_bojem.Caption = "code_boje"
            Me.columnname_m1.Caption = "name_m"
            Me.columnname_m2.Caption = "name_m"
            Me.columnname_m3.Caption = "name_m"
            Me.columnmab3.Caption = "mab2"
            Me.columnmab4.Caption = "mab2"
            Me.columnmab5.Caption = "mab2"
            Me.columnmab6.Caption = "mab2"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewM4Row() As M4Row
            Return CType(Me.NewRow,M4Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M4Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M4Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent M4RowChanged(Me, New M4RowChangeEvent(CType(e.Row,M4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent M4RowChanging(Me, New M4RowChangeEvent(CType(e.Row,M4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent M4RowDeleted(Me, New M4RowChangeEvent(CType(e.Row,M4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent M4RowDeleting(Me, New M4RowChangeEvent(CType(e.Row,M4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveM4Row(ByVal row As M4Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetBodje99 = New DataSetBodje99()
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
            attribute2.FixedValue = "M4DataTable"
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
        
        Private Sub M4DataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class EmzaDataTable
        Inherits Global.System.Data.TypedTableBase(Of EmzaRow)
        
        Private columnEm1 As Global.System.Data.DataColumn
        
        Private columnEm2 As Global.System.Data.DataColumn
        
        Private columnEm3 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Emza"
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
        Public ReadOnly Property Em1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEm1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Em2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEm2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Em3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEm3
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As EmzaRow
            Get
                Return CType(Me.Rows(index),EmzaRow)
            End Get
        End Property
        
        Public Event EmzaRowChanging As EmzaRowChangeEventHandler
        
        Public Event EmzaRowChanged As EmzaRowChangeEventHandler
        
        Public Event EmzaRowDeleting As EmzaRowChangeEventHandler
        
        Public Event EmzaRowDeleted As EmzaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddEmzaRow(ByVal row As EmzaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEmzaRow(ByVal Em1() As Byte, ByVal Em2() As Byte, ByVal Em3() As Byte) As EmzaRow
            Dim rowEmzaRow As EmzaRow = CType(Me.NewRow,EmzaRow)
            Dim columnValuesArray() As Object = New Object() {Em1, Em2, Em3}
            rowEmzaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEmzaRow)
            Return rowEmzaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EmzaDataTable = CType(MyBase.Clone,EmzaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EmzaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEm1 = MyBase.Columns("Em1")
            Me.columnEm2 = MyBase.Columns("Em2")
            Me.columnEm3 = MyBase.Columns("Em3")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEm1 = New Global.System.Data.DataColumn("Em1", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEm1)
            Me.columnEm2 = New Global.System.Data.DataColumn("Em2", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEm2)
            Me.columnEm3 = New Global.System.Data.DataColumn("Em3", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEm3)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewEmzaRow() As EmzaRow
            Return CType(Me.NewRow,EmzaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EmzaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EmzaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EmzaRowChanged(Me, New EmzaRowChangeEvent(CType(e.Row,EmzaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EmzaRowChanging(Me, New EmzaRowChangeEvent(CType(e.Row,EmzaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EmzaRowDeleted(Me, New EmzaRowChangeEvent(CType(e.Row,EmzaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EmzaRowDeleting(Me, New EmzaRowChangeEvent(CType(e.Row,EmzaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveEmzaRow(ByVal row As EmzaRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetBodje99 = New DataSetBodje99()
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
            attribute2.FixedValue = "EmzaDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class M3Row
        Inherits Global.System.Data.DataRow
        
        Private tableM3 As M3DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM3 = CType(Me.Table,M3DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_groh() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.code_grohColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_groh' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.code_grohColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.code_mColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.code_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.code_m1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m1' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.code_m1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.code_m2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m2' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.code_m2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.code_m3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m3' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.code_m3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_boje() As String
            Get
                Try 
                    Return CType(Me(Me.tableM3.code_bojeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_boje' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.code_bojeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m() As String
            Get
                Try 
                    Return CType(Me(Me.tableM3.name_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.name_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.mab1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab1' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.mab1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.mab2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab2' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.mab2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.mab3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab3' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.mab3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.mab4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab4' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.mab4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.mab5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab5' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.mab5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.mab6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab6' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.mab6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.mab7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab7' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.mab7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.mab8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab8' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.mab8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.mab9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab9' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.mab9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM3.mab10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab10' in table 'M3' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM3.mab10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_grohNull() As Boolean
            Return Me.IsNull(Me.tableM3.code_grohColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_grohNull()
            Me(Me.tableM3.code_grohColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_mNull() As Boolean
            Return Me.IsNull(Me.tableM3.code_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_mNull()
            Me(Me.tableM3.code_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m1Null() As Boolean
            Return Me.IsNull(Me.tableM3.code_m1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m1Null()
            Me(Me.tableM3.code_m1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m2Null() As Boolean
            Return Me.IsNull(Me.tableM3.code_m2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m2Null()
            Me(Me.tableM3.code_m2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m3Null() As Boolean
            Return Me.IsNull(Me.tableM3.code_m3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m3Null()
            Me(Me.tableM3.code_m3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bojeNull() As Boolean
            Return Me.IsNull(Me.tableM3.code_bojeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bojeNull()
            Me(Me.tableM3.code_bojeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_mNull() As Boolean
            Return Me.IsNull(Me.tableM3.name_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_mNull()
            Me(Me.tableM3.name_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab1Null() As Boolean
            Return Me.IsNull(Me.tableM3.mab1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab1Null()
            Me(Me.tableM3.mab1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab2Null() As Boolean
            Return Me.IsNull(Me.tableM3.mab2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab2Null()
            Me(Me.tableM3.mab2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab3Null() As Boolean
            Return Me.IsNull(Me.tableM3.mab3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab3Null()
            Me(Me.tableM3.mab3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab4Null() As Boolean
            Return Me.IsNull(Me.tableM3.mab4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab4Null()
            Me(Me.tableM3.mab4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab5Null() As Boolean
            Return Me.IsNull(Me.tableM3.mab5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab5Null()
            Me(Me.tableM3.mab5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab6Null() As Boolean
            Return Me.IsNull(Me.tableM3.mab6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab6Null()
            Me(Me.tableM3.mab6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab7Null() As Boolean
            Return Me.IsNull(Me.tableM3.mab7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab7Null()
            Me(Me.tableM3.mab7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab8Null() As Boolean
            Return Me.IsNull(Me.tableM3.mab8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab8Null()
            Me(Me.tableM3.mab8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab9Null() As Boolean
            Return Me.IsNull(Me.tableM3.mab9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab9Null()
            Me(Me.tableM3.mab9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab10Null() As Boolean
            Return Me.IsNull(Me.tableM3.mab10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab10Null()
            Me(Me.tableM3.mab10Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class M4Row
        Inherits Global.System.Data.DataRow
        
        Private tableM4 As M4DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM4 = CType(Me.Table,M4DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_groh() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM4.code_grohColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_groh' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.code_grohColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM4.code_mColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.code_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM4.code_m1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m1' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.code_m1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM4.code_m2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m2' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.code_m2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM4.code_m3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m3' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.code_m3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_bojem() As String
            Get
                Try 
                    Return CType(Me(Me.tableM4.code_bojemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_bojem' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.code_bojemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_bojem1() As String
            Get
                Try 
                    Return CType(Me(Me.tableM4.code_bojem1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_bojem1' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.code_bojem1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_bojem2() As String
            Get
                Try 
                    Return CType(Me(Me.tableM4.code_bojem2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_bojem2' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.code_bojem2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_bojem3() As String
            Get
                Try 
                    Return CType(Me(Me.tableM4.code_bojem3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_bojem3' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.code_bojem3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m() As String
            Get
                Try 
                    Return CType(Me(Me.tableM4.name_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.name_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m1() As String
            Get
                Try 
                    Return CType(Me(Me.tableM4.name_m1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m1' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.name_m1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m2() As String
            Get
                Try 
                    Return CType(Me(Me.tableM4.name_m2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m2' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.name_m2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m3() As String
            Get
                Try 
                    Return CType(Me(Me.tableM4.name_m3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m3' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.name_m3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM4.mab1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab1' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.mab1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM4.mab2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab2' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.mab2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM4.mab3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab3' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.mab3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM4.mab4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab4' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.mab4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM4.mab5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab5' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.mab5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM4.mab6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab6' in table 'M4' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM4.mab6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_grohNull() As Boolean
            Return Me.IsNull(Me.tableM4.code_grohColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_grohNull()
            Me(Me.tableM4.code_grohColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_mNull() As Boolean
            Return Me.IsNull(Me.tableM4.code_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_mNull()
            Me(Me.tableM4.code_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m1Null() As Boolean
            Return Me.IsNull(Me.tableM4.code_m1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m1Null()
            Me(Me.tableM4.code_m1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m2Null() As Boolean
            Return Me.IsNull(Me.tableM4.code_m2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m2Null()
            Me(Me.tableM4.code_m2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m3Null() As Boolean
            Return Me.IsNull(Me.tableM4.code_m3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m3Null()
            Me(Me.tableM4.code_m3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bojemNull() As Boolean
            Return Me.IsNull(Me.tableM4.code_bojemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bojemNull()
            Me(Me.tableM4.code_bojemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bojem1Null() As Boolean
            Return Me.IsNull(Me.tableM4.code_bojem1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bojem1Null()
            Me(Me.tableM4.code_bojem1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bojem2Null() As Boolean
            Return Me.IsNull(Me.tableM4.code_bojem2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bojem2Null()
            Me(Me.tableM4.code_bojem2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bojem3Null() As Boolean
            Return Me.IsNull(Me.tableM4.code_bojem3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bojem3Null()
            Me(Me.tableM4.code_bojem3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_mNull() As Boolean
            Return Me.IsNull(Me.tableM4.name_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_mNull()
            Me(Me.tableM4.name_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_m1Null() As Boolean
            Return Me.IsNull(Me.tableM4.name_m1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_m1Null()
            Me(Me.tableM4.name_m1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_m2Null() As Boolean
            Return Me.IsNull(Me.tableM4.name_m2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_m2Null()
            Me(Me.tableM4.name_m2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_m3Null() As Boolean
            Return Me.IsNull(Me.tableM4.name_m3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_m3Null()
            Me(Me.tableM4.name_m3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab1Null() As Boolean
            Return Me.IsNull(Me.tableM4.mab1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab1Null()
            Me(Me.tableM4.mab1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab2Null() As Boolean
            Return Me.IsNull(Me.tableM4.mab2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab2Null()
            Me(Me.tableM4.mab2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab3Null() As Boolean
            Return Me.IsNull(Me.tableM4.mab3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab3Null()
            Me(Me.tableM4.mab3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab4Null() As Boolean
            Return Me.IsNull(Me.tableM4.mab4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab4Null()
            Me(Me.tableM4.mab4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab5Null() As Boolean
            Return Me.IsNull(Me.tableM4.mab5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab5Null()
            Me(Me.tableM4.mab5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab6Null() As Boolean
            Return Me.IsNull(Me.tableM4.mab6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab6Null()
            Me(Me.tableM4.mab6Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EmzaRow
        Inherits Global.System.Data.DataRow
        
        Private tableEmza As EmzaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEmza = CType(Me.Table,EmzaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Em1() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableEmza.Em1Column),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Em1' in table 'Emza' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmza.Em1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Em2() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableEmza.Em2Column),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Em2' in table 'Emza' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmza.Em2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Em3() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableEmza.Em3Column),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Em3' in table 'Emza' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmza.Em3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEm1Null() As Boolean
            Return Me.IsNull(Me.tableEmza.Em1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEm1Null()
            Me(Me.tableEmza.Em1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEm2Null() As Boolean
            Return Me.IsNull(Me.tableEmza.Em2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEm2Null()
            Me(Me.tableEmza.Em2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEm3Null() As Boolean
            Return Me.IsNull(Me.tableEmza.Em3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEm3Null()
            Me(Me.tableEmza.Em3Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class M3RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As M3Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As M3Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As M3Row
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class M4RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As M4Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As M4Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As M4Row
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EmzaRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EmzaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EmzaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EmzaRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
