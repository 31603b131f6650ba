Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class fish_hogogRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_kosorat() As String
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.name_kosoratColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_kosorat' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.name_kosoratColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property magdar_kosorat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.magdar_kosoratColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'magdar_kosorat' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.magdar_kosoratColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_p() As String
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.code_pColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_p' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.code_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_p() As String
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.name_pColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_p' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.name_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property jam_kol() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.jam_kolColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jam_kol' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.jam_kolColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_mazaya1() As String
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.name_mazaya1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_mazaya1' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.name_mazaya1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property magdar_mazaya1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.magdar_mazaya1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'magdar_mazaya1' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.magdar_mazaya1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Shomare() As String
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.ShomareColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Shomare' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.ShomareColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_dy() As String
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.name_dyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_dy' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.name_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_kosorat1() As String
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.name_kosorat1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_kosorat1' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.name_kosorat1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property magdar_kosorat1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.magdar_kosorat1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'magdar_kosorat1' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.magdar_kosorat1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_Vam() As String
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.name_VamColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_Vam' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.name_VamColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property magdar_Vam() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.magdar_VamColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'magdar_Vam' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.magdar_VamColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property magdar_MandeVam() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablefish_hogog.magdar_MandeVamColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'magdar_MandeVam' in table 'fish_hogog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefish_hogog.magdar_MandeVamColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_karkardNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.name_karkardColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_karkardNull()
            Me(Me.tablefish_hogog.name_karkardColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismagdar_karkardNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.magdar_karkardColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmagdar_karkardNull()
            Me(Me.tablefish_hogog.magdar_karkardColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_mazayaNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.name_mazayaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_mazayaNull()
            Me(Me.tablefish_hogog.name_mazayaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismagdar_mazayaNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.magdar_mazayaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmagdar_mazayaNull()
            Me(Me.tablefish_hogog.magdar_mazayaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_kosoratNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.name_kosoratColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_kosoratNull()
            Me(Me.tablefish_hogog.name_kosoratColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismagdar_kosoratNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.magdar_kosoratColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmagdar_kosoratNull()
            Me(Me.tablefish_hogog.magdar_kosoratColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_pNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.code_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_pNull()
            Me(Me.tablefish_hogog.code_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_pNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.name_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_pNull()
            Me(Me.tablefish_hogog.name_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isjam_kolNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.jam_kolColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setjam_kolNull()
            Me(Me.tablefish_hogog.jam_kolColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_mazaya1Null() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.name_mazaya1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_mazaya1Null()
            Me(Me.tablefish_hogog.name_mazaya1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismagdar_mazaya1Null() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.magdar_mazaya1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmagdar_mazaya1Null()
            Me(Me.tablefish_hogog.magdar_mazaya1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShomareNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.ShomareColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShomareNull()
            Me(Me.tablefish_hogog.ShomareColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_dyNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.name_dyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_dyNull()
            Me(Me.tablefish_hogog.name_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_kosorat1Null() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.name_kosorat1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_kosorat1Null()
            Me(Me.tablefish_hogog.name_kosorat1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismagdar_kosorat1Null() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.magdar_kosorat1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmagdar_kosorat1Null()
            Me(Me.tablefish_hogog.magdar_kosorat1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_VamNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.name_VamColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_VamNull()
            Me(Me.tablefish_hogog.name_VamColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismagdar_VamNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.magdar_VamColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmagdar_VamNull()
            Me(Me.tablefish_hogog.magdar_VamColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismagdar_MandeVamNull() As Boolean
            Return Me.IsNull(Me.tablefish_hogog.magdar_MandeVamColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmagdar_MandeVamNull()
            Me(Me.tablefish_hogog.magdar_MandeVamColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class list_hogog_bangRow
        Inherits Global.System.Data.DataRow
        
        Private tablelist_hogog_bang As list_hogog_bangDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablelist_hogog_bang = CType(Me.Table,list_hogog_bangDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property radif() As Short
            Get
                Try 
                    Return CType(Me(Me.tablelist_hogog_bang.radifColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'radif' in table 'list_hogog_bang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablelist_hogog_bang.radifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_p() As String
            Get
                Try 
                    Return CType(Me(Me.tablelist_hogog_bang.code_pColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_p' in table 'list_hogog_bang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablelist_hogog_bang.code_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_p() As String
            Get
                Try 
                    Return CType(Me(Me.tablelist_hogog_bang.name_pColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_p' in table 'list_hogog_bang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablelist_hogog_bang.name_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sh_hasab() As String
            Get
                Try 
                    Return CType(Me(Me.tablelist_hogog_bang.sh_hasabColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sh_hasab' in table 'list_hogog_bang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablelist_hogog_bang.sh_hasabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mablag() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablelist_hogog_bang.mablagColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mablag' in table 'list_hogog_bang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablelist_hogog_bang.mablagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sharh() As String
            Get
                Try 
                    Return CType(Me(Me.tablelist_hogog_bang.SharhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sharh' in table 'list_hogog_bang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablelist_hogog_bang.SharhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodeM() As String
            Get
                Try 
                    Return CType(Me(Me.tablelist_hogog_bang.CodeMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodeM' in table 'list_hogog_bang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablelist_hogog_bang.CodeMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsradifNull() As Boolean
            Return Me.IsNull(Me.tablelist_hogog_bang.radifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetradifNull()
            Me(Me.tablelist_hogog_bang.radifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_pNull() As Boolean
            Return Me.IsNull(Me.tablelist_hogog_bang.code_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_pNull()
            Me(Me.tablelist_hogog_bang.code_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_pNull() As Boolean
            Return Me.IsNull(Me.tablelist_hogog_bang.name_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_pNull()
            Me(Me.tablelist_hogog_bang.name_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issh_hasabNull() As Boolean
            Return Me.IsNull(Me.tablelist_hogog_bang.sh_hasabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsh_hasabNull()
            Me(Me.tablelist_hogog_bang.sh_hasabColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmablagNull() As Boolean
            Return Me.IsNull(Me.tablelist_hogog_bang.mablagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmablagNull()
            Me(Me.tablelist_hogog_bang.mablagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSharhNull() As Boolean
            Return Me.IsNull(Me.tablelist_hogog_bang.SharhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSharhNull()
            Me(Me.tablelist_hogog_bang.SharhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodeMNull() As Boolean
            Return Me.IsNull(Me.tablelist_hogog_bang.CodeMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodeMNull()
            Me(Me.tablelist_hogog_bang.CodeMColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ListBazneshastagiRow
        Inherits Global.System.Data.DataRow
        
        Private tableListBazneshastagi As ListBazneshastagiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableListBazneshastagi = CType(Me.Table,ListBazneshastagiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableListBazneshastagi.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'ListBazneshastagi' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListBazneshastagi.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mab() As Double
            Get
                Try 
                    Return CType(Me(Me.tableListBazneshastagi.MabColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mab' in table 'ListBazneshastagi' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableListBazneshastagi.MabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableListBazneshastagi.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableListBazneshastagi.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMabNull() As Boolean
            Return Me.IsNull(Me.tableListBazneshastagi.MabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMabNull()
            Me(Me.tableListBazneshastagi.MabColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class hogogMoavageRow
        Inherits Global.System.Data.DataRow
        
        Private tablehogogMoavage As hogogMoavageDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablehogogMoavage = CType(Me.Table,hogogMoavageDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_p() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.code_pColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_p' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.code_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_p() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.name_pColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_p' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.name_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property karkard() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.karkardColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'karkard' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.karkardColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
