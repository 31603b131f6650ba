Imports System.Data.SqlClient

Partial Public Class set_data
    ''' <summary>The company database connection, Fensaro's, opened on first use.</summary>
    Public Shared ReadOnly Property con As SqlConnection
        Get
            Return ClsFunction.setcon()
        End Get
    End Property
End Class
