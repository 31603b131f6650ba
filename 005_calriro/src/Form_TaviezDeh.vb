Imports System.Data.SqlClient
Partial Public Class Form_TaviezDeh


    Dim s1, s2 As String
    Public Conbak As New SqlClient.SqlConnection
    Public code_dy As String = ""
    Public code_dyE As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form_TaviezDeh_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Conbak.ChangeDatabase(Fensaro.set_data.databaseName)

    End Sub

    Private Sub Form_karbar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Same object as the shared connection, so the database switch below affects all its users
        ' until FormClosing switches it back.
        Conbak = Fensaro.set_data.con
        Try
            ' A failed switch is ignored; the form then stays on the current database.
            Conbak.ChangeDatabase("FENSAROAllBak")
        Catch ex As Exception
        End Try

        Dim defaultCellStyle2 As New DataGridViewCellStyle()
        defaultCellStyle2.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = defaultCellStyle2
    End Sub


End Class
