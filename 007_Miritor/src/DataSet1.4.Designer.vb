Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class hogogMoavageDataTable
        Inherits Global.System.Data.TypedTableBase(Of hogogMoavageRow)
        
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
        
        Private columnmazaya4 As Global.System.Data.DataColumn
        
        Private columnmazaya5 As Global.System.Data.DataColumn
        
        Private columnmazaya6 As Global.System.Data.DataColumn
        
        Private columnkosorat4 As Global.System.Data.DataColumn
        
        Private columnkosorat5 As Global.System.Data.DataColumn
        
        Private columnkosorat6 As Global.System.Data.DataColumn
        
        Private columntaahodat3 As Global.System.Data.DataColumn
        
        Private columntaahoda4 As Global.System.Data.DataColumn
        
        Private columnmazaya7 As Global.System.Data.DataColumn
        
        Private columnmazaya8 As Global.System.Data.DataColumn
        
        Private columnmazaya9 As Global.System.Data.DataColumn
        
        Private columnkosorat7 As Global.System.Data.DataColumn
        
        Private columnkosorat8 As Global.System.Data.DataColumn
        
        Private columnkosorat9 As Global.System.Data.DataColumn
        
        Private columntaahodat5 As Global.System.Data.DataColumn
        
        Private columntaahoda6 As Global.System.Data.DataColumn
        
        Private columnjam2 As Global.System.Data.DataColumn
        
        Private columnjam3 As Global.System.Data.DataColumn
        
        Private columnid As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "hogogMoavage"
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
        Public ReadOnly Property mazaya4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmazaya4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mazaya5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmazaya5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mazaya6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmazaya6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kosorat4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnkosorat4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kosorat5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnkosorat5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kosorat6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnkosorat6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property taahodat3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntaahodat3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property taahoda4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntaahoda4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mazaya7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmazaya7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mazaya8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmazaya8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mazaya9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmazaya9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kosorat7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnkosorat7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kosorat8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnkosorat8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kosorat9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnkosorat9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property taahodat5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntaahodat5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property taahoda6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntaahoda6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property jam2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnjam2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property jam3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnjam3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As hogogMoavageRow
            Get
                Return CType(Me.Rows(index),hogogMoavageRow)
            End Get
        End Property
        
        Public Event hogogMoavageRowChanging As hogogMoavageRowChangeEventHandler
        
        Public Event hogogMoavageRowChanged As hogogMoavageRowChangeEventHandler
        
        Public Event hogogMoavageRowDeleting As hogogMoavageRowChangeEventHandler
        
        Public Event hogogMoavageRowDeleted As hogogMoavageRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddhogogMoavageRow(ByVal row As hogogMoavageRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddhogogMoavageRow(ByVal code_p As String, ByVal name_p As String, ByVal karkard As String, ByVal mazaya1 As String, ByVal mazaya2 As String, ByVal mazaya3 As String, ByVal kosorat1 As String, ByVal kosorat2 As String, ByVal kosorat3 As String, ByVal taahodat1 As String, ByVal taahoda2 As String, ByVal jam As String, ByVal mazaya4 As String, ByVal mazaya5 As String, ByVal mazaya6 As String, ByVal kosorat4 As String, ByVal kosorat5 As String, ByVal kosorat6 As String, ByVal taahodat3 As String, ByVal taahoda4 As String, ByVal mazaya7 As String, ByVal mazaya8 As String, ByVal mazaya9 As String, ByVal kosorat7 As String, ByVal kosorat8 As String, ByVal kosorat9 As String, ByVal taahodat5 As String, ByVal taahoda6 As String, ByVal jam2 As String, ByVal jam3 As String, ByVal id As String) As hogogMoavageRow
            Dim rowhogogMoavageRow As hogogMoavageRow = CType(Me.NewRow,hogogMoavageRow)
            Dim columnValuesArray() As Object = New Object() {code_p, name_p, karkard, mazaya1, mazaya2, mazaya3, kosorat1, kosorat2, kosorat3, taahodat1, taahoda2, jam, mazaya4, mazaya5, mazaya6, kosorat4, kosorat5, kosorat6, taahodat3, taahoda4, mazaya7, mazaya8, mazaya9, kosorat7, kosorat8, kosorat9, taahodat5, taahoda6, jam2, jam3, id}
            rowhogogMoavageRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowhogogMoavageRow)
            Return rowhogogMoavageRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As hogogMoavageDataTable = CType(MyBase.Clone,hogogMoavageDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New hogogMoavageDataTable()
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
            Me.columnmazaya4 = MyBase.Columns("mazaya4")
            Me.columnmazaya5 = MyBase.Columns("mazaya5")
            Me.columnmazaya6 = MyBase.Columns("mazaya6")
            Me.columnkosorat4 = MyBase.Columns("kosorat4")
            Me.columnkosorat5 = MyBase.Columns("kosorat5")
            Me.columnkosorat6 = MyBase.Columns("kosorat6")
            Me.columntaahodat3 = MyBase.Columns("taahodat3")
            Me.columntaahoda4 = MyBase.Columns("taahoda4")
            Me.columnmazaya7 = MyBase.Columns("mazaya7")
            Me.columnmazaya8 = MyBase.Columns("mazaya8")
            Me.columnmazaya9 = MyBase.Columns("mazaya9")
            Me.columnkosorat7 = MyBase.Columns("kosorat7")
            Me.columnkosorat8 = MyBase.Columns("kosorat8")
            Me.columnkosorat9 = MyBase.Columns("kosorat9")
            Me.columntaahodat5 = MyBase.Columns("taahodat5")
            Me.columntaahoda6 = MyBase.Columns("taahoda6")
            Me.columnjam2 = MyBase.Columns("jam2")
            Me.columnjam3 = MyBase.Columns("jam3")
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
            Me.columnmazaya4 = New Global.System.Data.DataColumn("mazaya4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmazaya4)
            Me.columnmazaya5 = New Global.System.Data.DataColumn("mazaya5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmazaya5)
            Me.columnmazaya6 = New Global.System.Data.DataColumn("mazaya6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmazaya6)
            Me.columnkosorat4 = New Global.System.Data.DataColumn("kosorat4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkosorat4)
            Me.columnkosorat5 = New Global.System.Data.DataColumn("kosorat5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkosorat5)
            Me.columnkosorat6 = New Global.System.Data.DataColumn("kosorat6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkosorat6)
            Me.columntaahodat3 = New Global.System.Data.DataColumn("taahodat3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntaahodat3)
            Me.columntaahoda4 = New Global.System.Data.DataColumn("taahoda4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntaahoda4)
            Me.columnmazaya7 = New Global.System.Data.DataColumn("mazaya7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmazaya7)
            Me.columnmazaya8 = New Global.System.Data.DataColumn("mazaya8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmazaya8)
            Me.columnmazaya9 = New Global.System.Data.DataColumn("mazaya9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmazaya9)
            Me.columnkosorat7 = New Global.System.Data.DataColumn("kosorat7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkosorat7)
            Me.columnkosorat8 = New Global.System.Data.DataColumn("kosorat8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkosorat8)
            Me.columnkosorat9 = New Global.System.Data.DataColumn("kosorat9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkosorat9)
            Me.columntaahodat5 = New Global.System.Data.DataColumn("taahodat5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntaahodat5)
            Me.columntaahoda6 = New Global.System.Data.DataColumn("taahoda6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntaahoda6)
            Me.columnjam2 = New Global.System.Data.DataColumn("jam2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjam2)
            Me.columnjam3 = New Global.System.Data.DataColumn("jam3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjam3)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnmazaya4.Caption = "mazaya1"
            Me.columnmazaya5.Caption = "mazaya2"
            Me.columnmazaya6.Caption = "mazaya3"
            Me.columnkosorat4.Caption = "kosorat1"
            Me.columnkosorat5.Caption = "kosorat2"
            Me.columnkosorat6.Caption = "kosorat3"
            Me.columntaahodat3.Caption = "taahodat1"
            Me.columntaahoda4.Caption = "taahoda2"
            Me.columnmazaya7.Caption = "mazaya1"
            Me.columnmazaya8.Caption = "mazaya2"
            Me.columnmazaya9.Caption = "mazaya3"
            Me.columnkosorat7.Caption = "kosorat1"
            Me.columnkosorat8.Caption = "kosorat2"
            Me.columnkosorat9.Caption = "kosorat3"
            Me.columntaahodat5.Caption = "taahodat1"
            Me.columntaahoda6.Caption = "taahoda2"
            Me.columnjam2.Caption = "jam"
            Me.columnjam3.Caption = "jam"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewhogogMoavageRow() As hogogMoavageRow
            Return CType(Me.NewRow,hogogMoavageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New hogogMoavageRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(hogogMoavageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent hogogMoavageRowChanged(Me, New hogogMoavageRowChangeEvent(CType(e.Row,hogogMoavageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent hogogMoavageRowChanging(Me, New hogogMoavageRowChangeEvent(CType(e.Row,hogogMoavageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent hogogMoavageRowDeleted(Me, New hogogMoavageRowChangeEvent(CType(e.Row,hogogMoavageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent hogogMoavageRowDeleting(Me, New hogogMoavageRowChangeEvent(CType(e.Row,hogogMoavageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovehogogMoavageRow(ByVal row As hogogMoavageRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSet1 = New DataSet1()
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
            attribute2.FixedValue = "hogogMoavageDataTable"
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
    Partial Public Class p_etlate_persnelDataTable
        Inherits Global.System.Data.TypedTableBase(Of p_etlate_persnelRow)
        
        Private columnpic As Global.System.Data.DataColumn
        
        Private columncode_p As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "p_etlate_persnel"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public Event p_etlate_persnelRowChanging As p_etlate_persnelRowChangeEventHandler
        
        Public Event p_etlate_persnelRowChanged As p_etlate_persnelRowChangeEventHandler
        
        Public Event p_etlate_persnelRowDeleting As p_etlate_persnelRowChangeEventHandler
        
        Public Event p_etlate_persnelRowDeleted As p_etlate_persnelRowChangeEventHandler
        
    End Class
    
End Class
