Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class hogogDataTable
        Inherits Global.System.Data.TypedTableBase(Of hogogRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.hogogRowChangingEvent) Is Nothing) Then
                RaiseEvent hogogRowChanging(Me, New hogogRowChangeEvent(CType(e.Row,hogogRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.hogogRowDeletedEvent) Is Nothing) Then
                RaiseEvent hogogRowDeleted(Me, New hogogRowChangeEvent(CType(e.Row,hogogRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.hogogRowDeletingEvent) Is Nothing) Then
                RaiseEvent hogogRowDeleting(Me, New hogogRowChangeEvent(CType(e.Row,hogogRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovehogogRow(ByVal row As hogogRow)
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
            attribute2.FixedValue = "hogogDataTable"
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
    Public Class fish_hogogDataTable
        Inherits Global.System.Data.TypedTableBase(Of fish_hogogRow)
        
        Private columnname_karkard As Global.System.Data.DataColumn
        
        Private columnmagdar_karkard As Global.System.Data.DataColumn
        
        Private columnname_mazaya As Global.System.Data.DataColumn
        
        Private columnmagdar_mazaya As Global.System.Data.DataColumn
        
        Private columnname_kosorat As Global.System.Data.DataColumn
        
        Private columnmagdar_kosorat As Global.System.Data.DataColumn
        
        Private columncode_p As Global.System.Data.DataColumn
        
        Private columnname_p As Global.System.Data.DataColumn
        
        Private columnjam_kol As Global.System.Data.DataColumn
        
        Private columnname_mazaya1 As Global.System.Data.DataColumn
        
        Private columnmagdar_mazaya1 As Global.System.Data.DataColumn
        
        Private columnShomare As Global.System.Data.DataColumn
        
        Private columnname_dy As Global.System.Data.DataColumn
        
        Private columnname_kosorat1 As Global.System.Data.DataColumn
        
        Private columnmagdar_kosorat1 As Global.System.Data.DataColumn
        
        Private columnname_Vam As Global.System.Data.DataColumn
        
        Private columnmagdar_Vam As Global.System.Data.DataColumn
        
        Private columnmagdar_MandeVam As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "fish_hogog"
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
        Public ReadOnly Property name_karkardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_karkard
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property magdar_karkardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmagdar_karkard
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_mazayaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_mazaya
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property magdar_mazayaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmagdar_mazaya
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_kosoratColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_kosorat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property magdar_kosoratColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmagdar_kosorat
            End Get
        End Property
        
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
        Public ReadOnly Property jam_kolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjam_kol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_mazaya1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_mazaya1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property magdar_mazaya1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmagdar_mazaya1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShomareColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShomare
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_dyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_dy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_kosorat1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_kosorat1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property magdar_kosorat1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmagdar_kosorat1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_VamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_Vam
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property magdar_VamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmagdar_Vam
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property magdar_MandeVamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmagdar_MandeVam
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As fish_hogogRow
            Get
                Return CType(Me.Rows(index),fish_hogogRow)
            End Get
        End Property
        
        Public Event fish_hogogRowChanging As fish_hogogRowChangeEventHandler
        
        Public Event fish_hogogRowChanged As fish_hogogRowChangeEventHandler
        
        Public Event fish_hogogRowDeleting As fish_hogogRowChangeEventHandler
        
        Public Event fish_hogogRowDeleted As fish_hogogRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addfish_hogogRow(ByVal row As fish_hogogRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addfish_hogogRow(ByVal name_karkard As String, ByVal magdar_karkard As String, ByVal name_mazaya As String, ByVal magdar_mazaya As Decimal, ByVal name_kosorat As String, ByVal magdar_kosorat As Decimal, ByVal code_p As String, ByVal name_p As String, ByVal jam_kol As Decimal, ByVal name_mazaya1 As String, ByVal magdar_mazaya1 As Decimal, ByVal Shomare As String, ByVal name_dy As String, ByVal name_kosorat1 As String, ByVal magdar_kosorat1 As Decimal, ByVal name_Vam As String, ByVal magdar_Vam As Decimal, ByVal magdar_MandeVam As Decimal) As fish_hogogRow
            Dim rowfish_hogogRow As fish_hogogRow = CType(Me.NewRow,fish_hogogRow)
            Dim columnValuesArray() As Object = New Object() {name_karkard, magdar_karkard, name_mazaya, magdar_mazaya, name_kosorat, magdar_kosorat, code_p, name_p, jam_kol, name_mazaya1, magdar_mazaya1, Shomare, name_dy, name_kosorat1, magdar_kosorat1, name_Vam, magdar_Vam, magdar_MandeVam}
            rowfish_hogogRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowfish_hogogRow)
            Return rowfish_hogogRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As fish_hogogDataTable = CType(MyBase.Clone,fish_hogogDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New fish_hogogDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnname_karkard = MyBase.Columns("name_karkard")
            Me.columnmagdar_karkard = MyBase.Columns("magdar_karkard")
            Me.columnname_mazaya = MyBase.Columns("name_mazaya")
            Me.columnmagdar_mazaya = MyBase.Columns("magdar_mazaya")
            Me.columnname_kosorat = MyBase.Columns("name_kosorat")
            Me.columnmagdar_kosorat = MyBase.Columns("magdar_kosorat")
            Me.columncode_p = MyBase.Columns("code_p")
            Me.columnname_p = MyBase.Columns("name_p")
            Me.columnjam_kol = MyBase.Columns("jam_kol")
            Me.columnname_mazaya1 = MyBase.Columns("name_mazaya1")
            Me.columnmagdar_mazaya1 = MyBase.Columns("magdar_mazaya1")
            Me.columnShomare = MyBase.Columns("Shomare")
            Me.columnname_dy = MyBase.Columns("name_dy")
            Me.columnname_kosorat1 = MyBase.Columns("name_kosorat1")
            Me.columnmagdar_kosorat1 = MyBase.Columns("magdar_kosorat1")
            Me.columnname_Vam = MyBase.Columns("name_Vam")
            Me.columnmagdar_Vam = MyBase.Columns("magdar_Vam")
            Me.columnmagdar_MandeVam = MyBase.Columns("magdar_MandeVam")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnname_karkard = New Global.System.Data.DataColumn("name_karkard", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_karkard)
            Me.columnmagdar_karkard = New Global.System.Data.DataColumn("magdar_karkard", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmagdar_karkard)
            Me.columnname_mazaya = New Global.System.Data.DataColumn("name_mazaya", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_mazaya)
            Me.columnmagdar_mazaya = New Global.System.Data.DataColumn("magdar_mazaya", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmagdar_mazaya)
            Me.columnname_kosorat = New Global.System.Data.DataColumn("name_kosorat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_kosorat)
            Me.columnmagdar_kosorat = New Global.System.Data.DataColumn("magdar_kosorat", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmagdar_kosorat)
            Me.columncode_p = New Global.System.Data.DataColumn("code_p", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_p)
            Me.columnname_p = New Global.System.Data.DataColumn("name_p", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_p)
            Me.columnjam_kol = New Global.System.Data.DataColumn("jam_kol", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjam_kol)
            Me.columnname_mazaya1 = New Global.System.Data.DataColumn("name_mazaya1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_mazaya1)
            Me.columnmagdar_mazaya1 = New Global.System.Data.DataColumn("magdar_mazaya1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmagdar_mazaya1)
            Me.columnShomare = New Global.System.Data.DataColumn("Shomare", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShomare)
            Me.columnname_dy = New Global.System.Data.DataColumn("name_dy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_dy)
            Me.columnname_kosorat1 = New Global.System.Data.DataColumn("name_kosorat1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_kosorat1)
            Me.columnmagdar_kosorat1 = New Global.System.Data.DataColumn("magdar_kosorat1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmagdar_kosorat1)
            Me.columnname_Vam = New Global.System.Data.DataColumn("name_Vam", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_Vam)
            Me.columnmagdar_Vam = New Global.System.Data.DataColumn("magdar_Vam", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmagdar_Vam)
            Me.columnmagdar_MandeVam = New Global.System.Data.DataColumn("magdar_MandeVam", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmagdar_MandeVam)
            Me.columnname_mazaya1.Caption = "name_mazaya"
            Me.columnmagdar_mazaya1.Caption = "magdar_mazaya"
            Me.columnname_kosorat1.Caption = "name_kosorat"
            Me.columnmagdar_kosorat1.Caption = "magdar_kosorat"
            Me.columnname_Vam.Caption = "name_kosorat"
            Me.columnmagdar_Vam.Caption = "magdar_kosorat"
            Me.columnmagdar_MandeVam.Caption = "magdar_kosorat"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newfish_hogogRow() As fish_hogogRow
            Return CType(Me.NewRow,fish_hogogRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New fish_hogogRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(fish_hogogRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.fish_hogogRowChangedEvent) Is Nothing) Then
                RaiseEvent fish_hogogRowChanged(Me, New fish_hogogRowChangeEvent(CType(e.Row,fish_hogogRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.fish_hogogRowChangingEvent) Is Nothing) Then
                RaiseEvent fish_hogogRowChanging(Me, New fish_hogogRowChangeEvent(CType(e.Row,fish_hogogRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.fish_hogogRowDeletedEvent) Is Nothing) Then
                RaiseEvent fish_hogogRowDeleted(Me, New fish_hogogRowChangeEvent(CType(e.Row,fish_hogogRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.fish_hogogRowDeletingEvent) Is Nothing) Then
                RaiseEvent fish_hogogRowDeleting(Me, New fish_hogogRowChangeEvent(CType(e.Row,fish_hogogRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removefish_hogogRow(ByVal row As fish_hogogRow)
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
            attribute2.FixedValue = "fish_hogogDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class list_hogog_bangDataTable
        Inherits Global.System.Data.TypedTableBase(Of list_hogog_bangRow)
        
        Private columnradif As Global.System.Data.DataColumn
        
        Private columncode_p As Global.System.Data.DataColumn
        
        Private columnname_p As Global.System.Data.DataColumn
        
        Private columnsh_hasab As Global.System.Data.DataColumn
        
        Private columnmablag As Global.System.Data.DataColumn
        
        Private columnSharh As Global.System.Data.DataColumn
        
        Private columnCodeM As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "list_hogog_bang"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public Event list_hogog_bangRowChanging As list_hogog_bangRowChangeEventHandler
        
        Public Event list_hogog_bangRowChanged As list_hogog_bangRowChangeEventHandler
        
        Public Event list_hogog_bangRowDeleting As list_hogog_bangRowChangeEventHandler
        
        Public Event list_hogog_bangRowDeleted As list_hogog_bangRowChangeEventHandler
        
    End Class
    
End Class
