Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_pishnahadi_hazineomraniRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_salpayan() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_salpayanColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_salpayan' in table 'budje_pishnahadi_hazineomrani' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_salpayanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_modateejra() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_modateejraColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_modateejra' in table 'budje_pishnahadi_hazineomrani' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_modateejraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_olaviat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_olaviatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_olaviat' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_olaviatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_address() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_address' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_karfarma() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_karfarmaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_karfarma' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_karfarmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_paymani() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_paymaniColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_paymani' in table 'budje_pishnahadi_hazineomrani' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_paymaniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_amani() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_amaniColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_amani' in table 'budje_pishnahadi_hazineomrani' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_amaniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_garardadi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_garardadiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_garardadi' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_garardadiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_sayer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_sayerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_sayer' in table 'budje_pishnahadi_hazineomrani' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_sayerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_moamalati() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_moamalatiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_moamalati' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_moamalatiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_tamalok() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_tamalokColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_tamalok' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_tamalokColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_ejrayi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_ejrayiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_ejrayi' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_ejrayiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_jadid() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_jadidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_jadid' in table 'budje_pishnahadi_hazineomrani' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_jadidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_nimasakhte() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_nimasakhteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_nimasakhte' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_nimasakhteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_mostamer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_mostamerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_mostamer' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_mostamerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_salshoro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_salshoroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_salshoro' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_salshoroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_salpayan() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_salpayanColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_salpayan' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_salpayanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_modateejra() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_modateejraColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_modateejra' in table 'budje_pishnahadi_hazineomrani' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_modateejraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_olaviat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_olaviatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_olaviat' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_olaviatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_address() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_address' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_karfarma() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_karfarmaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_karfarma' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_karfarmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_paymani() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_paymaniColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_paymani' in table 'budje_pishnahadi_hazineomrani' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_paymaniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_amani() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_amaniColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_amani' in table 'budje_pishnahadi_hazineomrani' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_amaniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_garardadi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_garardadiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_garardadi' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_garardadiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_sayer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_sayerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_sayer' in table 'budje_pishnahadi_hazineomrani' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_sayerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_moamalati() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_moamalatiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_moamalati' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_moamalatiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_tamalok() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_tamalokColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_tamalok' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_tamalokColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_ejrayi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_ejrayiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_ejrayi' in table 'budje_pishnahadi_hazineomrani' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_ejrayiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_jadid() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_jadidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_jadid' in table 'budje_pishnahadi_hazineomrani' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_jadidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_nimasakhte() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_nimasakhteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_nimasakhte' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_nimasakhteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_mostamer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_mostamerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_mostamer' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_mostamerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_salshoro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_salshoroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_salshoro' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_salshoroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_salpayan() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_salpayanColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_salpayan' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_salpayanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_modateejra() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_modateejraColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_modateejra' in table 'budje_pishnahadi_hazineomrani' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_modateejraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_olaviat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_olaviatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_olaviat' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_olaviatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_address() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_address' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_karfarma() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_karfarmaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_karfarma' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_karfarmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_paymani() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_paymaniColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_paymani' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_paymaniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_amani() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_amaniColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_amani' in table 'budje_pishnahadi_hazineomrani' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_amaniColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
