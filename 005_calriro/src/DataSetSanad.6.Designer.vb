Option Compare Text

Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    Partial Public Class samatDataTable
        Inherits Global.System.Data.TypedTableBase(Of samatRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event samatRowChanging As samatRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event samatRowChanged As samatRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event samatRowDeleting As samatRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event samatRowDeleted As samatRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Overloads Sub AddsamatRow(ByVal row As samatRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Overloads Function AddsamatRow(ByVal name1 As String, ByVal name2 As String, ByVal name3 As String, ByVal name4 As String, ByVal samat1 As String, ByVal samat2 As String, ByVal samat3 As String, ByVal samat4 As String, ByVal tayid_karbar As Boolean, ByVal tayid_poshtiban As Boolean, ByVal kontrol_boje As Integer, ByVal kotrol_sh_chek As Boolean, ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String, ByVal kotrol_sh_fish As String, ByVal chap As Integer, ByVal new_sanad As Boolean, ByVal h_v As Boolean, ByVal h_m As Boolean, ByVal h_p As Boolean, ByVal h_b As Boolean, ByVal h_ch As Boolean, ByVal h_c As Integer, ByVal form_main As Integer, ByVal tadad_chap_barge_chek As Boolean, ByVal AmzakonandeDafater As Boolean, ByVal AmzakonandeTaraz As Boolean, ByVal AmzakonandeDaryaft As Boolean, ByVal AmzakonandePardakht As Boolean, ByVal EmzaSanad As Boolean, ByVal SheklChapDaryaft As Integer, ByVal SheklChapListbank As Integer, ByVal TakrarArtiklSanad As Boolean, ByVal KontrolSabtDaramadha As Boolean, ByVal CopySharhKoli As Boolean, ByVal CopyNameHesab As Boolean, ByVal sarrasid_chek_daryafti As Integer, ByVal NoeChepSanad As Integer, ByVal FormatSanadhazine As Integer, ByVal SortListBank As Integer, ByVal NoeChapFish As Integer, ByVal TabileArgamBeMelion As Integer, ByVal FormaResidChek As Integer, ByVal sabtdaramad As Integer, ByVal PishnahadDarvagh As Boolean, ByVal PakupVaSanad As Boolean, ByVal ControlDateSanad As Boolean, ByVal NoeTayedChek As Integer, ByVal showMarkazHazineh As Integer, ByVal BabatDastorpardakht As Integer, ByVal NoeDarvaghChek As Integer, ByVal SabtSortAglam As Integer, ByVal ChapDarvaghSanadHazine As Boolean, ByVal CopySharhAsRadifGabl As Boolean, ByVal NomayeshShomareSanadDarChap As Boolean, ByVal NomayeshSotonNameHesabDarSanad As Boolean, ByVal copyradifchek As Boolean, ByVal copysharhkoliSoratrize As Boolean, ByVal formatjadisabtbodjeOmrani As Boolean, ByVal formatgabzanbar As Integer, ByVal formatsoratmajles As Integer, ByVal formatDarkhastKharid As Integer) As samatRow
            Dim rowsamatRow As samatRow = CType(Me.NewRow,samatRow)
            Dim columnValuesArray() As Object = New Object() {name1, name2, name3, name4, samat1, samat2, samat3, samat4, tayid_karbar, tayid_poshtiban, kontrol_boje, kotrol_sh_chek, code_a, code_sh, code_b, code_da, code_dy, kotrol_sh_fish, chap, new_sanad, h_v, h_m, h_p, h_b, h_ch, h_c, form_main, tadad_chap_barge_chek, AmzakonandeDafater, AmzakonandeTaraz, AmzakonandeDaryaft, AmzakonandePardakht, EmzaSanad, SheklChapDaryaft, SheklChapListbank, TakrarArtiklSanad, KontrolSabtDaramadha, CopySharhKoli, CopyNameHesab, sarrasid_chek_daryafti, NoeChepSanad, FormatSanadhazine, SortListBank, NoeChapFish, TabileArgamBeMelion, FormaResidChek, sabtdaramad, PishnahadDarvagh, PakupVaSanad, ControlDateSanad, NoeTayedChek, showMarkazHazineh, BabatDastorpardakht, NoeDarvaghChek, SabtSortAglam, ChapDarvaghSanadHazine, CopySharhAsRadifGabl, NomayeshShomareSanadDarChap, NomayeshSotonNameHesabDarSanad, copyradifchek, copysharhkoliSoratrize, formatjadisabtbodjeOmrani, formatgabzanbar, formatsoratmajles, formatDarkhastKharid}
            rowsamatRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowsamatRow)
            Return rowsamatRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As samatDataTable = CType(MyBase.Clone,samatDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New samatDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnname1 = MyBase.Columns("name1")
            Me.columnname2 = MyBase.Columns("name2")
            Me.columnname3 = MyBase.Columns("name3")
            Me.columnname4 = MyBase.Columns("name4")
            Me.columnsamat1 = MyBase.Columns("samat1")
            Me.columnsamat2 = MyBase.Columns("samat2")
            Me.columnsamat3 = MyBase.Columns("samat3")
            Me.columnsamat4 = MyBase.Columns("samat4")
            Me.columntayid_karbar = MyBase.Columns("tayid_karbar")
            Me.columntayid_poshtiban = MyBase.Columns("tayid_poshtiban")
            Me.columnkontrol_boje = MyBase.Columns("kontrol_boje")
            Me.columnkotrol_sh_chek = MyBase.Columns("kotrol_sh_chek")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columnkotrol_sh_fish = MyBase.Columns("kotrol_sh_fish")
            Me.columnchap = MyBase.Columns("chap")
            Me.columnnew_sanad = MyBase.Columns("new_sanad")
            Me.columnh_v = MyBase.Columns("h_v")
            Me.columnh_m = MyBase.Columns("h_m")
            Me.columnh_p = MyBase.Columns("h_p")
            Me.columnh_b = MyBase.Columns("h_b")
            Me.columnh_ch = MyBase.Columns("h_ch")
            Me.columnh_c = MyBase.Columns("h_c")
            Me.columnform_main = MyBase.Columns("form_main")
            Me.columntadad_chap_barge_chek = MyBase.Columns("tadad_chap_barge_chek")
            Me.columnAmzakonandeDafater = MyBase.Columns("AmzakonandeDafater")
            Me.columnAmzakonandeTaraz = MyBase.Columns("AmzakonandeTaraz")
            Me.columnAmzakonandeDaryaft = MyBase.Columns("AmzakonandeDaryaft")
            Me.columnAmzakonandePardakht = MyBase.Columns("AmzakonandePardakht")
            Me.columnEmzaSanad = MyBase.Columns("EmzaSanad")
            Me.columnSheklChapDaryaft = MyBase.Columns("SheklChapDaryaft")
            Me.columnSheklChapListbank = MyBase.Columns("SheklChapListbank")
            Me.columnTakrarArtiklSanad = MyBase.Columns("TakrarArtiklSanad")
            Me.columnKontrolSabtDaramadha = MyBase.Columns("KontrolSabtDaramadha")
            Me.columnCopySharhKoli = MyBase.Columns("CopySharhKoli")
            Me.columnCopyNameHesab = MyBase.Columns("CopyNameHesab")
            Me.columnsarrasid_chek_daryafti = MyBase.Columns("sarrasid_chek_daryafti")
            Me.columnNoeChepSanad = MyBase.Columns("NoeChepSanad")
            Me.columnFormatSanadhazine = MyBase.Columns("FormatSanadhazine")
            Me.columnSortListBank = MyBase.Columns("SortListBank")
            Me.columnNoeChapFish = MyBase.Columns("NoeChapFish")
            Me.columnTabileArgamBeMelion = MyBase.Columns("TabileArgamBeMelion")
            Me.columnFormaResidChek = MyBase.Columns("FormaResidChek")
            Me.columnsabtdaramad = MyBase.Columns("sabtdaramad")
            Me.columnPishnahadDarvagh = MyBase.Columns("PishnahadDarvagh")
            Me.columnPakupVaSanad = MyBase.Columns("PakupVaSanad")
            Me.columnControlDateSanad = MyBase.Columns("ControlDateSanad")
            Me.columnNoeTayedChek = MyBase.Columns("NoeTayedChek")
            Me.columnshowMarkazHazineh = MyBase.Columns("showMarkazHazineh")
            Me.columnBabatDastorpardakht = MyBase.Columns("BabatDastorpardakht")
            Me.columnNoeDarvaghChek = MyBase.Columns("NoeDarvaghChek")
            Me.columnSabtSortAglam = MyBase.Columns("SabtSortAglam")
            Me.columnChapDarvaghSanadHazine = MyBase.Columns("ChapDarvaghSanadHazine")
            Me.columnCopySharhAsRadifGabl = MyBase.Columns("CopySharhAsRadifGabl")
            Me.columnNomayeshShomareSanadDarChap = MyBase.Columns("NomayeshShomareSanadDarChap")
            Me.columnNomayeshSotonNameHesabDarSanad = MyBase.Columns("NomayeshSotonNameHesabDarSanad")
            Me.columncopyradifchek = MyBase.Columns("copyradifchek")
            Me.columncopysharhkoliSoratrize = MyBase.Columns("copysharhkoliSoratrize")
            Me.columnformatjadisabtbodjeOmrani = MyBase.Columns("formatjadisabtbodjeOmrani")
            Me.columnformatgabzanbar = MyBase.Columns("formatgabzanbar")
            Me.columnformatsoratmajles = MyBase.Columns("formatsoratmajles")
            Me.columnformatDarkhastKharid = MyBase.Columns("formatDarkhastKharid")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Private Sub InitClass()
            Me.columnname1 = New Global.System.Data.DataColumn("name1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname1)
            Me.columnname2 = New Global.System.Data.DataColumn("name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname2)
            Me.columnname3 = New Global.System.Data.DataColumn("name3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname3)
            Me.columnname4 = New Global.System.Data.DataColumn("name4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname4)
            Me.columnsamat1 = New Global.System.Data.DataColumn("samat1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsamat1)
            Me.columnsamat2 = New Global.System.Data.DataColumn("samat2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsamat2)
            Me.columnsamat3 = New Global.System.Data.DataColumn("samat3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsamat3)
            Me.columnsamat4 = New Global.System.Data.DataColumn("samat4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsamat4)
            Me.columntayid_karbar = New Global.System.Data.DataColumn("tayid_karbar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntayid_karbar)
            Me.columntayid_poshtiban = New Global.System.Data.DataColumn("tayid_poshtiban", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntayid_poshtiban)
            Me.columnkontrol_boje = New Global.System.Data.DataColumn("kontrol_boje", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkontrol_boje)
            Me.columnkotrol_sh_chek = New Global.System.Data.DataColumn("kotrol_sh_chek", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkotrol_sh_chek)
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
            Me.columnkotrol_sh_fish = New Global.System.Data.DataColumn("kotrol_sh_fish", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkotrol_sh_fish)
            Me.columnchap = New Global.System.Data.DataColumn("chap", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchap)
            Me.columnnew_sanad = New Global.System.Data.DataColumn("new_sanad", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnew_sanad)
            Me.columnh_v = New Global.System.Data.DataColumn("h_v", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnh_v)
            Me.columnh_m = New Global.System.Data.DataColumn("h_m", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnh_m)
            Me.columnh_p = New Global.System.Data.DataColumn("h_p", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnh_p)
            Me.columnh_b = New Global.System.Data.DataColumn("h_b", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnh_b)
            Me.columnh_ch = New Global.System.Data.DataColumn("h_ch", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnh_ch)
            Me.columnh_c = New Global.System.Data.DataColumn("h_c", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnh_c)
            Me.columnform_main = New Global.System.Data.DataColumn("form_main", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnform_main)
            Me.columntadad_chap_barge_chek = New Global.System.Data.DataColumn("tadad_chap_barge_chek", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntadad_chap_barge_chek)
            Me.columnAmzakonandeDafater = New Global.System.Data.DataColumn("AmzakonandeDafater", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmzakonandeDafater)
            Me.columnAmzakonandeTaraz = New Global.System.Data.DataColumn("AmzakonandeTaraz", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmzakonandeTaraz)
            Me.columnAmzakonandeDaryaft = New Global.System.Data.DataColumn("AmzakonandeDaryaft", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmzakonandeDaryaft)
            Me.columnAmzakonandePardakht = New Global.System.Data.DataColumn("AmzakonandePardakht", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmzakonandePardakht)
            Me.columnEmzaSanad = New Global.System.Data.DataColumn("EmzaSanad", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmzaSanad)
            Me.columnSheklChapDaryaft = New Global.System.Data.DataColumn("SheklChapDaryaft", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSheklChapDaryaft)
            Me.columnSheklChapListbank = New Global.System.Data.DataColumn("SheklChapListbank", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSheklChapListbank)
            Me.columnTakrarArtiklSanad = New Global.System.Data.DataColumn("TakrarArtiklSanad", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTakrarArtiklSanad)
            Me.columnKontrolSabtDaramadha = New Global.System.Data.DataColumn("KontrolSabtDaramadha", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKontrolSabtDaramadha)
            Me.columnCopySharhKoli = New Global.System.Data.DataColumn("CopySharhKoli", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCopySharhKoli)
            Me.columnCopyNameHesab = New Global.System.Data.DataColumn("CopyNameHesab", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCopyNameHesab)
            Me.columnsarrasid_chek_daryafti = New Global.System.Data.DataColumn("sarrasid_chek_daryafti", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsarrasid_chek_daryafti)
            Me.columnNoeChepSanad = New Global.System.Data.DataColumn("NoeChepSanad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoeChepSanad)
            Me.columnFormatSanadhazine = New Global.System.Data.DataColumn("FormatSanadhazine", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormatSanadhazine)
            Me.columnSortListBank = New Global.System.Data.DataColumn("SortListBank", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortListBank)
            Me.columnNoeChapFish = New Global.System.Data.DataColumn("NoeChapFish", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoeChapFish)
            Me.columnTabileArgamBeMelion = New Global.System.Data.DataColumn("TabileArgamBeMelion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTabileArgamBeMelion)
            Me.columnFormaResidChek = New Global.System.Data.DataColumn("FormaResidChek", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormaResidChek)
            Me.columnsabtdaramad = New Global.System.Data.DataColumn("sabtdaramad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsabtdaramad)
            Me.columnPishnahadDarvagh = New Global.System.Data.DataColumn("PishnahadDarvagh", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPishnahadDarvagh)
            Me.columnPakupVaSanad = New Global.System.Data.DataColumn("PakupVaSanad", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPakupVaSanad)
            Me.columnControlDateSanad = New Global.System.Data.DataColumn("ControlDateSanad", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnControlDateSanad)
            Me.columnNoeTayedChek = New Global.System.Data.DataColumn("NoeTayedChek", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoeTayedChek)
            Me.columnshowMarkazHazineh = New Global.System.Data.DataColumn("showMarkazHazineh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshowMarkazHazineh)
            Me.columnBabatDastorpardakht = New Global.System.Data.DataColumn("BabatDastorpardakht", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBabatDastorpardakht)
            Me.columnNoeDarvaghChek = New Global.System.Data.DataColumn("NoeDarvaghChek", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoeDarvaghChek)
            Me.columnSabtSortAglam = New Global.System.Data.DataColumn("SabtSortAglam", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSabtSortAglam)
            Me.columnChapDarvaghSanadHazine = New Global.System.Data.DataColumn("ChapDarvaghSanadHazine", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChapDarvaghSanadHazine)
            Me.columnCopySharhAsRadifGabl = New Global.System.Data.DataColumn("CopySharhAsRadifGabl", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCopySharhAsRadifGabl)
            Me.columnNomayeshShomareSanadDarChap = New Global.System.Data.DataColumn("NomayeshShomareSanadDarChap", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomayeshShomareSanadDarChap)
            Me.columnNomayeshSotonNameHesabDarSanad = New Global.System.Data.DataColumn("NomayeshSotonNameHesabDarSanad", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomayeshSotonNameHesabDarSanad)
            Me.columncopyradifchek = New Global.System.Data.DataColumn("copyradifchek", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncopyradifchek)
            Me.columncopysharhkoliSoratrize = New Global.System.Data.DataColumn("copysharhkoliSoratrize", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncopysharhkoliSoratrize)
            Me.columnformatjadisabtbodjeOmrani = New Global.System.Data.DataColumn("formatjadisabtbodjeOmrani", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnformatjadisabtbodjeOmrani)
            Me.columnformatgabzanbar = New Global.System.Data.DataColumn("formatgabzanbar", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnformatgabzanbar)
            Me.columnformatsoratmajles = New Global.System.Data.DataColumn("formatsoratmajles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnformatsoratmajles)
            Me.columnformatDarkhastKharid = New Global.System.Data.DataColumn("formatDarkhastKharid", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnformatDarkhastKharid)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint11", New Global.System.Data.DataColumn() {Me.columncode_a, Me.columncode_sh, Me.columncode_b, Me.columncode_da, Me.columncode_dy}, false))
            Me.columnname1.MaxLength = 30
            Me.columnname2.MaxLength = 30
            Me.columnname3.MaxLength = 30
            Me.columnname4.MaxLength = 50
            Me.columnsamat1.MaxLength = 30
            Me.columnsamat2.MaxLength = 30
            Me.columnsamat3.MaxLength = 30
            Me.columnsamat4.MaxLength = 80
            Me.columncode_a.AllowDBNull = false
            Me.columncode_a.MaxLength = 10
            Me.columncode_sh.AllowDBNull = false
            Me.columncode_sh.MaxLength = 10
            Me.columncode_b.AllowDBNull = false
            Me.columncode_b.MaxLength = 10
            Me.columncode_da.AllowDBNull = false
            Me.columncode_da.MaxLength = 10
            Me.columncode_dy.AllowDBNull = false
            Me.columncode_dy.MaxLength = 10
            Me.columnkotrol_sh_fish.MaxLength = 10
            Me.columntadad_chap_barge_chek.AllowDBNull = false
            Me.columnAmzakonandeDafater.AllowDBNull = false
            Me.columnAmzakonandeTaraz.AllowDBNull = false
            Me.columnAmzakonandeDaryaft.AllowDBNull = false
            Me.columnAmzakonandePardakht.AllowDBNull = false
            Me.columnEmzaSanad.AllowDBNull = false
            Me.columnSheklChapDaryaft.AllowDBNull = false
            Me.columnSheklChapListbank.AllowDBNull = false
            Me.columnTakrarArtiklSanad.AllowDBNull = false
            Me.columnKontrolSabtDaramadha.AllowDBNull = false
            Me.columnCopySharhKoli.AllowDBNull = false
            Me.columnCopyNameHesab.AllowDBNull = false
            Me.columnsarrasid_chek_daryafti.AllowDBNull = false
            Me.columnNoeChepSanad.AllowDBNull = false
            Me.columnFormatSanadhazine.AllowDBNull = false
            Me.columnSortListBank.AllowDBNull = false
            Me.columnNoeChapFish.AllowDBNull = false
            Me.columnTabileArgamBeMelion.AllowDBNull = false
            Me.columnFormaResidChek.AllowDBNull = false
            Me.columnsabtdaramad.AllowDBNull = false
            Me.columnPishnahadDarvagh.AllowDBNull = false
            Me.columnPakupVaSanad.AllowDBNull = false
            Me.columnControlDateSanad.AllowDBNull = false
            Me.columnNoeTayedChek.AllowDBNull = false
            Me.columnshowMarkazHazineh.AllowDBNull = false
            Me.columnBabatDastorpardakht.AllowDBNull = false
            Me.columnNoeDarvaghChek.AllowDBNull = false
            Me.columnSabtSortAglam.AllowDBNull = false
            Me.columnChapDarvaghSanadHazine.AllowDBNull = false
            Me.columnCopySharhAsRadifGabl.AllowDBNull = false
            Me.columnNomayeshShomareSanadDarChap.AllowDBNull = false
            Me.columnNomayeshSotonNameHesabDarSanad.AllowDBNull = false
            Me.columncopyradifchek.AllowDBNull = false
            Me.columncopysharhkoliSoratrize.AllowDBNull = false
            Me.columnformatjadisabtbodjeOmrani.AllowDBNull = false
            Me.columnformatgabzanbar.AllowDBNull = false
            Me.columnformatsoratmajles.AllowDBNull = false
            Me.columnformatDarkhastKharid.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Function NewsamatRow() As samatRow
            Return CType(Me.NewRow,samatRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New samatRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(samatRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent samatRowChanged(Me, New samatRowChangeEvent(CType(e.Row,samatRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent samatRowChanging(Me, New samatRowChangeEvent(CType(e.Row,samatRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent samatRowDeleted(Me, New samatRowChangeEvent(CType(e.Row,samatRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent samatRowDeleting(Me, New samatRowChangeEvent(CType(e.Row,samatRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Sub RemovesamatRow(ByVal row As samatRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
