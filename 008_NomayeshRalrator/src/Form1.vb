Imports System.Data.SqlClient

''' <summary>
''' The main form. It holds the two connections that ClsFunction works on, built as the suite
''' builds its others from setting.ini: line 1 the server, line 2 the system database, line 3 the
''' network mode ("1": the server over the network; else this machine's SQLEXPRESS).
''' </summary>
Public Class Form1
    Inherits Form

    ''' <summary>The company database: the newest company that shercat lists.</summary>
    Public Shared con As New SqlConnection
    ''' <summary>The system database that setting.ini names.</summary>
    Public Shared con_Sys As New SqlConnection

    Public Shared Sub SetConnections()
        Dim lines() As String = IO.File.ReadAllLines(Environment.CurrentDirectory & "\setting.ini")
        Dim server As String = Trim(lines(0))
        Dim databaseSys As String = Trim(lines(1))
        Dim network As Boolean = lines.Length > 2 AndAlso Trim(lines(2)) = "1"
        con_Sys.ConnectionString = ConnectionString(server, databaseSys, network)
        con_Sys.Open()
        Dim dt As DataTable = New ClsFunction().FunQry_sys("select id,name,database_name from shercat where id in (select max(id) from shercat)")
        If dt.Rows.Count > 0 Then
            con.ConnectionString = ConnectionString(server, Trim(dt.Rows(0).Item(2).ToString), network)
        End If
    End Sub

    Private Shared Function ConnectionString(ByVal server As String, ByVal database As String, ByVal network As Boolean) As String
        If network Then
            Return "server=" & server & "; database=" & database & " ;user id =fensaro ; password= "
        End If
        Return "server=" & My.Computer.Name & "\SQLEXPRESS; database=" & database & " ;integrated security=true "
    End Function

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Text = "NomayeshRalrator"
        Try
            SetConnections()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        End Try
    End Sub
End Class
