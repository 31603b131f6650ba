Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_pishnahadi_hazineomrani_manabetamin_showDataTable
        Inherits Global.System.Data.TypedTableBase(Of budje_pishnahadi_hazineomrani_manabetamin_showRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent budje_pishnahadi_hazineomrani_manabetamin_showRowDeleting(Me, New budje_pishnahadi_hazineomrani_manabetamin_showRowChangeEvent(CType(e.Row,budje_pishnahadi_hazineomrani_manabetamin_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removebudje_pishnahadi_hazineomrani_manabetamin_showRow(ByVal row As budje_pishnahadi_hazineomrani_manabetamin_showRow)
            Me.Rows.Remove(row)
        End Sub
        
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
            attribute2.FixedValue = "budje_pishnahadi_hazineomrani_manabetamin_showDataTable"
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
    Partial Public Class budje_pishnahadi_hazineomraniDataTable
        Inherits Global.System.Data.TypedTableBase(Of budje_pishnahadi_hazineomraniRow)
        
        Private columnsalmali As Global.System.Data.DataColumn
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columncode_k As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_t As Global.System.Data.DataColumn
        
        Private columncode_t2 As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columnpi_salshoro As Global.System.Data.DataColumn
        
        Private columnpi_salpayan As Global.System.Data.DataColumn
        
        Private columnpi_modateejra As Global.System.Data.DataColumn
        
        Private columnpi_olaviat As Global.System.Data.DataColumn
        
        Private columnpi_address As Global.System.Data.DataColumn
        
        Private columnpi_karfarma As Global.System.Data.DataColumn
        
        Private columnpi_paymani As Global.System.Data.DataColumn
        
        Private columnpi_amani As Global.System.Data.DataColumn
        
        Private columnpi_garardadi As Global.System.Data.DataColumn
        
        Private columnpi_sayer As Global.System.Data.DataColumn
        
        Private columnpi_moamalati As Global.System.Data.DataColumn
        
        Private columnpi_tamalok As Global.System.Data.DataColumn
        
        Private columnpi_ejrayi As Global.System.Data.DataColumn
        
        Private columnpi_jadid As Global.System.Data.DataColumn
        
        Private columnpi_nimasakhte As Global.System.Data.DataColumn
        
        Private columnpi_mostamer As Global.System.Data.DataColumn
        
        Private columnms_salshoro As Global.System.Data.DataColumn
        
        Private columnms_salpayan As Global.System.Data.DataColumn
        
        Private columnms_modateejra As Global.System.Data.DataColumn
        
        Private columnms_olaviat As Global.System.Data.DataColumn
        
        Private columnms_address As Global.System.Data.DataColumn
        
        Private columnms_karfarma As Global.System.Data.DataColumn
        
        Private columnms_paymani As Global.System.Data.DataColumn
        
        Private columnms_amani As Global.System.Data.DataColumn
        
        Private columnms_garardadi As Global.System.Data.DataColumn
        
        Private columnms_sayer As Global.System.Data.DataColumn
        
        Private columnms_moamalati As Global.System.Data.DataColumn
        
        Private columnms_tamalok As Global.System.Data.DataColumn
        
        Private columnms_ejrayi As Global.System.Data.DataColumn
        
        Private columnms_jadid As Global.System.Data.DataColumn
        
        Private columnms_nimasakhte As Global.System.Data.DataColumn
        
        Private columnms_mostamer As Global.System.Data.DataColumn
        
        Private columnmt_salshoro As Global.System.Data.DataColumn
        
        Private columnmt_salpayan As Global.System.Data.DataColumn
        
        Private columnmt_modateejra As Global.System.Data.DataColumn
        
        Private columnmt_olaviat As Global.System.Data.DataColumn
        
        Private columnmt_address As Global.System.Data.DataColumn
        
        Private columnmt_karfarma As Global.System.Data.DataColumn
        
        Private columnmt_paymani As Global.System.Data.DataColumn
        
        Private columnmt_amani As Global.System.Data.DataColumn
        
        Private columnmt_garardadi As Global.System.Data.DataColumn
        
        Private columnmt_sayer As Global.System.Data.DataColumn
        
        Private columnmt_moamalati As Global.System.Data.DataColumn
        
        Private columnmt_tamalok As Global.System.Data.DataColumn
        
        Private columnmt_ejrayi As Global.System.Data.DataColumn
        
        Private columnmt_jadid As Global.System.Data.DataColumn
        
        Private columnmt_nimasakhte As Global.System.Data.DataColumn
        
        Private columnmt_mostamer As Global.System.Data.DataColumn
        
        Private columnp_mt_salshoro As Global.System.Data.DataColumn
        
        Private columnp_mt_salpayan As Global.System.Data.DataColumn
        
        Private columnp_mt_modateejra As Global.System.Data.DataColumn
        
        Private columnp_mt_olaviat As Global.System.Data.DataColumn
        
        Private columnp_mt_address As Global.System.Data.DataColumn
        
        Private columnp_mt_karfarma As Global.System.Data.DataColumn
        
        Private columnp_mt_paymani As Global.System.Data.DataColumn
        
        Private columnp_mt_amani As Global.System.Data.DataColumn
        
        Private columnp_mt_garardadi As Global.System.Data.DataColumn
        
        Private columnp_mt_sayer As Global.System.Data.DataColumn
        
        Private columnp_mt_moamalati As Global.System.Data.DataColumn
        
        Private columnp_mt_tamalok As Global.System.Data.DataColumn
        
        Private columnp_mt_ejrayi As Global.System.Data.DataColumn
        
        Private columnp_mt_jadid As Global.System.Data.DataColumn
        
        Private columnp_mt_nimasakhte As Global.System.Data.DataColumn
        
        Private columnp_mt_mostamer As Global.System.Data.DataColumn
        
        Private columnflag As Global.System.Data.DataColumn
        
        Private columnpi_sabt As Global.System.Data.DataColumn
        
        Private columnms_sabt As Global.System.Data.DataColumn
        
        Private columnmt_sabt As Global.System.Data.DataColumn
        
        Private columnp_mt_sabt As Global.System.Data.DataColumn
        
        Private columnflag_mosavab As Global.System.Data.DataColumn
        
        Private columnflag_p_motamem As Global.System.Data.DataColumn
        
        Private columnflag_motamem As Global.System.Data.DataColumn
        
        Private columnDateSabt As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "budje_pishnahadi_hazineomrani"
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
        Public ReadOnly Property pi_salshoroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_salshoro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_salpayanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_salpayan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_modateejraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_modateejra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_olaviatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_olaviat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_address
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_karfarmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_karfarma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_paymaniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_paymani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_amaniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_amani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_garardadiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_garardadi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_sayerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_sayer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_moamalatiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_moamalati
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_tamalokColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_tamalok
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_ejrayiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_ejrayi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_jadidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_jadid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_nimasakhteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_nimasakhte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_mostamerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_mostamer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_salshoroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_salshoro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_salpayanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_salpayan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_modateejraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_modateejra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_olaviatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_olaviat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_address
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_karfarmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_karfarma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_paymaniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_paymani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_amaniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_amani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_garardadiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_garardadi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_sayerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_sayer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_moamalatiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_moamalati
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_tamalokColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_tamalok
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_ejrayiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_ejrayi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_jadidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_jadid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_nimasakhteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_nimasakhte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_mostamerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_mostamer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_salshoroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_salshoro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_salpayanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_salpayan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_modateejraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_modateejra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_olaviatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_olaviat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_address
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_karfarmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_karfarma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_paymaniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_paymani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_amaniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_amani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_garardadiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_garardadi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_sayerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_sayer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_moamalatiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_moamalati
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_tamalokColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_tamalok
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_ejrayiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_ejrayi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_jadidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_jadid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_nimasakhteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_nimasakhte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_mostamerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_mostamer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_salshoroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_salshoro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_salpayanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_salpayan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_modateejraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_modateejra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_olaviatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_olaviat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_address
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_karfarmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_karfarma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_paymaniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_paymani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_amaniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_amani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_garardadiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_garardadi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_sayerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_sayer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_moamalatiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_moamalati
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_tamalokColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_tamalok
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_ejrayiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_ejrayi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_jadidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_jadid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_nimasakhteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_nimasakhte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_mostamerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_mostamer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property flagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pi_sabtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpi_sabt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ms_sabtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnms_sabt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mt_sabtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmt_sabt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_mt_sabtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_mt_sabt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property flag_mosavabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflag_mosavab
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property flag_p_motamemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflag_p_motamem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property flag_motamemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflag_motamem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateSabtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateSabt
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As budje_pishnahadi_hazineomraniRow
            Get
                Return CType(Me.Rows(index),budje_pishnahadi_hazineomraniRow)
            End Get
        End Property
        
        Public Event budje_pishnahadi_hazineomraniRowChanging As budje_pishnahadi_hazineomraniRowChangeEventHandler
        
        Public Event budje_pishnahadi_hazineomraniRowChanged As budje_pishnahadi_hazineomraniRowChangeEventHandler
        
        Public Event budje_pishnahadi_hazineomraniRowDeleting As budje_pishnahadi_hazineomraniRowChangeEventHandler
        
        Public Event budje_pishnahadi_hazineomraniRowDeleted As budje_pishnahadi_hazineomraniRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addbudje_pishnahadi_hazineomraniRow(ByVal row As budje_pishnahadi_hazineomraniRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
