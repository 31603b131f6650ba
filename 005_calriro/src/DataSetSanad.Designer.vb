Option Compare Text
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSetSanad"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    Private tableView_3 As View_3DataTable
    
    Private tablechap_sanad As chap_sanadDataTable
    
    Private tabledehyari As dehyariDataTable
    
    Private tableEmza As EmzaDataTable
    
    Private tableChapSanadKoli As ChapSanadKoliDataTable
    
    Private tablesamat As samatDataTable
    
    Private tablesanad1 As sanad1DataTable
    
    Private tablesanad2 As sanad2DataTable
    
    Private tablesanad_kol As sanad_kolDataTable
    
    Private tablesanad As sanadDataTable
    
    Private tablekol_hasab As kol_hasabDataTable
    
    Private tableamalkarh_amar_hazine_tafziliDeh2Show As amalkarh_amar_hazine_tafziliDeh2ShowDataTable
    
    Private tableFactorFensaro As FactorFensaroDataTable
    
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
        Me.InitExpressions
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.ExcludeSchema) Then
                Me.InitExpressions
            End If
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("View_3")) Is Nothing) Then
                MyBase.Tables.Add(New View_3DataTable(ds.Tables("View_3")))
            End If
            If (Not (ds.Tables("chap_sanad")) Is Nothing) Then
                MyBase.Tables.Add(New chap_sanadDataTable(ds.Tables("chap_sanad")))
            End If
            If (Not (ds.Tables("dehyari")) Is Nothing) Then
                MyBase.Tables.Add(New dehyariDataTable(ds.Tables("dehyari")))
            End If
            If (Not (ds.Tables("Emza")) Is Nothing) Then
                MyBase.Tables.Add(New EmzaDataTable(ds.Tables("Emza")))
            End If
            If (Not (ds.Tables("ChapSanadKoli")) Is Nothing) Then
                MyBase.Tables.Add(New ChapSanadKoliDataTable(ds.Tables("ChapSanadKoli")))
            End If
            If (Not (ds.Tables("samat")) Is Nothing) Then
                MyBase.Tables.Add(New samatDataTable(ds.Tables("samat")))
            End If
            If (Not (ds.Tables("sanad1")) Is Nothing) Then
                MyBase.Tables.Add(New sanad1DataTable(ds.Tables("sanad1")))
            End If
            If (Not (ds.Tables("sanad2")) Is Nothing) Then
                MyBase.Tables.Add(New sanad2DataTable(ds.Tables("sanad2")))
            End If
            If (Not (ds.Tables("sanad_kol")) Is Nothing) Then
                MyBase.Tables.Add(New sanad_kolDataTable(ds.Tables("sanad_kol")))
            End If
            If (Not (ds.Tables("sanad")) Is Nothing) Then
                MyBase.Tables.Add(New sanadDataTable(ds.Tables("sanad")))
            End If
            If (Not (ds.Tables("kol_hasab")) Is Nothing) Then
                MyBase.Tables.Add(New kol_hasabDataTable(ds.Tables("kol_hasab")))
            End If
            If (Not (ds.Tables("amalkarh_amar_hazine_tafziliDeh2Show")) Is Nothing) Then
                MyBase.Tables.Add(New amalkarh_amar_hazine_tafziliDeh2ShowDataTable(ds.Tables("amalkarh_amar_hazine_tafziliDeh2Show")))
            End If
            If (Not (ds.Tables("FactorFensaro")) Is Nothing) Then
                MyBase.Tables.Add(New FactorFensaroDataTable(ds.Tables("FactorFensaro")))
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
            Me.InitExpressions
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property View_3() As View_3DataTable
        Get
            Return Me.tableView_3
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property chap_sanad() As chap_sanadDataTable
        Get
            Return Me.tablechap_sanad
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dehyari() As dehyariDataTable
        Get
            Return Me.tabledehyari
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
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ChapSanadKoli() As ChapSanadKoliDataTable
        Get
            Return Me.tableChapSanadKoli
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property samat() As samatDataTable
        Get
            Return Me.tablesamat
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sanad1() As sanad1DataTable
        Get
            Return Me.tablesanad1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sanad2() As sanad2DataTable
        Get
            Return Me.tablesanad2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sanad_kol() As sanad_kolDataTable
        Get
            Return Me.tablesanad_kol
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sanad() As sanadDataTable
        Get
            Return Me.tablesanad
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property kol_hasab() As kol_hasabDataTable
        Get
            Return Me.tablekol_hasab
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property amalkarh_amar_hazine_tafziliDeh2Show() As amalkarh_amar_hazine_tafziliDeh2ShowDataTable
        Get
            Return Me.tableamalkarh_amar_hazine_tafziliDeh2Show
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FactorFensaro() As FactorFensaroDataTable
        Get
            Return Me.tableFactorFensaro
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
        Dim cln As DataSetSanad = CType(MyBase.Clone,DataSetSanad)
        cln.InitVars
        cln.InitExpressions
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
            If (Not (ds.Tables("View_3")) Is Nothing) Then
                MyBase.Tables.Add(New View_3DataTable(ds.Tables("View_3")))
            End If
            If (Not (ds.Tables("chap_sanad")) Is Nothing) Then
                MyBase.Tables.Add(New chap_sanadDataTable(ds.Tables("chap_sanad")))
            End If
            If (Not (ds.Tables("dehyari")) Is Nothing) Then
                MyBase.Tables.Add(New dehyariDataTable(ds.Tables("dehyari")))
            End If
            If (Not (ds.Tables("Emza")) Is Nothing) Then
                MyBase.Tables.Add(New EmzaDataTable(ds.Tables("Emza")))
            End If
            If (Not (ds.Tables("ChapSanadKoli")) Is Nothing) Then
                MyBase.Tables.Add(New ChapSanadKoliDataTable(ds.Tables("ChapSanadKoli")))
            End If
            If (Not (ds.Tables("samat")) Is Nothing) Then
                MyBase.Tables.Add(New samatDataTable(ds.Tables("samat")))
            End If
            If (Not (ds.Tables("sanad1")) Is Nothing) Then
                MyBase.Tables.Add(New sanad1DataTable(ds.Tables("sanad1")))
            End If
            If (Not (ds.Tables("sanad2")) Is Nothing) Then
                MyBase.Tables.Add(New sanad2DataTable(ds.Tables("sanad2")))
            End If
            If (Not (ds.Tables("sanad_kol")) Is Nothing) Then
                MyBase.Tables.Add(New sanad_kolDataTable(ds.Tables("sanad_kol")))
            End If
            If (Not (ds.Tables("sanad")) Is Nothing) Then
                MyBase.Tables.Add(New sanadDataTable(ds.Tables("sanad")))
            End If
            If (Not (ds.Tables("kol_hasab")) Is Nothing) Then
                MyBase.Tables.Add(New kol_hasabDataTable(ds.Tables("kol_hasab")))
            End If
            If (Not (ds.Tables("amalkarh_amar_hazine_tafziliDeh2Show")) Is Nothing) Then
                MyBase.Tables.Add(New amalkarh_amar_hazine_tafziliDeh2ShowDataTable(ds.Tables("amalkarh_amar_hazine_tafziliDeh2Show")))
            End If
            If (Not (ds.Tables("FactorFensaro")) Is Nothing) Then
                MyBase.Tables.Add(New FactorFensaroDataTable(ds.Tables("FactorFensaro")))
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
        Me.tableView_3 = CType(MyBase.Tables("View_3"),View_3DataTable)
        If (initTable = true) Then
            If (Not (Me.tableView_3) Is Nothing) Then
                Me.tableView_3.InitVars
            End If
        End If
        Me.tablechap_sanad = CType(MyBase.Tables("chap_sanad"),chap_sanadDataTable)
        If (initTable = true) Then
            If (Not (Me.tablechap_sanad) Is Nothing) Then
                Me.tablechap_sanad.InitVars
            End If
        End If
        Me.tabledehyari = CType(MyBase.Tables("dehyari"),dehyariDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledehyari) Is Nothing) Then
                Me.tabledehyari.InitVars
            End If
        End If
        Me.tableEmza = CType(MyBase.Tables("Emza"),EmzaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEmza) Is Nothing) Then
                Me.tableEmza.InitVars
            End If
        End If
        Me.tableChapSanadKoli = CType(MyBase.Tables("ChapSanadKoli"),ChapSanadKoliDataTable)
        If (initTable = true) Then
            If (Not (Me.tableChapSanadKoli) Is Nothing) Then
                Me.tableChapSanadKoli.InitVars
            End If
        End If
        Me.tablesamat = CType(MyBase.Tables("samat"),samatDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesamat) Is Nothing) Then
                Me.tablesamat.InitVars
            End If
        End If
        Me.tablesanad1 = CType(MyBase.Tables("sanad1"),sanad1DataTable)
        If (initTable = true) Then
            If (Not (Me.tablesanad1) Is Nothing) Then
                Me.tablesanad1.InitVars
            End If
        End If
        Me.tablesanad2 = CType(MyBase.Tables("sanad2"),sanad2DataTable)
        If (initTable = true) Then
            If (Not (Me.tablesanad2) Is Nothing) Then
                Me.tablesanad2.InitVars
            End If
        End If
        Me.tablesanad_kol = CType(MyBase.Tables("sanad_kol"),sanad_kolDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesanad_kol) Is Nothing) Then
                Me.tablesanad_kol.InitVars
            End If
        End If
        Me.tablesanad = CType(MyBase.Tables("sanad"),sanadDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesanad) Is Nothing) Then
                Me.tablesanad.InitVars
            End If
        End If
        Me.tablekol_hasab = CType(MyBase.Tables("kol_hasab"),kol_hasabDataTable)
        If (initTable = true) Then
            If (Not (Me.tablekol_hasab) Is Nothing) Then
                Me.tablekol_hasab.InitVars
            End If
        End If
        Me.tableamalkarh_amar_hazine_tafziliDeh2Show = CType(MyBase.Tables("amalkarh_amar_hazine_tafziliDeh2Show"),amalkarh_amar_hazine_tafziliDeh2ShowDataTable)
        If (initTable = true) Then
            If (Not (Me.tableamalkarh_amar_hazine_tafziliDeh2Show) Is Nothing) Then
                Me.tableamalkarh_amar_hazine_tafziliDeh2Show.InitVars
            End If
        End If
        Me.tableFactorFensaro = CType(MyBase.Tables("FactorFensaro"),FactorFensaroDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFactorFensaro) Is Nothing) Then
                Me.tableFactorFensaro.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSetSanad"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSetSanad.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableView_3 = New View_3DataTable()
        MyBase.Tables.Add(Me.tableView_3)
        Me.tablechap_sanad = New chap_sanadDataTable()
        MyBase.Tables.Add(Me.tablechap_sanad)
        Me.tabledehyari = New dehyariDataTable()
        MyBase.Tables.Add(Me.tabledehyari)
        Me.tableEmza = New EmzaDataTable()
        MyBase.Tables.Add(Me.tableEmza)
        Me.tableChapSanadKoli = New ChapSanadKoliDataTable()
        MyBase.Tables.Add(Me.tableChapSanadKoli)
        Me.tablesamat = New samatDataTable()
        MyBase.Tables.Add(Me.tablesamat)
        Me.tablesanad1 = New sanad1DataTable()
        MyBase.Tables.Add(Me.tablesanad1)
        Me.tablesanad2 = New sanad2DataTable()
        MyBase.Tables.Add(Me.tablesanad2)
        Me.tablesanad_kol = New sanad_kolDataTable()
        MyBase.Tables.Add(Me.tablesanad_kol)
        Me.tablesanad = New sanadDataTable(false)
        MyBase.Tables.Add(Me.tablesanad)
        Me.tablekol_hasab = New kol_hasabDataTable()
        MyBase.Tables.Add(Me.tablekol_hasab)
        Me.tableamalkarh_amar_hazine_tafziliDeh2Show = New amalkarh_amar_hazine_tafziliDeh2ShowDataTable()
        MyBase.Tables.Add(Me.tableamalkarh_amar_hazine_tafziliDeh2Show)
        Me.tableFactorFensaro = New FactorFensaroDataTable()
        MyBase.Tables.Add(Me.tableFactorFensaro)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeView_3() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializechap_sanad() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedehyari() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEmza() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeChapSanadKoli() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializesamat() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializesanad1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializesanad2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializesanad_kol() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializesanad() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializekol_hasab() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeamalkarh_amar_hazine_tafziliDeh2Show() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFactorFensaro() As Boolean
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
        Dim ds As DataSetSanad = New DataSetSanad()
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitExpressions()
        Me.sanad.badaColumn.Expression = "0"
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class View_3DataTable
        Inherits Global.System.Data.TypedTableBase(Of View_3Row)
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columncode_k As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_t As Global.System.Data.DataColumn
        
        Private columncode_t2 As Global.System.Data.DataColumn
        
        Private columncode_goroh As Global.System.Data.DataColumn
        
        Private columncode_zirgoroh As Global.System.Data.DataColumn
        
        Private columncode_m1 As Global.System.Data.DataColumn
        
        Private columncode_m2 As Global.System.Data.DataColumn
        
        Private columncode_m3 As Global.System.Data.DataColumn
        
        Private columnmab_bad As Global.System.Data.DataColumn
        
        Private columnmab_bas As Global.System.Data.DataColumn
        
        Private columncode_hk As Global.System.Data.DataColumn
        
        Private columnname_k As Global.System.Data.DataColumn
        
        Private columncode_hm As Global.System.Data.DataColumn
        
        Private columnname_mh As Global.System.Data.DataColumn
        
        Private columncode_ht As Global.System.Data.DataColumn
        
        Private columnname_t As Global.System.Data.DataColumn
        
        Private columncode_h_t2 As Global.System.Data.DataColumn
        
        Private columnname_t2 As Global.System.Data.DataColumn
        
        Private columncode_boje As Global.System.Data.DataColumn
        
        Private columnname_zv As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "View_3"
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
        
        Public Event View_3RowChanging As View_3RowChangeEventHandler
        
        Public Event View_3RowChanged As View_3RowChangeEventHandler
        
        Public Event View_3RowDeleting As View_3RowChangeEventHandler
        
        Public Event View_3RowDeleted As View_3RowChangeEventHandler
        
    End Class
    
End Class
