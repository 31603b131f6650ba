Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    Partial Public Class samatRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmzakonandeDaryaft() As Boolean
            Get
                Return CType(Me(Me.tablesamat.AmzakonandeDaryaftColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.AmzakonandeDaryaftColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmzakonandePardakht() As Boolean
            Get
                Return CType(Me(Me.tablesamat.AmzakonandePardakhtColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.AmzakonandePardakhtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmzaSanad() As Boolean
            Get
                Return CType(Me(Me.tablesamat.EmzaSanadColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.EmzaSanadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SheklChapDaryaft() As Integer
            Get
                Return CType(Me(Me.tablesamat.SheklChapDaryaftColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.SheklChapDaryaftColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SheklChapListbank() As Integer
            Get
                Return CType(Me(Me.tablesamat.SheklChapListbankColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.SheklChapListbankColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TakrarArtiklSanad() As Boolean
            Get
                Return CType(Me(Me.tablesamat.TakrarArtiklSanadColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.TakrarArtiklSanadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KontrolSabtDaramadha() As Boolean
            Get
                Return CType(Me(Me.tablesamat.KontrolSabtDaramadhaColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.KontrolSabtDaramadhaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CopySharhKoli() As Boolean
            Get
                Return CType(Me(Me.tablesamat.CopySharhKoliColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.CopySharhKoliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CopyNameHesab() As Boolean
            Get
                Return CType(Me(Me.tablesamat.CopyNameHesabColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.CopyNameHesabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sarrasid_chek_daryafti() As Integer
            Get
                Return CType(Me(Me.tablesamat.sarrasid_chek_daryaftiColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.sarrasid_chek_daryaftiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NoeChepSanad() As Integer
            Get
                Return CType(Me(Me.tablesamat.NoeChepSanadColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.NoeChepSanadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormatSanadhazine() As Integer
            Get
                Return CType(Me(Me.tablesamat.FormatSanadhazineColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.FormatSanadhazineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SortListBank() As Integer
            Get
                Return CType(Me(Me.tablesamat.SortListBankColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.SortListBankColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NoeChapFish() As Integer
            Get
                Return CType(Me(Me.tablesamat.NoeChapFishColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.NoeChapFishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TabileArgamBeMelion() As Integer
            Get
                Return CType(Me(Me.tablesamat.TabileArgamBeMelionColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.TabileArgamBeMelionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormaResidChek() As Integer
            Get
                Return CType(Me(Me.tablesamat.FormaResidChekColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.FormaResidChekColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sabtdaramad() As Integer
            Get
                Return CType(Me(Me.tablesamat.sabtdaramadColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.sabtdaramadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PishnahadDarvagh() As Boolean
            Get
                Return CType(Me(Me.tablesamat.PishnahadDarvaghColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.PishnahadDarvaghColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PakupVaSanad() As Boolean
            Get
                Return CType(Me(Me.tablesamat.PakupVaSanadColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.PakupVaSanadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ControlDateSanad() As Boolean
            Get
                Return CType(Me(Me.tablesamat.ControlDateSanadColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.ControlDateSanadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NoeTayedChek() As Integer
            Get
                Return CType(Me(Me.tablesamat.NoeTayedChekColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.NoeTayedChekColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property showMarkazHazineh() As Integer
            Get
                Return CType(Me(Me.tablesamat.showMarkazHazinehColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.showMarkazHazinehColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabatDastorpardakht() As Integer
            Get
                Return CType(Me(Me.tablesamat.BabatDastorpardakhtColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.BabatDastorpardakhtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NoeDarvaghChek() As Integer
            Get
                Return CType(Me(Me.tablesamat.NoeDarvaghChekColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.NoeDarvaghChekColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SabtSortAglam() As Integer
            Get
                Return CType(Me(Me.tablesamat.SabtSortAglamColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.SabtSortAglamColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChapDarvaghSanadHazine() As Boolean
            Get
                Return CType(Me(Me.tablesamat.ChapDarvaghSanadHazineColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.ChapDarvaghSanadHazineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CopySharhAsRadifGabl() As Boolean
            Get
                Return CType(Me(Me.tablesamat.CopySharhAsRadifGablColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.CopySharhAsRadifGablColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NomayeshShomareSanadDarChap() As Boolean
            Get
                Return CType(Me(Me.tablesamat.NomayeshShomareSanadDarChapColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.NomayeshShomareSanadDarChapColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NomayeshSotonNameHesabDarSanad() As Boolean
            Get
                Return CType(Me(Me.tablesamat.NomayeshSotonNameHesabDarSanadColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.NomayeshSotonNameHesabDarSanadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property copyradifchek() As Boolean
            Get
                Return CType(Me(Me.tablesamat.copyradifchekColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.copyradifchekColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property copysharhkoliSoratrize() As Boolean
            Get
                Return CType(Me(Me.tablesamat.copysharhkoliSoratrizeColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.copysharhkoliSoratrizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property formatjadisabtbodjeOmrani() As Boolean
            Get
                Return CType(Me(Me.tablesamat.formatjadisabtbodjeOmraniColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.formatjadisabtbodjeOmraniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property formatgabzanbar() As Integer
            Get
                Return CType(Me(Me.tablesamat.formatgabzanbarColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.formatgabzanbarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property formatsoratmajles() As Integer
            Get
                Return CType(Me(Me.tablesamat.formatsoratmajlesColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.formatsoratmajlesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property formatDarkhastKharid() As Integer
            Get
                Return CType(Me(Me.tablesamat.formatDarkhastKharidColumn),Integer)
            End Get
            Set
                Me(Me.tablesamat.formatDarkhastKharidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname1Null() As Boolean
            Return Me.IsNull(Me.tablesamat.name1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname1Null()
            Me(Me.tablesamat.name1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname2Null() As Boolean
            Return Me.IsNull(Me.tablesamat.name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname2Null()
            Me(Me.tablesamat.name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname3Null() As Boolean
            Return Me.IsNull(Me.tablesamat.name3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname3Null()
            Me(Me.tablesamat.name3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname4Null() As Boolean
            Return Me.IsNull(Me.tablesamat.name4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname4Null()
            Me(Me.tablesamat.name4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issamat1Null() As Boolean
            Return Me.IsNull(Me.tablesamat.samat1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsamat1Null()
            Me(Me.tablesamat.samat1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issamat2Null() As Boolean
            Return Me.IsNull(Me.tablesamat.samat2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsamat2Null()
            Me(Me.tablesamat.samat2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issamat3Null() As Boolean
            Return Me.IsNull(Me.tablesamat.samat3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsamat3Null()
            Me(Me.tablesamat.samat3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issamat4Null() As Boolean
            Return Me.IsNull(Me.tablesamat.samat4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsamat4Null()
            Me(Me.tablesamat.samat4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istayid_karbarNull() As Boolean
            Return Me.IsNull(Me.tablesamat.tayid_karbarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settayid_karbarNull()
            Me(Me.tablesamat.tayid_karbarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istayid_poshtibanNull() As Boolean
            Return Me.IsNull(Me.tablesamat.tayid_poshtibanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settayid_poshtibanNull()
            Me(Me.tablesamat.tayid_poshtibanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskontrol_bojeNull() As Boolean
            Return Me.IsNull(Me.tablesamat.kontrol_bojeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkontrol_bojeNull()
            Me(Me.tablesamat.kontrol_bojeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskotrol_sh_chekNull() As Boolean
            Return Me.IsNull(Me.tablesamat.kotrol_sh_chekColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkotrol_sh_chekNull()
            Me(Me.tablesamat.kotrol_sh_chekColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskotrol_sh_fishNull() As Boolean
            Return Me.IsNull(Me.tablesamat.kotrol_sh_fishColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkotrol_sh_fishNull()
            Me(Me.tablesamat.kotrol_sh_fishColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IschapNull() As Boolean
            Return Me.IsNull(Me.tablesamat.chapColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetchapNull()
            Me(Me.tablesamat.chapColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnew_sanadNull() As Boolean
            Return Me.IsNull(Me.tablesamat.new_sanadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnew_sanadNull()
            Me(Me.tablesamat.new_sanadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ish_vNull() As Boolean
            Return Me.IsNull(Me.tablesamat.h_vColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Seth_vNull()
            Me(Me.tablesamat.h_vColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ish_mNull() As Boolean
            Return Me.IsNull(Me.tablesamat.h_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Seth_mNull()
            Me(Me.tablesamat.h_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ish_pNull() As Boolean
            Return Me.IsNull(Me.tablesamat.h_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Seth_pNull()
            Me(Me.tablesamat.h_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ish_bNull() As Boolean
            Return Me.IsNull(Me.tablesamat.h_bColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Seth_bNull()
            Me(Me.tablesamat.h_bColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ish_chNull() As Boolean
            Return Me.IsNull(Me.tablesamat.h_chColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Seth_chNull()
            Me(Me.tablesamat.h_chColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ish_cNull() As Boolean
            Return Me.IsNull(Me.tablesamat.h_cColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Seth_cNull()
            Me(Me.tablesamat.h_cColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isform_mainNull() As Boolean
            Return Me.IsNull(Me.tablesamat.form_mainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setform_mainNull()
            Me(Me.tablesamat.form_mainColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class sanad1Row
        Inherits Global.System.Data.DataRow
        
        Private tablesanad1 As sanad1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesanad1 = CType(Me.Table,sanad1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Return CType(Me(Me.tablesanad1.salmaliColumn),Integer)
            End Get
            Set
                Me(Me.tablesanad1.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_s() As Integer
            Get
                Return CType(Me(Me.tablesanad1.code_sColumn),Integer)
            End Get
            Set
                Me(Me.tablesanad1.code_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_s() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad1.date_sColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_s' in table 'sanad1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad1.date_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sharh() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad1.sharhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sharh' in table 'sanad1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad1.sharhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taraz() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesanad1.tarazColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'taraz' in table 'sanad1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad1.tarazColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sabt_m() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesanad1.sabt_mColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sabt_m' in table 'sanad1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad1.sabt_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sabt_g() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesanad1.sabt_gColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sabt_g' in table 'sanad1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad1.sabt_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sum_bad() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad1.sum_badColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sum_bad' in table 'sanad1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad1.sum_badColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sum_bas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad1.sum_basColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sum_bas' in table 'sanad1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad1.sum_basColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ekhtalaf() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad1.ekhtalafColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ekhtalaf' in table 'sanad1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad1.ekhtalafColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad1.idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'sanad1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad1.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property noe() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad1.noeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'noe' in table 'sanad1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad1.noeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sal() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad1.code_salColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_sal' in table 'sanad1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad1.code_salColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Return CType(Me(Me.tablesanad1.code_aColumn),String)
            End Get
            Set
                Me(Me.tablesanad1.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Return CType(Me(Me.tablesanad1.code_shColumn),String)
            End Get
            Set
                Me(Me.tablesanad1.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Return CType(Me(Me.tablesanad1.code_bColumn),String)
            End Get
            Set
                Me(Me.tablesanad1.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Return CType(Me(Me.tablesanad1.code_daColumn),String)
            End Get
            Set
                Me(Me.tablesanad1.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Return CType(Me(Me.tablesanad1.code_dyColumn),String)
            End Get
            Set
                Me(Me.tablesanad1.code_dyColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
