' Parts of the typed DataSet DataSet1 that no piece holds: the row-change delegates and event
' classes of its tables, and the row class of p_etlate_persnel (columns pic and code_p).
Partial Public Class DataSet1

    Public Delegate Sub hogogRowChangeEventHandler(ByVal sender As Object, ByVal e As hogogRowChangeEvent)
    Public Delegate Sub fish_hogogRowChangeEventHandler(ByVal sender As Object, ByVal e As fish_hogogRowChangeEvent)
    Public Delegate Sub list_hogog_bangRowChangeEventHandler(ByVal sender As Object, ByVal e As list_hogog_bangRowChangeEvent)
    Public Delegate Sub ListBazneshastagiRowChangeEventHandler(ByVal sender As Object, ByVal e As ListBazneshastagiRowChangeEvent)
    Public Delegate Sub hogogMoavageRowChangeEventHandler(ByVal sender As Object, ByVal e As hogogMoavageRowChangeEvent)
    Public Delegate Sub p_etlate_persnelRowChangeEventHandler(ByVal sender As Object, ByVal e As p_etlate_persnelRowChangeEvent)

    Public Class hogogRowChangeEvent
        Inherits Global.System.EventArgs
        Private ReadOnly eventRow As hogogRow
        Private ReadOnly eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As hogogRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As hogogRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class fish_hogogRowChangeEvent
        Inherits Global.System.EventArgs
        Private ReadOnly eventRow As fish_hogogRow
        Private ReadOnly eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As fish_hogogRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As fish_hogogRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class list_hogog_bangRowChangeEvent
        Inherits Global.System.EventArgs
        Private ReadOnly eventRow As list_hogog_bangRow
        Private ReadOnly eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As list_hogog_bangRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As list_hogog_bangRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class ListBazneshastagiRowChangeEvent
        Inherits Global.System.EventArgs
        Private ReadOnly eventRow As ListBazneshastagiRow
        Private ReadOnly eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As ListBazneshastagiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As ListBazneshastagiRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class hogogMoavageRowChangeEvent
        Inherits Global.System.EventArgs
        Private ReadOnly eventRow As hogogMoavageRow
        Private ReadOnly eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As hogogMoavageRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As hogogMoavageRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class p_etlate_persnelRowChangeEvent
        Inherits Global.System.EventArgs
        Private ReadOnly eventRow As p_etlate_persnelRow
        Private ReadOnly eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As p_etlate_persnelRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As p_etlate_persnelRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class p_etlate_persnelRow
        Inherits Global.System.Data.DataRow
        Private ReadOnly tablep_etlate_persnel As p_etlate_persnelDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablep_etlate_persnel = CType(Me.Table, p_etlate_persnelDataTable)
        End Sub
        Public Property pic() As Byte()
            Get
                Return CType(Me(Me.tablep_etlate_persnel.picColumn), Byte())
            End Get
            Set(ByVal value As Byte())
                Me(Me.tablep_etlate_persnel.picColumn) = value
            End Set
        End Property
        Public Property code_p() As String
            Get
                Return CType(Me(Me.tablep_etlate_persnel.code_pColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablep_etlate_persnel.code_pColumn) = value
            End Set
        End Property
    End Class

End Class
