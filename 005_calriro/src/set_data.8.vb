Imports System.Data.SqlClient

Partial Public Class set_data
    ''' <summary>The company database connection, Fensaro's, opened on first use.</summary>
    Public Shared ReadOnly Property con As SqlConnection
        Get
            Return ClsFunction.setcon()
        End Get
    End Property
End Class

Partial Public Class set_data
    ''' <summary>The organisation's own name (Fensaro's), which some prints compare with.</summary>
    Public Shared ReadOnly Property name_shercatAsli As String
        Get
            Return Fensaro.set_data.name_shercatAsli
        End Get
    End Property
End Class
