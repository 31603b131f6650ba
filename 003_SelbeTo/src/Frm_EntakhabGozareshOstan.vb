Imports System.Data.SqlClient

''' <summary>
''' Picks the provinces a consolidated report covers (level Sath '1' of the scope IdDeh in
''' dehyarientekab), as Frm_EntakhabGozareshSharstan picks the counties under them: the left
''' list holds the provinces not yet chosen (only the user's own when UserD gives the user any at
''' this level), the right list the chosen ones. Noe names the level the callers ask for.
''' </summary>
Public Class Frm_EntakhabGozareshOstan
    Inherits System.Windows.Forms.Form

    Public Noe As String = "Ostan"
    Private components As System.ComponentModel.IContainer = New System.ComponentModel.Container
    Friend OfficeFormAdorner1 As New Janus.Windows.Ribbon.OfficeFormAdorner(components)
    Friend WithEvents DataGridView1 As New DataGridView
    Friend WithEvents DataGridView2 As New DataGridView
    Friend WithEvents ButtonAdd As New Button
    Friend WithEvents ButtonAddAll As New Button
    Friend WithEvents ButtonRemove As New Button
    Friend WithEvents ButtonRemoveAll As New Button

    Public Sub New()
        OfficeFormAdorner1.Form = Me
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        KeyPreview = True
        ClientSize = New Size(620, 400)
        For Each g As DataGridView In New DataGridView() {DataGridView1, DataGridView2}
            g.ReadOnly = True
            g.AllowUserToAddRows = False
            g.AllowUserToDeleteRows = False
            g.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            g.MultiSelect = False
            g.RowHeadersVisible = False
            g.Size = New Size(260, 380)
            g.Top = 10
        Next
        DataGridView1.Left = 350
        DataGridView2.Left = 10
        Dim y As Integer = 120
        For Each b In New Object()() {New Object() {ButtonAdd, "<"}, New Object() {ButtonAddAll, "<<"}, New Object() {ButtonRemove, ">"}, New Object() {ButtonRemoveAll, ">>"}}
            Dim btn As Button = CType(b(0), Button)
            btn.Text = CStr(b(1))
            btn.SetBounds(285, y, 50, 28)
            y += 36
        Next
        Controls.AddRange(New Control() {DataGridView1, DataGridView2, ButtonAdd, ButtonAddAll, ButtonRemove, ButtonRemoveAll})
    End Sub

    Private Shared Function SqlQuote(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub DbShow()
        Dim chosen As String = "select code_a from dehyarientekab where Id='" & SqlQuote(IdDeh) & "' and Sath='1'"
        Dim mine As String = " and (code_a in (select code_a from UserD where Id='" & SqlQuote(set_data.user_Id) & "' and Sath=1) or not exists (select code_a from UserD where Id='" & SqlQuote(set_data.user_Id) & "' and Sath=1))"
        DataGridView1.DataSource = objDbfunctions.FunQry_Sys("select code_a, name_a from Ostan where code_a not in (" & chosen & ")" & mine & " order by code_a", ClsFunction.DataType.DataTable)
        DataGridView2.DataSource = objDbfunctions.FunQry_Sys("select code_a, name_a from Ostan where code_a in (" & chosen & ") order by code_a", ClsFunction.DataType.DataTable)
    End Sub

    ''' <summary>Writes the chosen provinces at level 1, in dtIdDeh's column order.</summary>
    Private Sub Choose(ByVal rows As IEnumerable(Of DataGridViewRow))
        dtIdDeh.Rows.Clear()
        For Each r As DataGridViewRow In rows
            dtIdDeh.Rows.Add(IdDeh, r.Cells(0).Value.ToString.Trim, "0", "0", "0", "0", True, False, False, False, False, "1")
        Next
        If dtIdDeh.Rows.Count = 0 Then Exit Sub
        Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
            bulkCopy.DestinationTableName = "dbo.dehyarientekab"
            Try
                bulkCopy.WriteToServer(dtIdDeh)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End Using
        DbShow()
    End Sub

    Private Sub Frm_EntakhabGozareshOstan_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' A new scope session takes the next free Id, as F1settings does.
        If IdDeh = "0" Then
            Dim rID As DataTable = objDbfunctions.FunQry_Sys("select max(Id) from dehyarientekab", ClsFunction.DataType.DataTable)
            IdDeh = If(rID.Rows.Count > 0, (Val(rID.Rows(0)(0).ToString) + 1).ToString, "1")
        End If
        DbShow()
    End Sub

    Private Sub ButtonAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonAdd.Click
        If DataGridView1.CurrentRow Is Nothing Then
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Choose(New DataGridViewRow() {DataGridView1.CurrentRow})
    End Sub

    Private Sub ButtonAddAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonAddAll.Click
        Choose(DataGridView1.Rows.Cast(Of DataGridViewRow).ToList)
    End Sub

    ''' <summary>Drops a chosen province with everything chosen under it.</summary>
    Private Sub ButtonRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonRemove.Click
        If DataGridView2.CurrentRow Is Nothing Then
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        objDbfunctions.FunQry_Sys(" delete from dehyarientekab where code_a='" & SqlQuote(DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim) & "' and Id='" & SqlQuote(IdDeh) & "'", ClsFunction.DataType.DataTable)
        DbShow()
    End Sub

    Private Sub ButtonRemoveAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonRemoveAll.Click
        objDbfunctions.FunQry_Sys(" delete from dehyarientekab where Id='" & SqlQuote(IdDeh) & "'", ClsFunction.DataType.DataTable)
        DbShow()
    End Sub

    Private Sub Frm_EntakhabGozareshOstan_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
