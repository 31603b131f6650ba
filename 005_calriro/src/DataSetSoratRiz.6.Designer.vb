' The row, row-change event and handler types DataSetSoratRiz's tables name, in the
' generated pattern of its SoratAglam1Row (callers reach the columns through the tables).
Partial Public Class DataSetSoratRiz

    Public Delegate Sub SoratAglam1RowChangeEventHandler(ByVal sender As Object, ByVal e As SoratAglam1RowChangeEvent)

    Public Delegate Sub SoratAglam2RowChangeEventHandler(ByVal sender As Object, ByVal e As SoratAglam2RowChangeEvent)

    Public Delegate Sub dehyariRowChangeEventHandler(ByVal sender As Object, ByVal e As dehyariRowChangeEvent)

    Public Delegate Sub code_hasabRowChangeEventHandler(ByVal sender As Object, ByVal e As code_hasabRowChangeEvent)

    Partial Public Class SoratAglam2Row
        Inherits Global.System.Data.DataRow

        Private tableSoratAglam2 As SoratAglam2DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSoratAglam2 = CType(Me.Table, SoratAglam2DataTable)
        End Sub
    End Class

    Partial Public Class dehyariRow
        Inherits Global.System.Data.DataRow

        Private tabledehyari As dehyariDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledehyari = CType(Me.Table, dehyariDataTable)
        End Sub
    End Class

    Partial Public Class code_hasabRow
        Inherits Global.System.Data.DataRow

        Private tablecode_hasab As code_hasabDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecode_hasab = CType(Me.Table, code_hasabDataTable)
        End Sub
    End Class

    Public Class SoratAglam1RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As SoratAglam1Row
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As SoratAglam1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SoratAglam1Row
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

    Public Class SoratAglam2RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As SoratAglam2Row
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As SoratAglam2Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SoratAglam2Row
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

    Public Class dehyariRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As dehyariRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As dehyariRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dehyariRow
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

    Public Class code_hasabRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As code_hasabRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As code_hasabRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As code_hasabRow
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
End Class
