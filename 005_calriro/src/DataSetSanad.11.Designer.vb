Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetSanad
	Inherits Global.System.Data.DataSet
	
	Partial Public Class amalkarh_amar_hazine_tafziliDeh2ShowDataTable
		Inherits Global.System.Data.TypedTableBase(Of amalkarh_amar_hazine_tafziliDeh2ShowRow)
		
		Public Event amalkarh_amar_hazine_tafziliDeh2ShowRowDeleting As amalkarh_amar_hazine_tafziliDeh2ShowRowChangeEventHandler
		
		Public Event amalkarh_amar_hazine_tafziliDeh2ShowRowDeleted As amalkarh_amar_hazine_tafziliDeh2ShowRowChangeEventHandler
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Sub Addamalkarh_amar_hazine_tafziliDeh2ShowRow(ByVal row As amalkarh_amar_hazine_tafziliDeh2ShowRow)
			Me.Rows.Add(row)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Function Addamalkarh_amar_hazine_tafziliDeh2ShowRow(ByVal code_g As Integer, ByVal code_k As Integer, ByVal code_m As Integer, ByVal code_t As Integer, ByVal code_t2 As Integer, ByVal code_goroh As Integer, ByVal code_zirgoroh As Integer, ByVal code_m1 As Integer, ByVal code_m2 As Integer, ByVal code_m3 As Integer, ByVal mab_bad As Decimal, ByVal mab_bas As Decimal, ByVal code_hk As String, ByVal name_k As String, ByVal code_hm As String, ByVal name_mh As String, ByVal code_ht As String, ByVal name_t As String, ByVal code_h_t2 As String, ByVal name_t2 As String, ByVal code_boje As String, ByVal name_zv As String) As amalkarh_amar_hazine_tafziliDeh2ShowRow
			Dim rowamalkarh_amar_hazine_tafziliDeh2ShowRow As amalkarh_amar_hazine_tafziliDeh2ShowRow = CType(Me.NewRow,amalkarh_amar_hazine_tafziliDeh2ShowRow)
			Dim columnValuesArray() As Object = New Object() {code_g, code_k, code_m, code_t, code_t2, code_goroh, code_zirgoroh, code_m1, code_m2, code_m3, mab_bad, mab_bas, code_hk, name_k, code_hm, name_mh, code_ht, name_t, code_h_t2, name_t2, code_boje, name_zv}
			rowamalkarh_amar_hazine_tafziliDeh2ShowRow.ItemArray = columnValuesArray
			Me.Rows.Add(rowamalkarh_amar_hazine_tafziliDeh2ShowRow)
			Return rowamalkarh_amar_hazine_tafziliDeh2ShowRow
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overrides Function Clone() As Global.System.Data.DataTable
			Dim cln As amalkarh_amar_hazine_tafziliDeh2ShowDataTable = CType(MyBase.Clone,amalkarh_amar_hazine_tafziliDeh2ShowDataTable)
			cln.InitVars
			Return cln
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			Return New amalkarh_amar_hazine_tafziliDeh2ShowDataTable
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
		Public Function Newamalkarh_amar_hazine_tafziliDeh2ShowRow() As amalkarh_amar_hazine_tafziliDeh2ShowRow
			Return CType(Me.NewRow,amalkarh_amar_hazine_tafziliDeh2ShowRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			Return New amalkarh_amar_hazine_tafziliDeh2ShowRow(builder)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(amalkarh_amar_hazine_tafziliDeh2ShowRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			RaiseEvent amalkarh_amar_hazine_tafziliDeh2ShowRowChanged(Me, New amalkarh_amar_hazine_tafziliDeh2ShowRowChangeEvent(CType(e.Row,amalkarh_amar_hazine_tafziliDeh2ShowRow), e.Action))
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			RaiseEvent amalkarh_amar_hazine_tafziliDeh2ShowRowChanging(Me, New amalkarh_amar_hazine_tafziliDeh2ShowRowChangeEvent(CType(e.Row,amalkarh_amar_hazine_tafziliDeh2ShowRow), e.Action))
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			RaiseEvent amalkarh_amar_hazine_tafziliDeh2ShowRowDeleted(Me, New amalkarh_amar_hazine_tafziliDeh2ShowRowChangeEvent(CType(e.Row,amalkarh_amar_hazine_tafziliDeh2ShowRow), e.Action))
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			RaiseEvent amalkarh_amar_hazine_tafziliDeh2ShowRowDeleting(Me, New amalkarh_amar_hazine_tafziliDeh2ShowRowChangeEvent(CType(e.Row,amalkarh_amar_hazine_tafziliDeh2ShowRow), e.Action))
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub Removeamalkarh_amar_hazine_tafziliDeh2ShowRow(ByVal row As amalkarh_amar_hazine_tafziliDeh2ShowRow)
			Me.Rows.Remove(row)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
			Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
			Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
			Dim ds As DataSetSanad = New DataSetSanad
			Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
			any1.Namespace = "http://www.w3.org/2001/XMLSchema"
			any1.MinOccurs = New Decimal(0)
			any1.MaxOccurs = Decimal.MaxValue
			any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
			sequence.Items.Add(any1)
			Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
			any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
			any2.MinOccurs = New Decimal(1)
			any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
			sequence.Items.Add(any2)
			Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
			attribute1.Name = "namespace"
			attribute1.FixedValue = ds.Namespace
			type.Attributes.Add(attribute1)
			Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
			attribute2.Name = "tableTypeName"
			attribute2.FixedValue = "amalkarh_amar_hazine_tafziliDeh2ShowDataTable"
			type.Attributes.Add(attribute2)
			type.Particle = sequence
			Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
			If xs.Contains(dsSchema.TargetNamespace) Then
				Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
				Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
	Partial Public Class FactorFensaroDataTable
		Inherits Global.System.Data.TypedTableBase(Of FactorFensaroRow)
		
		Private columnNameDeh As Global.System.Data.DataColumn
		
		Private columnmab As Global.System.Data.DataColumn
		
		Private columnshhesab As Global.System.Data.DataColumn
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub New()
			MyBase.New
			Me.TableName = "FactorFensaro"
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
		Public ReadOnly Property NameDehColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNameDeh
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property mabColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnmab
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property shhesabColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnshhesab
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
		Public Default ReadOnly Property Item(ByVal index As Integer) As FactorFensaroRow
			Get
				Return CType(Me.Rows(index),FactorFensaroRow)
			End Get
		End Property
		
		Public Event FactorFensaroRowChanging As FactorFensaroRowChangeEventHandler
		
		Public Event FactorFensaroRowChanged As FactorFensaroRowChangeEventHandler
		
		Public Event FactorFensaroRowDeleting As FactorFensaroRowChangeEventHandler
		
		Public Event FactorFensaroRowDeleted As FactorFensaroRowChangeEventHandler
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Sub AddFactorFensaroRow(ByVal row As FactorFensaroRow)
			Me.Rows.Add(row)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Function AddFactorFensaroRow(ByVal NameDeh As String, ByVal mab As Decimal, ByVal shhesab As String) As FactorFensaroRow
			Dim rowFactorFensaroRow As FactorFensaroRow = CType(Me.NewRow,FactorFensaroRow)
			Dim columnValuesArray() As Object = New Object() {NameDeh, mab, shhesab}
			rowFactorFensaroRow.ItemArray = columnValuesArray
			Me.Rows.Add(rowFactorFensaroRow)
			Return rowFactorFensaroRow
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overrides Function Clone() As Global.System.Data.DataTable
			Dim cln As FactorFensaroDataTable = CType(MyBase.Clone,FactorFensaroDataTable)
			cln.InitVars
			Return cln
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			Return New FactorFensaroDataTable()
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Friend Sub InitVars()
			Me.columnNameDeh = MyBase.Columns("NameDeh")
			Me.columnmab = MyBase.Columns("mab")
			Me.columnshhesab = MyBase.Columns("shhesab")
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Sub InitClass()
			Me.columnNameDeh = New Global.System.Data.DataColumn("NameDeh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNameDeh)
			Me.columnmab = New Global.System.Data.DataColumn("mab", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnmab)
			Me.columnshhesab = New Global.System.Data.DataColumn("shhesab", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnshhesab)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function NewFactorFensaroRow() As FactorFensaroRow
			Return CType(Me.NewRow,FactorFensaroRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			Return New FactorFensaroRow(builder)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(FactorFensaroRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			RaiseEvent FactorFensaroRowChanged(Me, New FactorFensaroRowChangeEvent(CType(e.Row,FactorFensaroRow), e.Action))
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			RaiseEvent FactorFensaroRowChanging(Me, New FactorFensaroRowChangeEvent(CType(e.Row,FactorFensaroRow), e.Action))
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			RaiseEvent FactorFensaroRowDeleted(Me, New FactorFensaroRowChangeEvent(CType(e.Row,FactorFensaroRow), e.Action))
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			RaiseEvent FactorFensaroRowDeleting(Me, New FactorFensaroRowChangeEvent(CType(e.Row,FactorFensaroRow), e.Action))
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub RemoveFactorFensaroRow(ByVal row As FactorFensaroRow)
			Me.Rows.Remove(row)
		End Sub
		
	End Class
	
End Class
