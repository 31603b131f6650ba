Partial Class Form_PrintFactorDeh
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    ''' <summary>The vendor's customer database (prices and payments of the villages), Fensaro's modPublic.cone, opened on first use.</summary>
    Public ReadOnly Property cone As SqlClient.SqlConnection
        Get
            If Fensaro.modPublic.cone.State = ConnectionState.Closed And Fensaro.modPublic.cone.ConnectionString <> "" Then Fensaro.modPublic.cone.Open()
            Return Fensaro.modPublic.cone
        End Get
    End Property
End Class
