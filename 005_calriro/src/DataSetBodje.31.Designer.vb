Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub budje_baravard_eatabarat_jari_showRowChangeEventHandler(ByVal sender As Object, ByVal e As budje_baravard_eatabarat_jari_showRowChangeEvent)
    
    Public Delegate Sub budje_pishnahadi_daramad_showRowChangeEventHandler(ByVal sender As Object, ByVal e As budje_pishnahadi_daramad_showRowChangeEvent)
    
    Public Delegate Sub budje_pishnahadi_hazinejari_showRowChangeEventHandler(ByVal sender As Object, ByVal e As budje_pishnahadi_hazinejari_showRowChangeEvent)
    
    Public Delegate Sub budje_pishnahadi_hazineomraniRowChangeEventHandler(ByVal sender As Object, ByVal e As budje_pishnahadi_hazineomraniRowChangeEvent)
    
    Public Delegate Sub budje_pishnahadi_hazineomrani_manabetamin_showRowChangeEventHandler(ByVal sender As Object, ByVal e As budje_pishnahadi_hazineomrani_manabetamin_showRowChangeEvent)
    
    Public Delegate Sub sanad_kol2RowChangeEventHandler(ByVal sender As Object, ByVal e As sanad_kol2RowChangeEvent)
    
    Public Delegate Sub serch_hasabRowChangeEventHandler(ByVal sender As Object, ByVal e As serch_hasabRowChangeEvent)
    
    Public Delegate Sub serch_hasab_tafrig_tafzelRowChangeEventHandler(ByVal sender As Object, ByVal e As serch_hasab_tafrig_tafzelRowChangeEvent)
    
    Public Delegate Sub show_moror_dasta_chekRowChangeEventHandler(ByVal sender As Object, ByVal e As show_moror_dasta_chekRowChangeEvent)
    
    Public Delegate Sub tafrig_bodje_10RowChangeEventHandler(ByVal sender As Object, ByVal e As tafrig_bodje_10RowChangeEvent)
    
    Public Delegate Sub tafrig_bodje_9RowChangeEventHandler(ByVal sender As Object, ByVal e As tafrig_bodje_9RowChangeEvent)
    
    Public Delegate Sub DehTabagebandiRowChangeEventHandler(ByVal sender As Object, ByVal e As DehTabagebandiRowChangeEvent)
    
    Public Delegate Sub EmzaRowChangeEventHandler(ByVal sender As Object, ByVal e As EmzaRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Partial Public Class show_moror_dasta_chekRowChangeEvent
        Inherits Global.System.EventArgs
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As show_moror_dasta_chekRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DehTabagebandiRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DehTabagebandiRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DehTabagebandiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DehTabagebandiRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EmzaRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EmzaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EmzaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EmzaRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
