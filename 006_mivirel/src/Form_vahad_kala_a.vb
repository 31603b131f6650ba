Imports System.Data.SqlClient
''' <summary>
''' Form_vahad_kala_a: defines the units of measure of the fiscal year (table vahed_kala: salmali,
''' name), which the goods window's unit list (Form_tarif_kala_a.ComboBox1) offers. A unit that a
''' goods item uses cannot be deleted.
''' </summary>
Public Class Form_vahad_kala_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Button1 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button

    Public Sub New()
        TextBox1 = New TextBox With {.Name = "TextBox1", .Location = New Point(180, 12), .Size = New Size(220, 20)}
        DataGridView1 = New DataGridView With {.Name = "DataGridView1", .Location = New Point(12, 44), .Size = New Size(460, 300), _
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .ReadOnly = True, .AutoGenerateColumns = False, _
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
        DataGridView1.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Column1", .HeaderText = "واحد اندازه گیری", .DataPropertyName = "name", .Width = 300})
        Button1 = New Button With {.Name = "Button1", .Text = "ثبت (F4)", .Location = New Point(372, 354), .Size = New Size(100, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Button3 = New Button With {.Name = "Button3", .Text = "حذف (F5)", .Location = New Point(266, 354), .Size = New Size(100, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Button4 = New Button With {.Name = "Button4", .Text = "خروج", .Location = New Point(12, 354), .Size = New Size(100, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}
        Controls.Add(New Label With {.Text = "نام واحد :", .Location = New Point(404, 15), .AutoSize = True})
        Controls.AddRange(New Control() {TextBox1, DataGridView1, Button1, Button3, Button4})
        Name = "Form_vahad_kala_a"
        Text = "تعریف واحد اندازه گیری"
        ClientSize = New Size(484, 394)
        KeyPreview = True
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Function cmd(ByVal sql As String) As SqlCommand
        Dim c As New SqlCommand(sql, Form_voroda.con)
        c.Parameters.AddWithValue("@salmali", Val(codesalmali))
        c.Parameters.AddWithValue("@name", Trim(TextBox1.Text))
        Return c
    End Function

    Private Function run(ByVal c As SqlCommand) As Object
        Dim opened As Boolean = False
        If c.Connection.State <> ConnectionState.Open Then c.Connection.Open() : opened = True
        Try
            Return c.ExecuteScalar()
        Finally
            If opened Then c.Connection.Close()
        End Try
    End Function

    Private Sub db_show()
        Dim da As New SqlDataAdapter(cmd("SELECT name FROM vahed_kala WHERE salmali = @salmali ORDER BY name"))
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
        TextBox1.Clear()
        ActiveControl = TextBox1
    End Sub

    Private Sub sabt()
        If Trim(TextBox1.Text) = "" Then Exit Sub
        If Val(run(cmd("SELECT COUNT(*) FROM vahed_kala WHERE salmali = @salmali AND name = @name")) & "") = 0 Then
            run(cmd("INSERT INTO vahed_kala (salmali, name) VALUES (@salmali, @name)"))
        End If
        db_show()
    End Sub

    Private Sub del()
        If Trim(TextBox1.Text) = "" Then Exit Sub
        If Val(run(cmd("SELECT COUNT(*) FROM kala WHERE salmali = @salmali AND vahad = @name")) & "") > 0 Then
            Pmsgbox.ShowMessage(1, "این واحد برای کالا استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا واحد " & Trim(TextBox1.Text) & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            run(cmd("DELETE FROM vahed_kala WHERE salmali = @salmali AND name = @name"))
            db_show()
        End If
    End Sub

    Private Sub Form_vahad_kala_a_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        db_show()
    End Sub

    Private Sub Form_vahad_kala_a_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then sabt()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex >= 0 Then TextBox1.Text = Trim(DataGridView1.Rows(e.RowIndex).Cells(0).Value & "")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sabt()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        del()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Close()
    End Sub
End Class
