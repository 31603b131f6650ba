Option Compare Text

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSetBodje"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Private tablebudje_pishnahadi_daramad_show As budje_pishnahadi_daramad_showDataTable
    
    Private tablebudje_pishnahadi_hazinejari_show As budje_pishnahadi_hazinejari_showDataTable
    
    Private tablebudje_baravard_eatabarat_jari_show As budje_baravard_eatabarat_jari_showDataTable
    
    Private tablebudje_pishnahadi_hazineomrani_manabetamin_show As budje_pishnahadi_hazineomrani_manabetamin_showDataTable
    
    Private tablebudje_pishnahadi_hazineomrani As budje_pishnahadi_hazineomraniDataTable
    
    Private tableserch_hasab As serch_hasabDataTable
    
    Private tabletafrig_bodje_9 As tafrig_bodje_9DataTable
    
    Private tabletafrig_bodje_10 As tafrig_bodje_10DataTable
    
    Private tablesanad_kol2 As sanad_kol2DataTable
    
    Private tableserch_hasab_tafrig_tafzel As serch_hasab_tafrig_tafzelDataTable
    
    Private tableshow_moror_dasta_chek As show_moror_dasta_chekDataTable
    
    Private tableDehTabagebandi As DehTabagebandiDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("budje_pishnahadi_daramad_show")) Is Nothing) Then
                MyBase.Tables.Add(New budje_pishnahadi_daramad_showDataTable(ds.Tables("budje_pishnahadi_daramad_show")))
            End If
            If (Not (ds.Tables("budje_pishnahadi_hazinejari_show")) Is Nothing) Then
                MyBase.Tables.Add(New budje_pishnahadi_hazinejari_showDataTable(ds.Tables("budje_pishnahadi_hazinejari_show")))
            End If
            If (Not (ds.Tables("budje_baravard_eatabarat_jari_show")) Is Nothing) Then
                MyBase.Tables.Add(New budje_baravard_eatabarat_jari_showDataTable(ds.Tables("budje_baravard_eatabarat_jari_show")))
            End If
            If (Not (ds.Tables("budje_pishnahadi_hazineomrani_manabetamin_show")) Is Nothing) Then
                MyBase.Tables.Add(New budje_pishnahadi_hazineomrani_manabetamin_showDataTable(ds.Tables("budje_pishnahadi_hazineomrani_manabetamin_show")))
            End If
            If (Not (ds.Tables("budje_pishnahadi_hazineomrani")) Is Nothing) Then
                MyBase.Tables.Add(New budje_pishnahadi_hazineomraniDataTable(ds.Tables("budje_pishnahadi_hazineomrani")))
            End If
            If (Not (ds.Tables("serch_hasab")) Is Nothing) Then
                MyBase.Tables.Add(New serch_hasabDataTable(ds.Tables("serch_hasab")))
            End If
            If (Not (ds.Tables("tafrig_bodje_9")) Is Nothing) Then
                MyBase.Tables.Add(New tafrig_bodje_9DataTable(ds.Tables("tafrig_bodje_9")))
            End If
            If (Not (ds.Tables("tafrig_bodje_10")) Is Nothing) Then
                MyBase.Tables.Add(New tafrig_bodje_10DataTable(ds.Tables("tafrig_bodje_10")))
            End If
            If (Not (ds.Tables("sanad_kol2")) Is Nothing) Then
                MyBase.Tables.Add(New sanad_kol2DataTable(ds.Tables("sanad_kol2")))
            End If
            If (Not (ds.Tables("serch_hasab_tafrig_tafzel")) Is Nothing) Then
                MyBase.Tables.Add(New serch_hasab_tafrig_tafzelDataTable(ds.Tables("serch_hasab_tafrig_tafzel")))
            End If
            If (Not (ds.Tables("show_moror_dasta_chek")) Is Nothing) Then
                MyBase.Tables.Add(New show_moror_dasta_chekDataTable(ds.Tables("show_moror_dasta_chek")))
            End If
            If (Not (ds.Tables("DehTabagebandi")) Is Nothing) Then
                MyBase.Tables.Add(New DehTabagebandiDataTable(ds.Tables("DehTabagebandi")))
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
    Public ReadOnly Property budje_pishnahadi_daramad_show() As budje_pishnahadi_daramad_showDataTable
        Get
            Return Me.tablebudje_pishnahadi_daramad_show
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property budje_pishnahadi_hazinejari_show() As budje_pishnahadi_hazinejari_showDataTable
        Get
            Return Me.tablebudje_pishnahadi_hazinejari_show
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property budje_baravard_eatabarat_jari_show() As budje_baravard_eatabarat_jari_showDataTable
        Get
            Return Me.tablebudje_baravard_eatabarat_jari_show
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property budje_pishnahadi_hazineomrani_manabetamin_show() As budje_pishnahadi_hazineomrani_manabetamin_showDataTable
        Get
            Return Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property budje_pishnahadi_hazineomrani() As budje_pishnahadi_hazineomraniDataTable
        Get
            Return Me.tablebudje_pishnahadi_hazineomrani
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property serch_hasab() As serch_hasabDataTable
        Get
            Return Me.tableserch_hasab
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tafrig_bodje_9() As tafrig_bodje_9DataTable
        Get
            Return Me.tabletafrig_bodje_9
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tafrig_bodje_10() As tafrig_bodje_10DataTable
        Get
            Return Me.tabletafrig_bodje_10
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sanad_kol2() As sanad_kol2DataTable
        Get
            Return Me.tablesanad_kol2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property serch_hasab_tafrig_tafzel() As serch_hasab_tafrig_tafzelDataTable
        Get
            Return Me.tableserch_hasab_tafrig_tafzel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property show_moror_dasta_chek() As show_moror_dasta_chekDataTable
        Get
            Return Me.tableshow_moror_dasta_chek
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DehTabagebandi() As DehTabagebandiDataTable
        Get
            Return Me.tableDehTabagebandi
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
        Dim cln As DataSetBodje = CType(MyBase.Clone,DataSetBodje)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("budje_pishnahadi_daramad_show")) Is Nothing) Then
                MyBase.Tables.Add(New budje_pishnahadi_daramad_showDataTable(ds.Tables("budje_pishnahadi_daramad_show")))
            End If
            If (Not (ds.Tables("budje_pishnahadi_hazinejari_show")) Is Nothing) Then
                MyBase.Tables.Add(New budje_pishnahadi_hazinejari_showDataTable(ds.Tables("budje_pishnahadi_hazinejari_show")))
            End If
            If (Not (ds.Tables("budje_baravard_eatabarat_jari_show")) Is Nothing) Then
                MyBase.Tables.Add(New budje_baravard_eatabarat_jari_showDataTable(ds.Tables("budje_baravard_eatabarat_jari_show")))
            End If
            If (Not (ds.Tables("budje_pishnahadi_hazineomrani_manabetamin_show")) Is Nothing) Then
                MyBase.Tables.Add(New budje_pishnahadi_hazineomrani_manabetamin_showDataTable(ds.Tables("budje_pishnahadi_hazineomrani_manabetamin_show")))
            End If
            If (Not (ds.Tables("budje_pishnahadi_hazineomrani")) Is Nothing) Then
                MyBase.Tables.Add(New budje_pishnahadi_hazineomraniDataTable(ds.Tables("budje_pishnahadi_hazineomrani")))
            End If
            If (Not (ds.Tables("serch_hasab")) Is Nothing) Then
                MyBase.Tables.Add(New serch_hasabDataTable(ds.Tables("serch_hasab")))
            End If
            If (Not (ds.Tables("tafrig_bodje_9")) Is Nothing) Then
                MyBase.Tables.Add(New tafrig_bodje_9DataTable(ds.Tables("tafrig_bodje_9")))
            End If
            If (Not (ds.Tables("tafrig_bodje_10")) Is Nothing) Then
                MyBase.Tables.Add(New tafrig_bodje_10DataTable(ds.Tables("tafrig_bodje_10")))
            End If
            If (Not (ds.Tables("sanad_kol2")) Is Nothing) Then
                MyBase.Tables.Add(New sanad_kol2DataTable(ds.Tables("sanad_kol2")))
            End If
            If (Not (ds.Tables("serch_hasab_tafrig_tafzel")) Is Nothing) Then
                MyBase.Tables.Add(New serch_hasab_tafrig_tafzelDataTable(ds.Tables("serch_hasab_tafrig_tafzel")))
            End If
            If (Not (ds.Tables("show_moror_dasta_chek")) Is Nothing) Then
                MyBase.Tables.Add(New show_moror_dasta_chekDataTable(ds.Tables("show_moror_dasta_chek")))
            End If
            If (Not (ds.Tables("DehTabagebandi")) Is Nothing) Then
                MyBase.Tables.Add(New DehTabagebandiDataTable(ds.Tables("DehTabagebandi")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
        Me.tablebudje_pishnahadi_daramad_show = CType(MyBase.Tables("budje_pishnahadi_daramad_show"),budje_pishnahadi_daramad_showDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebudje_pishnahadi_daramad_show) Is Nothing) Then
                Me.tablebudje_pishnahadi_daramad_show.InitVars
            End If
        End If
        Me.tablebudje_pishnahadi_hazinejari_show = CType(MyBase.Tables("budje_pishnahadi_hazinejari_show"),budje_pishnahadi_hazinejari_showDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebudje_pishnahadi_hazinejari_show) Is Nothing) Then
                Me.tablebudje_pishnahadi_hazinejari_show.InitVars
            End If
        End If
        Me.tablebudje_baravard_eatabarat_jari_show = CType(MyBase.Tables("budje_baravard_eatabarat_jari_show"),budje_baravard_eatabarat_jari_showDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebudje_baravard_eatabarat_jari_show) Is Nothing) Then
                Me.tablebudje_baravard_eatabarat_jari_show.InitVars
            End If
        End If
        Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show = CType(MyBase.Tables("budje_pishnahadi_hazineomrani_manabetamin_show"),budje_pishnahadi_hazineomrani_manabetamin_showDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show) Is Nothing) Then
                Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.InitVars
            End If
        End If
        Me.tablebudje_pishnahadi_hazineomrani = CType(MyBase.Tables("budje_pishnahadi_hazineomrani"),budje_pishnahadi_hazineomraniDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebudje_pishnahadi_hazineomrani) Is Nothing) Then
                Me.tablebudje_pishnahadi_hazineomrani.InitVars
            End If
        End If
        Me.tableserch_hasab = CType(MyBase.Tables("serch_hasab"),serch_hasabDataTable)
        If (initTable = true) Then
            If (Not (Me.tableserch_hasab) Is Nothing) Then
                Me.tableserch_hasab.InitVars
            End If
        End If
        Me.tabletafrig_bodje_9 = CType(MyBase.Tables("tafrig_bodje_9"),tafrig_bodje_9DataTable)
        If (initTable = true) Then
            If (Not (Me.tabletafrig_bodje_9) Is Nothing) Then
                Me.tabletafrig_bodje_9.InitVars
            End If
        End If
        Me.tabletafrig_bodje_10 = CType(MyBase.Tables("tafrig_bodje_10"),tafrig_bodje_10DataTable)
        If (initTable = true) Then
            If (Not (Me.tabletafrig_bodje_10) Is Nothing) Then
                Me.tabletafrig_bodje_10.InitVars
            End If
        End If
        Me.tablesanad_kol2 = CType(MyBase.Tables("sanad_kol2"),sanad_kol2DataTable)
        If (initTable = true) Then
            If (Not (Me.tablesanad_kol2) Is Nothing) Then
                Me.tablesanad_kol2.InitVars
            End If
        End If
        Me.tableserch_hasab_tafrig_tafzel = CType(MyBase.Tables("serch_hasab_tafrig_tafzel"),serch_hasab_tafrig_tafzelDataTable)
        If (initTable = true) Then
            If (Not (Me.tableserch_hasab_tafrig_tafzel) Is Nothing) Then
                Me.tableserch_hasab_tafrig_tafzel.InitVars
            End If
        End If
        Me.tableshow_moror_dasta_chek = CType(MyBase.Tables("show_moror_dasta_chek"),show_moror_dasta_chekDataTable)
        If (initTable = true) Then
            If (Not (Me.tableshow_moror_dasta_chek) Is Nothing) Then
                Me.tableshow_moror_dasta_chek.InitVars
            End If
        End If
        Me.tableDehTabagebandi = CType(MyBase.Tables("DehTabagebandi"),DehTabagebandiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDehTabagebandi) Is Nothing) Then
                Me.tableDehTabagebandi.InitVars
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
        Me.DataSetName = "DataSetBodje"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSetBodje.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablebudje_pishnahadi_daramad_show = New budje_pishnahadi_daramad_showDataTable()
        MyBase.Tables.Add(Me.tablebudje_pishnahadi_daramad_show)
        Me.tablebudje_pishnahadi_hazinejari_show = New budje_pishnahadi_hazinejari_showDataTable()
        MyBase.Tables.Add(Me.tablebudje_pishnahadi_hazinejari_show)
        Me.tablebudje_baravard_eatabarat_jari_show = New budje_baravard_eatabarat_jari_showDataTable()
        MyBase.Tables.Add(Me.tablebudje_baravard_eatabarat_jari_show)
        Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show = New budje_pishnahadi_hazineomrani_manabetamin_showDataTable()
        MyBase.Tables.Add(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show)
        Me.tablebudje_pishnahadi_hazineomrani = New budje_pishnahadi_hazineomraniDataTable()
        MyBase.Tables.Add(Me.tablebudje_pishnahadi_hazineomrani)
        Me.tableserch_hasab = New serch_hasabDataTable()
        MyBase.Tables.Add(Me.tableserch_hasab)
        Me.tabletafrig_bodje_9 = New tafrig_bodje_9DataTable()
        MyBase.Tables.Add(Me.tabletafrig_bodje_9)
        Me.tabletafrig_bodje_10 = New tafrig_bodje_10DataTable()
        MyBase.Tables.Add(Me.tabletafrig_bodje_10)
        Me.tablesanad_kol2 = New sanad_kol2DataTable()
        MyBase.Tables.Add(Me.tablesanad_kol2)
        Me.tableserch_hasab_tafrig_tafzel = New serch_hasab_tafrig_tafzelDataTable()
        MyBase.Tables.Add(Me.tableserch_hasab_tafrig_tafzel)
        Me.tableshow_moror_dasta_chek = New show_moror_dasta_chekDataTable()
        MyBase.Tables.Add(Me.tableshow_moror_dasta_chek)
        Me.tableDehTabagebandi = New DehTabagebandiDataTable()
        MyBase.Tables.Add(Me.tableDehTabagebandi)
        Me.tableEmza = New EmzaDataTable()
        MyBase.Tables.Add(Me.tableEmza)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializebudje_pishnahadi_daramad_show() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializebudje_pishnahadi_hazinejari_show() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializebudje_baravard_eatabarat_jari_show() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializebudje_pishnahadi_hazineomrani_manabetamin_show() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializebudje_pishnahadi_hazineomrani() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeserch_hasab() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetafrig_bodje_9() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetafrig_bodje_10() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializesanad_kol2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeserch_hasab_tafrig_tafzel() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeshow_moror_dasta_chek() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDehTabagebandi() As Boolean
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
        Dim ds As DataSetBodje = New DataSetBodje()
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
End Class
