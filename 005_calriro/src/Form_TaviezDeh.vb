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
            ' If the switch fails, the error is shown and the form closes rather than stay on the current database.
            Conbak.ChangeDatabase("FENSAROAllBak")
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.Close()
            Return
        End Try

        Dim defaultCellStyle2 As New DataGridViewCellStyle()
        defaultCellStyle2.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = defaultCellStyle2
    End Sub


    ''' <summary>Lists the villages held in the restored backup database FENSAROAllBak, each unticked.</summary>
    Private Sub db_show()
        Dim dtab As DataTable = objDbfunctions.FunQry("select code_dy, name_dy, cast(0 as bit) as entekhab, code_a, code_sh, code_b, code_da from FENSAROAllBak.dbo.dehyari order by code_a, code_sh, code_b, code_da, code_dy", ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab
        Dim names() As String = {"code_dy", "name_dy", "entekhab", "code_a", "code_sh", "code_b", "code_da"}
        For n As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(n).DataPropertyName = names(n)
        Next
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the villages in code_dy from the backup database FENSAROAllBak into the company
    ''' database (Frm_Restore calls it after restoring the backup); the copy is ImportDataOlde's.
    ''' </summary>
    Public Sub ImportData()
        ImportDataOlde()
    End Sub

End Class
