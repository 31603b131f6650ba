Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tafrig_bodje_9Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sahm_jari() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.sahm_jariColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sahm_jari' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.sahm_jariColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_boje_m() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.mab_boje_mColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_boje_m' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.mab_boje_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sahm_jari_m() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.sahm_jari_mColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sahm_jari_m' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.sahm_jari_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_boje_motamem() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.mab_boje_motamemColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_boje_motamem' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.mab_boje_motamemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sahm_jarie_motamem() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.sahm_jarie_motamemColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sahm_jarie_motamem' in table 'tafrig_bodje_9' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.sahm_jarie_motamemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_boje_motamem_p() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.mab_boje_motamem_pColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_boje_motamem_p' in table 'tafrig_bodje_9' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.mab_boje_motamem_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sahm_jarie_motamem_p() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.sahm_jarie_motamem_pColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sahm_jarie_motamem_p' in table 'tafrig_bodje_9' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.sahm_jarie_motamem_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SabtOs() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.SabtOsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SabtOs' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.SabtOsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property asSabtSh() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.asSabtShColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'asSabtSh' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.asSabtShColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SabtBa() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.SabtBaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SabtBa' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.SabtBaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SabtDa() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.SabtDaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SabtDa' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.SabtDaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SabtDy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.SabtDyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SabtDy' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.SabtDyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sath() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.SathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sath' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.SathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.IdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Id' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.code_aColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_a' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.code_shColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_sh' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.code_bColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_b' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.code_daColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_da' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.code_dyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_dy' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.code_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_9.salmaliColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'salmali' in table 'tafrig_bodje_9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_9.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hkNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.code_hkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hkNull()
            Me(Me.tabletafrig_bodje_9.code_hkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_kNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.name_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_kNull()
            Me(Me.tabletafrig_bodje_9.name_kColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hmNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.code_hmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hmNull()
            Me(Me.tabletafrig_bodje_9.code_hmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_mNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.name_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_mNull()
            Me(Me.tabletafrig_bodje_9.name_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_htNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.code_htColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_htNull()
            Me(Me.tabletafrig_bodje_9.code_htColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_tNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.name_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_tNull()
            Me(Me.tabletafrig_bodje_9.name_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_h_t2Null() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.code_h_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_h_t2Null()
            Me(Me.tabletafrig_bodje_9.code_h_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_t2Null() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.name_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_t2Null()
            Me(Me.tabletafrig_bodje_9.name_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isjam_vosoliNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.jam_vosoliColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setjam_vosoliNull()
            Me(Me.tabletafrig_bodje_9.jam_vosoliColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_pNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.mab_boje_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_pNull()
            Me(Me.tabletafrig_bodje_9.mab_boje_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issahm_jariNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.sahm_jariColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsahm_jariNull()
            Me(Me.tabletafrig_bodje_9.sahm_jariColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_mNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.mab_boje_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_mNull()
            Me(Me.tabletafrig_bodje_9.mab_boje_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issahm_jari_mNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.sahm_jari_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsahm_jari_mNull()
            Me(Me.tabletafrig_bodje_9.sahm_jari_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_motamemNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.mab_boje_motamemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_motamemNull()
            Me(Me.tabletafrig_bodje_9.mab_boje_motamemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issahm_jarie_motamemNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.sahm_jarie_motamemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsahm_jarie_motamemNull()
            Me(Me.tabletafrig_bodje_9.sahm_jarie_motamemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_motamem_pNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.mab_boje_motamem_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_motamem_pNull()
            Me(Me.tabletafrig_bodje_9.mab_boje_motamem_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issahm_jarie_motamem_pNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.sahm_jarie_motamem_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsahm_jarie_motamem_pNull()
            Me(Me.tabletafrig_bodje_9.sahm_jarie_motamem_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSabtOsNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.SabtOsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSabtOsNull()
            Me(Me.tabletafrig_bodje_9.SabtOsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsasSabtShNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.asSabtShColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetasSabtShNull()
            Me(Me.tabletafrig_bodje_9.asSabtShColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSabtBaNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.SabtBaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSabtBaNull()
            Me(Me.tabletafrig_bodje_9.SabtBaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSabtDaNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.SabtDaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSabtDaNull()
            Me(Me.tabletafrig_bodje_9.SabtDaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSabtDyNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.SabtDyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSabtDyNull()
            Me(Me.tabletafrig_bodje_9.SabtDyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSathNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.SathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSathNull()
            Me(Me.tabletafrig_bodje_9.SathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIdNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.IdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIdNull()
            Me(Me.tabletafrig_bodje_9.IdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_aNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.code_aColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_aNull()
            Me(Me.tabletafrig_bodje_9.code_aColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_shNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.code_shColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_shNull()
            Me(Me.tabletafrig_bodje_9.code_shColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.code_bColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bNull()
            Me(Me.tabletafrig_bodje_9.code_bColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_daNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.code_daColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_daNull()
            Me(Me.tabletafrig_bodje_9.code_daColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_dyNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.code_dyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_dyNull()
            Me(Me.tabletafrig_bodje_9.code_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssalmaliNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_9.salmaliColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsalmaliNull()
            Me(Me.tabletafrig_bodje_9.salmaliColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tafrig_bodje_10Row
        Inherits Global.System.Data.DataRow
        
        Private tabletafrig_bodje_10 As tafrig_bodje_10DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletafrig_bodje_10 = CType(Me.Table,tafrig_bodje_10DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_g() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_gColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_g' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_k() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_kColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_k' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_mColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_mColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
