Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSet1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Private tablehogog As hogogDataTable
    
    Private tablefish_hogog As fish_hogogDataTable
    
    Private tablelist_hogog_bang As list_hogog_bangDataTable
    
    Private tableListBazneshastagi As ListBazneshastagiDataTable
    
    Private tablehogogMoavage As hogogMoavageDataTable
    
    Private tablep_etlate_persnel As p_etlate_persnelDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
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
            If (Not (ds.Tables("hogog")) Is Nothing) Then
                MyBase.Tables.Add(New hogogDataTable(ds.Tables("hogog")))
            End If
            If (Not (ds.Tables("fish_hogog")) Is Nothing) Then
                MyBase.Tables.Add(New fish_hogogDataTable(ds.Tables("fish_hogog")))
            End If
            If (Not (ds.Tables("list_hogog_bang")) Is Nothing) Then
                MyBase.Tables.Add(New list_hogog_bangDataTable(ds.Tables("list_hogog_bang")))
            End If
            If (Not (ds.Tables("ListBazneshastagi")) Is Nothing) Then
                MyBase.Tables.Add(New ListBazneshastagiDataTable(ds.Tables("ListBazneshastagi")))
            End If
            If (Not (ds.Tables("hogogMoavage")) Is Nothing) Then
                MyBase.Tables.Add(New hogogMoavageDataTable(ds.Tables("hogogMoavage")))
            End If
            If (Not (ds.Tables("p_etlate_persnel")) Is Nothing) Then
                MyBase.Tables.Add(New p_etlate_persnelDataTable(ds.Tables("p_etlate_persnel")))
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
    Public ReadOnly Property hogog() As hogogDataTable
        Get
            Return Me.tablehogog
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property fish_hogog() As fish_hogogDataTable
        Get
            Return Me.tablefish_hogog
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property list_hogog_bang() As list_hogog_bangDataTable
        Get
            Return Me.tablelist_hogog_bang
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ListBazneshastagi() As ListBazneshastagiDataTable
        Get
            Return Me.tableListBazneshastagi
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property hogogMoavage() As hogogMoavageDataTable
        Get
            Return Me.tablehogogMoavage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property p_etlate_persnel() As p_etlate_persnelDataTable
        Get
            Return Me.tablep_etlate_persnel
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
        Dim cln As DataSet1 = CType(MyBase.Clone,DataSet1)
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
            If (Not (ds.Tables("hogog")) Is Nothing) Then
                MyBase.Tables.Add(New hogogDataTable(ds.Tables("hogog")))
            End If
            If (Not (ds.Tables("fish_hogog")) Is Nothing) Then
                MyBase.Tables.Add(New fish_hogogDataTable(ds.Tables("fish_hogog")))
            End If
            If (Not (ds.Tables("list_hogog_bang")) Is Nothing) Then
                MyBase.Tables.Add(New list_hogog_bangDataTable(ds.Tables("list_hogog_bang")))
            End If
            If (Not (ds.Tables("ListBazneshastagi")) Is Nothing) Then
                MyBase.Tables.Add(New ListBazneshastagiDataTable(ds.Tables("ListBazneshastagi")))
            End If
            If (Not (ds.Tables("hogogMoavage")) Is Nothing) Then
                MyBase.Tables.Add(New hogogMoavageDataTable(ds.Tables("hogogMoavage")))
            End If
            If (Not (ds.Tables("p_etlate_persnel")) Is Nothing) Then
                MyBase.Tables.Add(New p_etlate_persnelDataTable(ds.Tables("p_etlate_persnel")))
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
        Me.tablehogog = CType(MyBase.Tables("hogog"),hogogDataTable)
        If (initTable = true) Then
            If (Not (Me.tablehogog) Is Nothing) Then
                Me.tablehogog.InitVars
            End If
        End If
        Me.tablefish_hogog = CType(MyBase.Tables("fish_hogog"),fish_hogogDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefish_hogog) Is Nothing) Then
                Me.tablefish_hogog.InitVars
            End If
        End If
        Me.tablelist_hogog_bang = CType(MyBase.Tables("list_hogog_bang"),list_hogog_bangDataTable)
        If (initTable = true) Then
            If (Not (Me.tablelist_hogog_bang) Is Nothing) Then
                Me.tablelist_hogog_bang.InitVars
            End If
        End If
        Me.tableListBazneshastagi = CType(MyBase.Tables("ListBazneshastagi"),ListBazneshastagiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableListBazneshastagi) Is Nothing) Then
                Me.tableListBazneshastagi.InitVars
            End If
        End If
        Me.tablehogogMoavage = CType(MyBase.Tables("hogogMoavage"),hogogMoavageDataTable)
        If (initTable = true) Then
            If (Not (Me.tablehogogMoavage) Is Nothing) Then
                Me.tablehogogMoavage.InitVars
            End If
        End If
        Me.tablep_etlate_persnel = CType(MyBase.Tables("p_etlate_persnel"),p_etlate_persnelDataTable)
        If (initTable = true) Then
            If (Not (Me.tablep_etlate_persnel) Is Nothing) Then
                Me.tablep_etlate_persnel.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSet1"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSet1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablehogog = New hogogDataTable()
        MyBase.Tables.Add(Me.tablehogog)
        Me.tablefish_hogog = New fish_hogogDataTable()
        MyBase.Tables.Add(Me.tablefish_hogog)
        Me.tablelist_hogog_bang = New list_hogog_bangDataTable()
        MyBase.Tables.Add(Me.tablelist_hogog_bang)
        Me.tableListBazneshastagi = New ListBazneshastagiDataTable()
        MyBase.Tables.Add(Me.tableListBazneshastagi)
        Me.tablehogogMoavage = New hogogMoavageDataTable()
        MyBase.Tables.Add(Me.tablehogogMoavage)
        Me.tablep_etlate_persnel = New p_etlate_persnelDataTable()
        MyBase.Tables.Add(Me.tablep_etlate_persnel)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializehogog() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializefish_hogog() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializelist_hogog_bang() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeListBazneshastagi() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializehogogMoavage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializep_etlate_persnel() As Boolean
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
        Dim ds As DataSet1 = New DataSet1()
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class hogogDataTable
        Inherits Global.System.Data.TypedTableBase(Of hogogRow)
        
        Private columncode_p As Global.System.Data.DataColumn
        
        Private columnname_p As Global.System.Data.DataColumn
        
        Private columnkarkard As Global.System.Data.DataColumn
        
        Private columnmazaya1 As Global.System.Data.DataColumn
        
        Private columnmazaya2 As Global.System.Data.DataColumn
        
        Private columnmazaya3 As Global.System.Data.DataColumn
        
        Private columnkosorat1 As Global.System.Data.DataColumn
        
        Private columnkosorat2 As Global.System.Data.DataColumn
        
        Private columnkosorat3 As Global.System.Data.DataColumn
        
        Private columntaahodat1 As Global.System.Data.DataColumn
        
        Private columntaahoda2 As Global.System.Data.DataColumn
        
        Private columnjam As Global.System.Data.DataColumn
        
        Private columnid As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "hogog"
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
        Public ReadOnly Property code_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property karkardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkarkard
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mazaya1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmazaya1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mazaya2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmazaya2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mazaya3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmazaya3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kosorat1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnkosorat1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kosorat2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnkosorat2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kosorat3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnkosorat3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property taahodat1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntaahodat1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property taahoda2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntaahoda2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property jamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjam
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As hogogRow
            Get
                Return CType(Me.Rows(index),hogogRow)
            End Get
        End Property
        
        Public Event hogogRowChanging As hogogRowChangeEventHandler
        
        Public Event hogogRowChanged As hogogRowChangeEventHandler
        
        Public Event hogogRowDeleting As hogogRowChangeEventHandler
        
        Public Event hogogRowDeleted As hogogRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddhogogRow(ByVal row As hogogRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddhogogRow( _
                    ByVal code_p As String,  _
                    ByVal name_p As String,  _
                    ByVal karkard As String,  _
                    ByVal mazaya1 As String,  _
                    ByVal mazaya2 As String,  _
                    ByVal mazaya3 As String,  _
                    ByVal kosorat1 As String,  _
                    ByVal kosorat2 As String,  _
                    ByVal kosorat3 As String,  _
                    ByVal taahodat1 As String,  _
                    ByVal taahoda2 As String,  _
                    ByVal jam As String,  _
                    ByVal id As String) As hogogRow
            Dim rowhogogRow As hogogRow = CType(Me.NewRow,hogogRow)
            Dim columnValuesArray() As Object = New Object() {code_p, name_p, karkard, mazaya1, mazaya2, mazaya3, kosorat1, kosorat2, kosorat3, taahodat1, taahoda2, jam, id}
            rowhogogRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowhogogRow)
            Return rowhogogRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As hogogDataTable = CType(MyBase.Clone,hogogDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New hogogDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncode_p = MyBase.Columns("code_p")
            Me.columnname_p = MyBase.Columns("name_p")
            Me.columnkarkard = MyBase.Columns("karkard")
            Me.columnmazaya1 = MyBase.Columns("mazaya1")
            Me.columnmazaya2 = MyBase.Columns("mazaya2")
            Me.columnmazaya3 = MyBase.Columns("mazaya3")
            Me.columnkosorat1 = MyBase.Columns("kosorat1")
            Me.columnkosorat2 = MyBase.Columns("kosorat2")
            Me.columnkosorat3 = MyBase.Columns("kosorat3")
            Me.columntaahodat1 = MyBase.Columns("taahodat1")
            Me.columntaahoda2 = MyBase.Columns("taahoda2")
            Me.columnjam = MyBase.Columns("jam")
            Me.columnid = MyBase.Columns("id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncode_p = New Global.System.Data.DataColumn("code_p", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_p)
            Me.columnname_p = New Global.System.Data.DataColumn("name_p", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_p)
            Me.columnkarkard = New Global.System.Data.DataColumn("karkard", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkarkard)
            Me.columnmazaya1 = New Global.System.Data.DataColumn("mazaya1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmazaya1)
            Me.columnmazaya2 = New Global.System.Data.DataColumn("mazaya2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmazaya2)
            Me.columnmazaya3 = New Global.System.Data.DataColumn("mazaya3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmazaya3)
            Me.columnkosorat1 = New Global.System.Data.DataColumn("kosorat1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkosorat1)
            Me.columnkosorat2 = New Global.System.Data.DataColumn("kosorat2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkosorat2)
            Me.columnkosorat3 = New Global.System.Data.DataColumn("kosorat3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkosorat3)
            Me.columntaahodat1 = New Global.System.Data.DataColumn("taahodat1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntaahodat1)
            Me.columntaahoda2 = New Global.System.Data.DataColumn("taahoda2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntaahoda2)
            Me.columnjam = New Global.System.Data.DataColumn("jam", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjam)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewhogogRow() As hogogRow
            Return CType(Me.NewRow,hogogRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New hogogRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(hogogRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent hogogRowChanged(Me, New hogogRowChangeEvent(CType(e.Row,hogogRow), e.Action))
        End Sub
        
    End Class
    
End Class
