Imports System.Data.SqlClient

''' <summary>
''' The province level of the reporting scope (Sath 1), as the county picker is for Sath 2: the
''' left grid lists the provinces not yet chosen for the session IdDeh, the right one those chosen;
''' a choice is a dehyarientekab row (Id, code_a, four "0" codes, SabtOs, level "1").
''' </summary>
Public Class Frm_EntakhabGozareshOstan
    Inherits System.Windows.Forms.Form

    ''' <summary>The level the caller opens the picker for ("Ostan").</summary>
    Public Noe As String = ""
    Friend WithEvents OfficeFormAdorner1 As New Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents GridEX1 As New Janus.Windows.GridEX.GridEX
    Friend WithEvents GridEX2 As New Janus.Windows.GridEX.GridEX
    Friend WithEvents ButtonX2 As New Button With {.Text = "<<"}
    Friend WithEvents ButtonX3 As New Button With {.Text = "<"}
    Friend WithEvents ButtonX4 As New Button With {.Text = ">>"}
    Friend WithEvents ButtonX5 As New Button With {.Text = ">"}

    Public Sub New()
        OfficeFormAdorner1.Form = Me
        RightToLeft = RightToLeft.Yes
        KeyPreview = True
        Size = New Size(700, 500)
        Dim t As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 3, .RowCount = 1}
        t.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50))
        t.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 60))
        t.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50))
        Dim b As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
        b.Controls.AddRange(New Control() {ButtonX5, ButtonX4, ButtonX3, ButtonX2})
        GridEX1.Dock = DockStyle.Fill
        GridEX2.Dock = DockStyle.Fill
        t.Controls.Add(GridEX1, 0, 0)
        t.Controls.Add(b, 1, 0)
        t.Controls.Add(GridEX2, 2, 0)
        Controls.Add(t)
    End Sub

    Private Function Provinces(ByVal chosen As Boolean) As DataTable
        Dim dt As New DataTable
        Using cmd As New SqlCommand("select code_a, name_a from Ostan as a where " & If(chosen, "", "not ") & _
                "exists (select * from dehyarientekab where code_a = a.code_a and Id = @Id and Sath = '1') order by code_a", set_data.con_Sys)
            cmd.Parameters.AddWithValue("@Id", IdDeh)
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    Private Sub DbShow()
        GridEX1.DataSource = Provinces(False)
        GridEX2.DataSource = Provinces(True)
    End Sub

    Private Sub Choose(ByVal codes As IEnumerable(Of String))
        dtIdDeh.Rows.Clear()
        For Each c As String In codes
            dtIdDeh.Rows.Add(IdDeh, c, "0", "0", "0", "0", True, False, False, False, False, "1")
        Next
        Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
            bulkCopy.DestinationTableName = "dbo.dehyarientekab"
            bulkCopy.WriteToServer(dtIdDeh)
        End Using
        DbShow()
    End Sub

    Private Sub Remove(ByVal code_a As String)
        Using cmd As New SqlCommand("delete from dehyarientekab where Id = @Id" & If(code_a Is Nothing, "", " and code_a = @code_a"), set_data.con_Sys)
            cmd.Parameters.AddWithValue("@Id", IdDeh)
            If code_a IsNot Nothing Then cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.ExecuteNonQuery()
        End Using
        DbShow()
    End Sub

    Private Sub Frm_EntakhabGozareshOstan_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' A new scope session takes the next free Id, as F1settings does.
        If IdDeh = "0" Then
            IdDeh = (Val(objDbfunctions.FunQry_Sys("select max(Id) from dehyarientekab", ClsFunction.DataType.DataTable).Rows(0)(0).ToString) + 1).ToString
        End If
        DbShow()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX5.Click
        If GridEX1.CurrentRow Is Nothing Then Exit Sub
        Choose({GridEX1.CurrentRow.Cells("code_a").Value.ToString.Trim})
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX4.Click
        Dim codes As New List(Of String)
        For i As Integer = 0 To GridEX1.RowCount - 1
            codes.Add(GridEX1.GetRow(i).Cells("code_a").Value.ToString.Trim)
        Next
        If codes.Count > 0 Then Choose(codes)
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX3.Click
        If GridEX2.CurrentRow Is Nothing Then Exit Sub
        Remove(GridEX2.CurrentRow.Cells("code_a").Value.ToString.Trim)
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX2.Click
        Remove(Nothing)
    End Sub

    Private Sub Frm_EntakhabGozareshOstan_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
