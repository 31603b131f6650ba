Partial Public Class amar

    ''' <summary>A row of the tafrig table (filled through AddtafrigRow).</summary>
    Public Class tafrigRow
        Inherits Global.System.Data.DataRow

        Private tabletafrig As tafrigDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletafrig = CType(Me.Table, tafrigDataTable)
        End Sub
    End Class

    ''' <summary>A row of the BAnk table (filled through AddBAnkRow).</summary>
    Public Class BAnkRow
        Inherits Global.System.Data.DataRow

        Private tableBAnk As BAnkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBAnk = CType(Me.Table, BAnkDataTable)
        End Sub
    End Class

    Partial Public Class AmarDaramadRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAmarDaramad = CType(Me.Table, AmarDaramadDataTable)
        End Sub
    End Class
End Class
