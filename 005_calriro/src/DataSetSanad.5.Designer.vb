Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ChapSanadKoliDataTable
        Inherits Global.System.Data.TypedTableBase(Of ChapSanadKoliRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddChapSanadKoliRow(ByVal noesanad As String, ByVal code_s As Integer, ByVal date_s As String, ByVal r As Integer, ByVal code_h_m As String, ByVal name_h_m As String, ByVal sharh As String, ByVal sharh_articl As String, ByVal mab_bad As Decimal, ByVal mab_bas As Decimal, ByVal taraz As Boolean, ByVal shomareA As String, ByVal salmali As Integer) As ChapSanadKoliRow
            Dim rowChapSanadKoliRow As ChapSanadKoliRow = CType(Me.NewRow,ChapSanadKoliRow)
            Dim columnValuesArray() As Object = New Object() {noesanad, code_s, date_s, r, code_h_m, name_h_m, sharh, sharh_articl, mab_bad, mab_bas, taraz, shomareA, salmali}
            rowChapSanadKoliRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowChapSanadKoliRow)
            Return rowChapSanadKoliRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ChapSanadKoliDataTable = CType(MyBase.Clone,ChapSanadKoliDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ChapSanadKoliDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnnoesanad = MyBase.Columns("noesanad")
            Me.columncode_s = MyBase.Columns("code_s")
            Me.columndate_s = MyBase.Columns("date_s")
            Me.columnr = MyBase.Columns("r")
            Me.columncode_h_m = MyBase.Columns("code_h_m")
            Me.columnname_h_m = MyBase.Columns("name_h_m")
            Me.columnsharh = MyBase.Columns("sharh")
            Me.columnsharh_articl = MyBase.Columns("sharh_articl")
            Me.columnmab_bad = MyBase.Columns("mab_bad")
            Me.columnmab_bas = MyBase.Columns("mab_bas")
            Me.columntaraz = MyBase.Columns("taraz")
            Me.columnshomareA = MyBase.Columns("shomareA")
            Me.columnsalmali = MyBase.Columns("salmali")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnnoesanad = New Global.System.Data.DataColumn("noesanad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoesanad)
            Me.columncode_s = New Global.System.Data.DataColumn("code_s", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_s)
            Me.columndate_s = New Global.System.Data.DataColumn("date_s", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_s)
            Me.columnr = New Global.System.Data.DataColumn("r", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnr)
            Me.columncode_h_m = New Global.System.Data.DataColumn("code_h_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h_m)
            Me.columnname_h_m = New Global.System.Data.DataColumn("name_h_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_h_m)
            Me.columnsharh = New Global.System.Data.DataColumn("sharh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsharh)
            Me.columnsharh_articl = New Global.System.Data.DataColumn("sharh_articl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsharh_articl)
            Me.columnmab_bad = New Global.System.Data.DataColumn("mab_bad", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_bad)
            Me.columnmab_bas = New Global.System.Data.DataColumn("mab_bas", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_bas)
            Me.columntaraz = New Global.System.Data.DataColumn("taraz", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntaraz)
            Me.columnshomareA = New Global.System.Data.DataColumn("shomareA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshomareA)
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
            Me.columnnoesanad.ReadOnly = true
            Me.columnnoesanad.MaxLength = 8
            Me.columncode_s.AllowDBNull = false
            Me.columndate_s.MaxLength = 10
            Me.columnr.AllowDBNull = false
            Me.columncode_h_m.ReadOnly = true
            Me.columncode_h_m.MaxLength = 20
            Me.columnname_h_m.ReadOnly = true
            Me.columnname_h_m.MaxLength = 250
            Me.columnsharh.MaxLength = 500
            Me.columnsharh_articl.MaxLength = 500
            Me.columnshomareA.ReadOnly = true
            Me.columnshomareA.MaxLength = 50
            Me.columnsalmali.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewChapSanadKoliRow() As ChapSanadKoliRow
            Return CType(Me.NewRow,ChapSanadKoliRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ChapSanadKoliRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ChapSanadKoliRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ChapSanadKoliRowChangedEvent) Is Nothing) Then
                RaiseEvent ChapSanadKoliRowChanged(Me, New ChapSanadKoliRowChangeEvent(CType(e.Row,ChapSanadKoliRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ChapSanadKoliRowChangingEvent) Is Nothing) Then
                RaiseEvent ChapSanadKoliRowChanging(Me, New ChapSanadKoliRowChangeEvent(CType(e.Row,ChapSanadKoliRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ChapSanadKoliRowDeletedEvent) Is Nothing) Then
                RaiseEvent ChapSanadKoliRowDeleted(Me, New ChapSanadKoliRowChangeEvent(CType(e.Row,ChapSanadKoliRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ChapSanadKoliRowDeletingEvent) Is Nothing) Then
                RaiseEvent ChapSanadKoliRowDeleting(Me, New ChapSanadKoliRowChangeEvent(CType(e.Row,ChapSanadKoliRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveChapSanadKoliRow(ByVal row As ChapSanadKoliRow)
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
            attribute2.FixedValue = "ChapSanadKoliDataTable"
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
    Partial Public Class samatDataTable
        Inherits Global.System.Data.TypedTableBase(Of samatRow)
        
        Private columnname1 As Global.System.Data.DataColumn
        
        Private columnname2 As Global.System.Data.DataColumn
        
        Private columnname3 As Global.System.Data.DataColumn
        
        Private columnname4 As Global.System.Data.DataColumn
        
        Private columnsamat1 As Global.System.Data.DataColumn
        
        Private columnsamat2 As Global.System.Data.DataColumn
        
        Private columnsamat3 As Global.System.Data.DataColumn
        
        Private columnsamat4 As Global.System.Data.DataColumn
        
        Private columntayid_karbar As Global.System.Data.DataColumn
        
        Private columntayid_poshtiban As Global.System.Data.DataColumn
        
        Private columnkontrol_boje As Global.System.Data.DataColumn
        
        Private columnkotrol_sh_chek As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columnkotrol_sh_fish As Global.System.Data.DataColumn
        
        Private columnchap As Global.System.Data.DataColumn
        
        Private columnnew_sanad As Global.System.Data.DataColumn
        
        Private columnh_v As Global.System.Data.DataColumn
        
        Private columnh_m As Global.System.Data.DataColumn
        
        Private columnh_p As Global.System.Data.DataColumn
        
        Private columnh_b As Global.System.Data.DataColumn
        
        Private columnh_ch As Global.System.Data.DataColumn
        
        Private columnh_c As Global.System.Data.DataColumn
        
        Private columnform_main As Global.System.Data.DataColumn
        
        Private columntadad_chap_barge_chek As Global.System.Data.DataColumn
        
        Private columnAmzakonandeDafater As Global.System.Data.DataColumn
        
        Private columnAmzakonandeTaraz As Global.System.Data.DataColumn
        
        Private columnAmzakonandeDaryaft As Global.System.Data.DataColumn
        
        Private columnAmzakonandePardakht As Global.System.Data.DataColumn
        
        Private columnEmzaSanad As Global.System.Data.DataColumn
        
        Private columnSheklChapDaryaft As Global.System.Data.DataColumn
        
        Private columnSheklChapListbank As Global.System.Data.DataColumn
        
        Private columnTakrarArtiklSanad As Global.System.Data.DataColumn
        
        Private columnKontrolSabtDaramadha As Global.System.Data.DataColumn
        
        Private columnCopySharhKoli As Global.System.Data.DataColumn
        
        Private columnCopyNameHesab As Global.System.Data.DataColumn
        
        Private columnsarrasid_chek_daryafti As Global.System.Data.DataColumn
        
        Private columnNoeChepSanad As Global.System.Data.DataColumn
        
        Private columnFormatSanadhazine As Global.System.Data.DataColumn
        
        Private columnSortListBank As Global.System.Data.DataColumn
        
        Private columnNoeChapFish As Global.System.Data.DataColumn
        
        Private columnTabileArgamBeMelion As Global.System.Data.DataColumn
        
        Private columnFormaResidChek As Global.System.Data.DataColumn
        
        Private columnsabtdaramad As Global.System.Data.DataColumn
        
        Private columnPishnahadDarvagh As Global.System.Data.DataColumn
        
        Private columnPakupVaSanad As Global.System.Data.DataColumn
        
        Private columnControlDateSanad As Global.System.Data.DataColumn
        
        Private columnNoeTayedChek As Global.System.Data.DataColumn
        
        Private columnshowMarkazHazineh As Global.System.Data.DataColumn
        
        Private columnBabatDastorpardakht As Global.System.Data.DataColumn
        
        Private columnNoeDarvaghChek As Global.System.Data.DataColumn
        
        Private columnSabtSortAglam As Global.System.Data.DataColumn
        
        Private columnChapDarvaghSanadHazine As Global.System.Data.DataColumn
        
        Private columnCopySharhAsRadifGabl As Global.System.Data.DataColumn
        
        Private columnNomayeshShomareSanadDarChap As Global.System.Data.DataColumn
        
        Private columnNomayeshSotonNameHesabDarSanad As Global.System.Data.DataColumn
        
        Private columncopyradifchek As Global.System.Data.DataColumn
        
        Private columncopysharhkoliSoratrize As Global.System.Data.DataColumn
        
        Private columnformatjadisabtbodjeOmrani As Global.System.Data.DataColumn
        
        Private columnformatgabzanbar As Global.System.Data.DataColumn
        
        Private columnformatsoratmajles As Global.System.Data.DataColumn
        
        Private columnformatDarkhastKharid As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "samat"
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
        Public ReadOnly Property name1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property samat1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsamat1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property samat2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsamat2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property samat3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsamat3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property samat4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsamat4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tayid_karbarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntayid_karbar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tayid_poshtibanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntayid_poshtiban
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kontrol_bojeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkontrol_boje
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kotrol_sh_chekColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkotrol_sh_chek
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
        Public ReadOnly Property kotrol_sh_fishColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkotrol_sh_fish
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property chapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchap
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property new_sanadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnew_sanad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property h_vColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnh_v
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property h_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnh_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property h_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnh_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property h_bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnh_b
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property h_chColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnh_ch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property h_cColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnh_c
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property form_mainColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnform_main
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tadad_chap_barge_chekColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntadad_chap_barge_chek
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmzakonandeDafaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmzakonandeDafater
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmzakonandeTarazColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmzakonandeTaraz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmzakonandeDaryaftColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmzakonandeDaryaft
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmzakonandePardakhtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmzakonandePardakht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmzaSanadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmzaSanad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SheklChapDaryaftColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSheklChapDaryaft
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SheklChapListbankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSheklChapListbank
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TakrarArtiklSanadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTakrarArtiklSanad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KontrolSabtDaramadhaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKontrolSabtDaramadha
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CopySharhKoliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCopySharhKoli
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CopyNameHesabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCopyNameHesab
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sarrasid_chek_daryaftiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsarrasid_chek_daryafti
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NoeChepSanadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoeChepSanad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormatSanadhazineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormatSanadhazine
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortListBankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSortListBank
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NoeChapFishColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoeChapFish
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TabileArgamBeMelionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTabileArgamBeMelion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormaResidChekColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormaResidChek
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sabtdaramadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsabtdaramad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PishnahadDarvaghColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPishnahadDarvagh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PakupVaSanadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPakupVaSanad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ControlDateSanadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnControlDateSanad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NoeTayedChekColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoeTayedChek
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property showMarkazHazinehColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshowMarkazHazineh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BabatDastorpardakhtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBabatDastorpardakht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NoeDarvaghChekColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoeDarvaghChek
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SabtSortAglamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSabtSortAglam
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChapDarvaghSanadHazineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChapDarvaghSanadHazine
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CopySharhAsRadifGablColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCopySharhAsRadifGabl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NomayeshShomareSanadDarChapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomayeshShomareSanadDarChap
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NomayeshSotonNameHesabDarSanadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomayeshSotonNameHesabDarSanad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property copyradifchekColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncopyradifchek
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property copysharhkoliSoratrizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncopysharhkoliSoratrize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property formatjadisabtbodjeOmraniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnformatjadisabtbodjeOmrani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property formatgabzanbarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnformatgabzanbar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property formatsoratmajlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnformatsoratmajles
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property formatDarkhastKharidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnformatDarkhastKharid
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As samatRow
            Get
                Return CType(Me.Rows(index),samatRow)
            End Get
        End Property
        
    End Class
    
End Class
