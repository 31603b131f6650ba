Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_pishnahadi_hazineomraniRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_garardadi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_garardadiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_garardadi' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_garardadiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_sayer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_sayerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_sayer' in table 'budje_pishnahadi_hazineomrani' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_sayerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_moamalati() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_moamalatiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_moamalati' in table 'budje_pishnahadi_hazineomrani' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_moamalatiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_tamalok() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_tamalokColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_tamalok' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_tamalokColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_ejrayi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_ejrayiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_ejrayi' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_ejrayiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_jadid() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_jadidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_jadid' in table 'budje_pishnahadi_hazineomrani' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_jadidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_nimasakhte() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_nimasakhteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_nimasakhte' in table 'budje_pishnahadi_hazineomrani' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_nimasakhteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_mostamer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_mostamerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_mostamer' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_mostamerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.flagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'flag' in table 'budje_pishnahadi_hazineomrani' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.flagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_sabt() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_sabtColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_sabt' in table 'budje_pishnahadi_hazineomrani' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_sabtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_sabt() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_sabtColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_sabt' in table 'budje_pishnahadi_hazineomrani' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_sabtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_sabt() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.mt_sabtColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_sabt' in table 'budje_pishnahadi_hazineomrani' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.mt_sabtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_sabt() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_sabtColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_sabt' in table 'budje_pishnahadi_hazineomrani' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_sabtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property flag_mosavab() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.flag_mosavabColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'flag_mosavab' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.flag_mosavabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property flag_p_motamem() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.flag_p_motamemColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'flag_p_motamem' in table 'budje_pishnahadi_hazineomrani' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.flag_p_motamemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property flag_motamem() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.flag_motamemColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'flag_motamem' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.flag_motamemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateSabt() As String
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.DateSabtColumn),String)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.DateSabtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_salshoroNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_salshoroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_salshoroNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_salshoroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_modateejraNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_modateejraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_modateejraNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_modateejraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_olaviatNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_olaviatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_olaviatNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_olaviatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_addressNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_addressNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_karfarmaNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_karfarmaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_karfarmaNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_karfarmaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_paymaniNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_paymaniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_paymaniNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_paymaniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_amaniNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_amaniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_amaniNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_amaniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_garardadiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_garardadiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_garardadiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_garardadiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_sayerNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_sayerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_sayerNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_sayerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_moamalatiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_moamalatiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_moamalatiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_moamalatiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_tamalokNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_tamalokColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_tamalokNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_tamalokColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_ejrayiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_ejrayiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_ejrayiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_ejrayiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_jadidNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_jadidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_jadidNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_jadidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_nimasakhteNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_nimasakhteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_nimasakhteNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_nimasakhteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_mostamerNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_mostamerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_mostamerNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_mostamerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_salshoroNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_salshoroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_salshoroNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_salshoroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_salpayanNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_salpayanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_salpayanNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_salpayanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_modateejraNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_modateejraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_modateejraNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_modateejraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_olaviatNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_olaviatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_olaviatNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_olaviatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_addressNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_addressNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_karfarmaNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_karfarmaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_karfarmaNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_karfarmaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_paymaniNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_paymaniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_paymaniNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_paymaniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_amaniNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_amaniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_amaniNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_amaniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_garardadiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_garardadiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_garardadiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_garardadiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_sayerNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_sayerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_sayerNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_sayerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_moamalatiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_moamalatiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_moamalatiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_moamalatiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_tamalokNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_tamalokColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_tamalokNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_tamalokColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_ejrayiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_ejrayiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_ejrayiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_ejrayiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_jadidNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_jadidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_jadidNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_jadidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_nimasakhteNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_nimasakhteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_nimasakhteNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_nimasakhteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_mostamerNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_mostamerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_mostamerNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_mostamerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_salshoroNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_salshoroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_salshoroNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_salshoroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_salpayanNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_salpayanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_salpayanNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_salpayanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_modateejraNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_modateejraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_modateejraNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_modateejraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_olaviatNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_olaviatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_olaviatNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_olaviatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_addressNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_addressNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_karfarmaNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_karfarmaColumn)
        End Function
        
    End Class
    
End Class
