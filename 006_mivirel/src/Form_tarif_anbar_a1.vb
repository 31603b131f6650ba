Imports System.Data.SqlClient
''' <summary>
''' Form_tarif_anbar_a1: defines the warehouses of the fiscal year (table anbar: code, name,
''' salmali). The documents' pickers (Form_entakhab_anbar_a1) list them; a warehouse that a
''' document or opening balance names cannot be deleted.
''' </summary>
Public Class Form_tarif_anbar_a1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button

    Public Sub New()
        TextBox1 = New TextBox With {.Name = "TextBox1", .Location = New Point(480, 12), .Size = New Size(100, 20)}
        TextBox2 = New TextBox With {.Name = "TextBox2", .Location = New Point(180, 12), .Size = New Size(220, 20)}
        DataGridView1 = New DataGridView With {.Name = "DataGridView1", .Location = New Point(12, 44), .Size = New Size(660, 360), _
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .ReadOnly = True, .AutoGenerateColumns = False, _
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
        DataGridView1.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Column1", .HeaderText = "کد انبار", .DataPropertyName = "code"})
        DataGridView1.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Column2", .HeaderText = "نام انبار", .DataPropertyName = "name", .Width = 300})
        Button1 = New Button With {.Name = "Button1", .Text = "ثبت (F4)", .Location = New Point(572, 414), .Size = New Size(100, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Button2 = New Button With {.Name = "Button2", .Text = "جدید (F2)", .Location = New Point(466, 414), .Size = New Size(100, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Button3 = New Button With {.Name = "Button3", .Text = "حذف (F5)", .Location = New Point(360, 414), .Size = New Size(100, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Button4 = New Button With {.Name = "Button4", .Text = "خروج", .Location = New Point(12, 414), .Size = New Size(100, 28), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}
        Controls.Add(New Label With {.Text = "کد انبار :", .Location = New Point(584, 15), .AutoSize = True})
        Controls.Add(New Label With {.Text = "نام انبار :", .Location = New Point(404, 15), .AutoSize = True})
        Controls.AddRange(New Control() {TextBox1, TextBox2, DataGridView1, Button1, Button2, Button3, Button4})
        Name = "Form_tarif_anbar_a1"
        Text = "تعریف انبار"
        ClientSize = New Size(684, 454)
        KeyPreview = True
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Function cmd(ByVal sql As String) As SqlCommand
        Dim c As New SqlCommand(sql, Form_voroda.con)
        c.Parameters.AddWithValue("@salmali", Val(codesalmali))
        c.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        c.Parameters.AddWithValue("@name", Trim(TextBox2.Text))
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
        Dim da As New SqlDataAdapter(cmd("SELECT code, name FROM anbar WHERE salmali = @salmali ORDER BY code"))
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
    End Sub

    Private Sub ne()
        db_show()
        TextBox1.Text = Val(run(cmd("SELECT ISNULL(MAX(code), 0) FROM anbar WHERE salmali = @salmali")) & "") + 1
        TextBox2.Clear()
        ActiveControl = TextBox2
    End Sub

    Private Sub sabt()
        If Val(TextBox1.Text) <= 0 Or Trim(TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد و نام انبار را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(run(cmd("SELECT COUNT(*) FROM anbar WHERE salmali = @salmali AND code = @code")) & "") > 0 Then
            run(cmd("UPDATE anbar SET name = @name WHERE salmali = @salmali AND code = @code"))
        Else
            run(cmd("INSERT INTO anbar (name, code, salmali) VALUES (@name, @code, @salmali)"))
        End If
        ne()
    End Sub

    Private Sub del()
        If Val(run(cmd("SELECT (SELECT COUNT(*) FROM g_anbar1 WHERE salmali = @salmali AND code_a = @code) + (SELECT COUNT(*) FROM havale_a1 WHERE salmali = @salmali AND code_a = @code) + (SELECT COUNT(*) FROM mojode_aval_dore WHERE salmali = @salmali AND code_a = @code)")) & "") > 0 Then
            Pmsgbox.ShowMessage(1, "این انبار در اسناد استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا انبار " & TextBox1.Text & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            run(cmd("DELETE FROM anbar WHERE salmali = @salmali AND code = @code"))
            ne()
        End If
    End Sub

    Private Sub Form_tarif_anbar_a1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ne()
    End Sub

    Private Sub Form_tarif_anbar_a1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If sender Is TextBox1 Then ActiveControl = TextBox2 Else sabt()
        End If
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        TextBox1.Text = Trim(DataGridView1.Rows(e.RowIndex).Cells(0).Value & "")
        TextBox2.Text = Trim(DataGridView1.Rows(e.RowIndex).Cells(1).Value & "")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sabt()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ne()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        del()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Close()
    End Sub
End Class
