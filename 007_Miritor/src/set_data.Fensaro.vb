' What the payroll code reads from set_data but Fensaro keeps: the signed-in user's code, the company
' name, today's Shamsi date, the program folder and the company connection are Fensaro.set_data's.
Partial Public Class set_data
    Public Shared Property code_karbar() As Integer
        Get
            Return Fensaro.set_data.code_karbar
        End Get
        Set(ByVal value As Integer)
            Fensaro.set_data.code_karbar = value
        End Set
    End Property
    Public Shared Property name_shercat() As String
        Get
            Return Fensaro.set_data.name_shercat
        End Get
        Set(ByVal value As String)
            Fensaro.set_data.name_shercat = value
        End Set
    End Property
    Public Shared Property date_roze() As String
        Get
            Return Fensaro.set_data.date_roze
        End Get
        Set(ByVal value As String)
            Fensaro.set_data.date_roze = value
        End Set
    End Property
    Public Shared Property buffer() As String
        Get
            Return Fensaro.set_data.buffer
        End Get
        Set(ByVal value As String)
            Fensaro.set_data.buffer = value
        End Set
    End Property
    Public Shared Property con() As System.Data.SqlClient.SqlConnection
        Get
            Return Fensaro.set_data.con
        End Get
        Set(ByVal value As System.Data.SqlClient.SqlConnection)
            Fensaro.set_data.con = value
        End Set
    End Property
End Class
