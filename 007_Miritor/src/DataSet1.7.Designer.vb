Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class hogogMoavageRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mazaya1() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.mazaya1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mazaya1' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.mazaya1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mazaya2() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.mazaya2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mazaya2' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.mazaya2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mazaya3() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.mazaya3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mazaya3' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.mazaya3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kosorat1() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.kosorat1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kosorat1' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.kosorat1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kosorat2() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.kosorat2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kosorat2' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.kosorat2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kosorat3() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.kosorat3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kosorat3' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.kosorat3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taahodat1() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.taahodat1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'taahodat1' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.taahodat1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taahoda2() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.taahoda2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'taahoda2' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.taahoda2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property jam() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.jamColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jam' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.jamColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mazaya4() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.mazaya4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mazaya4' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.mazaya4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mazaya5() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.mazaya5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mazaya5' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.mazaya5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mazaya6() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.mazaya6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mazaya6' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.mazaya6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kosorat4() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.kosorat4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kosorat4' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.kosorat4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kosorat5() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.kosorat5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kosorat5' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.kosorat5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kosorat6() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.kosorat6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kosorat6' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.kosorat6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taahodat3() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.taahodat3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'taahodat3' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.taahodat3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taahoda4() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.taahoda4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'taahoda4' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.taahoda4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mazaya7() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.mazaya7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mazaya7' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.mazaya7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mazaya8() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.mazaya8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mazaya8' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.mazaya8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mazaya9() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.mazaya9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mazaya9' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.mazaya9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kosorat7() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.kosorat7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kosorat7' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.kosorat7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kosorat8() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.kosorat8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kosorat8' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.kosorat8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kosorat9() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.kosorat9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kosorat9' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.kosorat9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taahodat5() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.taahodat5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'taahodat5' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.taahodat5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taahoda6() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.taahoda6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'taahoda6' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.taahoda6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property jam2() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.jam2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jam2' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.jam2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property jam3() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.jam3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jam3' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.jam3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As String
            Get
                Try 
                    Return CType(Me(Me.tablehogogMoavage.idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'hogogMoavage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablehogogMoavage.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_pNull() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.code_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_pNull()
            Me(Me.tablehogogMoavage.code_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_pNull() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.name_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_pNull()
            Me(Me.tablehogogMoavage.name_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskarkardNull() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.karkardColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkarkardNull()
            Me(Me.tablehogogMoavage.karkardColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismazaya1Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.mazaya1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmazaya1Null()
            Me(Me.tablehogogMoavage.mazaya1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismazaya2Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.mazaya2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmazaya2Null()
            Me(Me.tablehogogMoavage.mazaya2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismazaya3Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.mazaya3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmazaya3Null()
            Me(Me.tablehogogMoavage.mazaya3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskosorat1Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.kosorat1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkosorat1Null()
            Me(Me.tablehogogMoavage.kosorat1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskosorat2Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.kosorat2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkosorat2Null()
            Me(Me.tablehogogMoavage.kosorat2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskosorat3Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.kosorat3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkosorat3Null()
            Me(Me.tablehogogMoavage.kosorat3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istaahodat1Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.taahodat1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settaahodat1Null()
            Me(Me.tablehogogMoavage.taahodat1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istaahoda2Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.taahoda2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settaahoda2Null()
            Me(Me.tablehogogMoavage.taahoda2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsjamNull() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.jamColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetjamNull()
            Me(Me.tablehogogMoavage.jamColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismazaya4Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.mazaya4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmazaya4Null()
            Me(Me.tablehogogMoavage.mazaya4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismazaya5Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.mazaya5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmazaya5Null()
            Me(Me.tablehogogMoavage.mazaya5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismazaya6Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.mazaya6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmazaya6Null()
            Me(Me.tablehogogMoavage.mazaya6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskosorat4Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.kosorat4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkosorat4Null()
            Me(Me.tablehogogMoavage.kosorat4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskosorat5Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.kosorat5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkosorat5Null()
            Me(Me.tablehogogMoavage.kosorat5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskosorat6Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.kosorat6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkosorat6Null()
            Me(Me.tablehogogMoavage.kosorat6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istaahodat3Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.taahodat3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settaahodat3Null()
            Me(Me.tablehogogMoavage.taahodat3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istaahoda4Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.taahoda4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settaahoda4Null()
            Me(Me.tablehogogMoavage.taahoda4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismazaya7Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.mazaya7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmazaya7Null()
            Me(Me.tablehogogMoavage.mazaya7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismazaya8Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.mazaya8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmazaya8Null()
            Me(Me.tablehogogMoavage.mazaya8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismazaya9Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.mazaya9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmazaya9Null()
            Me(Me.tablehogogMoavage.mazaya9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskosorat7Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.kosorat7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkosorat7Null()
            Me(Me.tablehogogMoavage.kosorat7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskosorat8Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.kosorat8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkosorat8Null()
            Me(Me.tablehogogMoavage.kosorat8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskosorat9Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.kosorat9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkosorat9Null()
            Me(Me.tablehogogMoavage.kosorat9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istaahodat5Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.taahodat5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settaahodat5Null()
            Me(Me.tablehogogMoavage.taahodat5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istaahoda6Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.taahoda6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settaahoda6Null()
            Me(Me.tablehogogMoavage.taahoda6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isjam2Null() As Boolean
            Return Me.IsNull(Me.tablehogogMoavage.jam2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setjam2Null()
            Me(Me.tablehogogMoavage.jam2Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
