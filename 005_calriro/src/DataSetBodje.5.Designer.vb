Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_baravard_eatabarat_jari_showDataTable
        Inherits Global.System.Data.TypedTableBase(Of budje_baravard_eatabarat_jari_showRow)
        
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
            attribute2.FixedValue = "budje_baravard_eatabarat_jari_showDataTable"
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
    Partial Public Class budje_pishnahadi_hazineomrani_manabetamin_showDataTable
        Inherits Global.System.Data.TypedTableBase(Of budje_pishnahadi_hazineomrani_manabetamin_showRow)
        
        Private columncode_hm As Global.System.Data.DataColumn
        
        Private columnname_m As Global.System.Data.DataColumn
        
        Private columncode_hk As Global.System.Data.DataColumn
        
        Private columnname_k As Global.System.Data.DataColumn
        
        Private columncode_ht As Global.System.Data.DataColumn
        
        Private columnname_t As Global.System.Data.DataColumn
        
        Private columncode_h_t2 As Global.System.Data.DataColumn
        
        Private columnname_t2 As Global.System.Data.DataColumn
        
        Private columnsalmali As Global.System.Data.DataColumn
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columncode_k As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_t As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columncode_t2 As Global.System.Data.DataColumn
        
        Private columnpi_manbae_tamin As Global.System.Data.DataColumn
        
        Private columnpi_etabar_pishnahadi As Global.System.Data.DataColumn
        
        Private columnms_manbae_tamin As Global.System.Data.DataColumn
        
        Private columnms_etabar_pishnahadi As Global.System.Data.DataColumn
        
        Private columnmt_manbae_tamin As Global.System.Data.DataColumn
        
        Private columnmt_etabar_pishnahadi As Global.System.Data.DataColumn
        
        Private columnp_mt_manbae_tamin As Global.System.Data.DataColumn
        
        Private columnp_mt_etabar_pishnahadi As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "budje_pishnahadi_hazineomrani_manabetamin_show"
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
        Public ReadOnly Property code_hmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_hm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_m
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
        Public ReadOnly Property salmaliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsalmali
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
        Public ReadOnly Property code_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_manbae_taminColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_manbae_tamin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_etabar_pishnahadiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_etabar_pishnahadi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_manbae_taminColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_manbae_tamin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_etabar_pishnahadiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_etabar_pishnahadi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_manbae_taminColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_manbae_tamin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_etabar_pishnahadiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_etabar_pishnahadi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_manbae_taminColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_manbae_tamin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_etabar_pishnahadiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_etabar_pishnahadi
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As budje_pishnahadi_hazineomrani_manabetamin_showRow
            Get
                Return CType(Me.Rows(index),budje_pishnahadi_hazineomrani_manabetamin_showRow)
            End Get
        End Property
        
        Public Event budje_pishnahadi_hazineomrani_manabetamin_showRowChanging As budje_pishnahadi_hazineomrani_manabetamin_showRowChangeEventHandler
        
        Public Event budje_pishnahadi_hazineomrani_manabetamin_showRowChanged As budje_pishnahadi_hazineomrani_manabetamin_showRowChangeEventHandler
        
        Public Event budje_pishnahadi_hazineomrani_manabetamin_showRowDeleting As budje_pishnahadi_hazineomrani_manabetamin_showRowChangeEventHandler
        
        Public Event budje_pishnahadi_hazineomrani_manabetamin_showRowDeleted As budje_pishnahadi_hazineomrani_manabetamin_showRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addbudje_pishnahadi_hazineomrani_manabetamin_showRow(ByVal row As budje_pishnahadi_hazineomrani_manabetamin_showRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addbudje_pishnahadi_hazineomrani_manabetamin_showRow(ByVal code_hm As String, ByVal name_m As String, ByVal code_hk As String, ByVal name_k As String, ByVal code_ht As String, ByVal name_t As String, ByVal code_h_t2 As String, ByVal name_t2 As String, ByVal salmali As Integer, ByVal code_g As Integer, ByVal code_k As Integer, ByVal code_m As Integer, ByVal code_t As Integer, ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String, ByVal code_t2 As Integer, ByVal pi_manbae_tamin As String, ByVal pi_etabar_pishnahadi As Decimal, ByVal ms_manbae_tamin As String, ByVal ms_etabar_pishnahadi As Decimal, ByVal mt_manbae_tamin As String, ByVal mt_etabar_pishnahadi As Decimal, ByVal p_mt_manbae_tamin As String, ByVal p_mt_etabar_pishnahadi As Decimal) As budje_pishnahadi_hazineomrani_manabetamin_showRow
            Dim rowbudje_pishnahadi_hazineomrani_manabetamin_showRow As budje_pishnahadi_hazineomrani_manabetamin_showRow = CType(Me.NewRow,budje_pishnahadi_hazineomrani_manabetamin_showRow)
            Dim columnValuesArray() As Object = New Object() {code_hm, name_m, code_hk, name_k, code_ht, name_t, code_h_t2, name_t2, salmali, code_g, code_k, code_m, code_t, code_a, code_sh, code_b, code_da, code_dy, code_t2, pi_manbae_tamin, pi_etabar_pishnahadi, ms_manbae_tamin, ms_etabar_pishnahadi, mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi}
            rowbudje_pishnahadi_hazineomrani_manabetamin_showRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowbudje_pishnahadi_hazineomrani_manabetamin_showRow)
            Return rowbudje_pishnahadi_hazineomrani_manabetamin_showRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As budje_pishnahadi_hazineomrani_manabetamin_showDataTable = CType(MyBase.Clone,budje_pishnahadi_hazineomrani_manabetamin_showDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New budje_pishnahadi_hazineomrani_manabetamin_showDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncode_hm = MyBase.Columns("code_hm")
            Me.columnname_m = MyBase.Columns("name_m")
            Me.columncode_hk = MyBase.Columns("code_hk")
            Me.columnname_k = MyBase.Columns("name_k")
            Me.columncode_ht = MyBase.Columns("code_ht")
            Me.columnname_t = MyBase.Columns("name_t")
            Me.columncode_h_t2 = MyBase.Columns("code_h_t2")
            Me.columnname_t2 = MyBase.Columns("name_t2")
            Me.columnsalmali = MyBase.Columns("salmali")
            Me.columncode_g = MyBase.Columns("code_g")
            Me.columncode_k = MyBase.Columns("code_k")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columncode_t = MyBase.Columns("code_t")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columncode_t2 = MyBase.Columns("code_t2")
            Me.columnpi_manbae_tamin = MyBase.Columns("pi_manbae_tamin")
            Me.columnpi_etabar_pishnahadi = MyBase.Columns("pi_etabar_pishnahadi")
            Me.columnms_manbae_tamin = MyBase.Columns("ms_manbae_tamin")
            Me.columnms_etabar_pishnahadi = MyBase.Columns("ms_etabar_pishnahadi")
            Me.columnmt_manbae_tamin = MyBase.Columns("mt_manbae_tamin")
            Me.columnmt_etabar_pishnahadi = MyBase.Columns("mt_etabar_pishnahadi")
            Me.columnp_mt_manbae_tamin = MyBase.Columns("p_mt_manbae_tamin")
            Me.columnp_mt_etabar_pishnahadi = MyBase.Columns("p_mt_etabar_pishnahadi")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncode_hm = New Global.System.Data.DataColumn("code_hm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hm)
            Me.columnname_m = New Global.System.Data.DataColumn("name_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_m)
            Me.columncode_hk = New Global.System.Data.DataColumn("code_hk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hk)
            Me.columnname_k = New Global.System.Data.DataColumn("name_k", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_k)
            Me.columncode_ht = New Global.System.Data.DataColumn("code_ht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_ht)
            Me.columnname_t = New Global.System.Data.DataColumn("name_t", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_t)
            Me.columncode_h_t2 = New Global.System.Data.DataColumn("code_h_t2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h_t2)
            Me.columnname_t2 = New Global.System.Data.DataColumn("name_t2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_t2)
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
            Me.columncode_g = New Global.System.Data.DataColumn("code_g", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_g)
            Me.columncode_k = New Global.System.Data.DataColumn("code_k", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_k)
            Me.columncode_m = New Global.System.Data.DataColumn("code_m", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m)
            Me.columncode_t = New Global.System.Data.DataColumn("code_t", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t)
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
            Me.columncode_t2 = New Global.System.Data.DataColumn("code_t2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2)
            Me.columnpi_manbae_tamin = New Global.System.Data.DataColumn("pi_manbae_tamin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_manbae_tamin)
            Me.columnpi_etabar_pishnahadi = New Global.System.Data.DataColumn("pi_etabar_pishnahadi", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpi_etabar_pishnahadi)
            Me.columnms_manbae_tamin = New Global.System.Data.DataColumn("ms_manbae_tamin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_manbae_tamin)
            Me.columnms_etabar_pishnahadi = New Global.System.Data.DataColumn("ms_etabar_pishnahadi", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnms_etabar_pishnahadi)
            Me.columnmt_manbae_tamin = New Global.System.Data.DataColumn("mt_manbae_tamin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_manbae_tamin)
            Me.columnmt_etabar_pishnahadi = New Global.System.Data.DataColumn("mt_etabar_pishnahadi", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmt_etabar_pishnahadi)
            Me.columnp_mt_manbae_tamin = New Global.System.Data.DataColumn("p_mt_manbae_tamin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_manbae_tamin)
            Me.columnp_mt_etabar_pishnahadi = New Global.System.Data.DataColumn("p_mt_etabar_pishnahadi", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_mt_etabar_pishnahadi)
            Me.columncode_hm.MaxLength = 15
            Me.columnname_m.MaxLength = 250
            Me.columncode_hk.MaxLength = 15
            Me.columnname_k.MaxLength = 250
            Me.columncode_ht.MaxLength = 15
            Me.columnname_t.MaxLength = 150
            Me.columncode_h_t2.MaxLength = 15
            Me.columnname_t2.MaxLength = 150
            Me.columncode_m.ReadOnly = true
            Me.columncode_t.ReadOnly = true
            Me.columncode_a.MaxLength = 10
            Me.columncode_sh.MaxLength = 10
            Me.columncode_b.MaxLength = 10
            Me.columncode_da.MaxLength = 10
            Me.columncode_dy.MaxLength = 10
            Me.columncode_t2.ReadOnly = true
            Me.columnpi_manbae_tamin.MaxLength = 150
            Me.columnms_manbae_tamin.MaxLength = 150
            Me.columnmt_manbae_tamin.MaxLength = 150
            Me.columnp_mt_manbae_tamin.MaxLength = 150
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newbudje_pishnahadi_hazineomrani_manabetamin_showRow() As budje_pishnahadi_hazineomrani_manabetamin_showRow
            Return CType(Me.NewRow,budje_pishnahadi_hazineomrani_manabetamin_showRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New budje_pishnahadi_hazineomrani_manabetamin_showRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(budje_pishnahadi_hazineomrani_manabetamin_showRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.budje_pishnahadi_hazineomrani_manabetamin_showRowChangedEvent) Is Nothing) Then
                RaiseEvent budje_pishnahadi_hazineomrani_manabetamin_showRowChanged(Me, New budje_pishnahadi_hazineomrani_manabetamin_showRowChangeEvent(CType(e.Row,budje_pishnahadi_hazineomrani_manabetamin_showRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.budje_pishnahadi_hazineomrani_manabetamin_showRowChangingEvent) Is Nothing) Then
                RaiseEvent budje_pishnahadi_hazineomrani_manabetamin_showRowChanging(Me, New budje_pishnahadi_hazineomrani_manabetamin_showRowChangeEvent(CType(e.Row,budje_pishnahadi_hazineomrani_manabetamin_showRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.budje_pishnahadi_hazineomrani_manabetamin_showRowDeletedEvent) Is Nothing) Then
                RaiseEvent budje_pishnahadi_hazineomrani_manabetamin_showRowDeleted(Me, New budje_pishnahadi_hazineomrani_manabetamin_showRowChangeEvent(CType(e.Row,budje_pishnahadi_hazineomrani_manabetamin_showRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
