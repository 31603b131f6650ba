Imports System.Data.SqlClient

''' <summary>
''' Form_entakhab_vahed: the unit picker of the asset transfer (F1 on its sending or receiving unit).
''' Units are the accounts under ledger 102 (hasab_moein code1=102, as the transfer's unit lookups
''' read them). The chosen unit's code goes to Form_entegal_amval.TextBox6 when its TextBox9 is "1"
''' (sending unit) and to TextBox8 when it is "2" (receiving unit).
''' </summary>
Public Class Form_entakhab_vahed
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents DataGridView1 As DataGridView
    Private vahedha As DataView

    Public Sub New()
        TextBox1 = New TextBox With {.Name = "TextBox1", .Width = 250}
        DataGridView1 = New DataGridView With {.Name = "DataGridView1", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .AutoGenerateColumns = False}
        DataGridView1.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "کد واحد", .DataPropertyName = "code2", .Name = "Column1", .Width = 120})
        DataGridView1.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "نام واحد", .DataPropertyName = "name2", .Name = "Column2", .Width = 400})
        Dim filter As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .RightToLeft = RightToLeft.Yes}
        filter.Controls.Add(New Label With {.Text = "نام :", .AutoSize = True})
        filter.Controls.Add(TextBox1)
        Controls.Add(DataGridView1)
        Controls.Add(filter)
        Name = "Form_entakhab_vahed"
        Text = "انتخاب واحد"
        ClientSize = New Size(600, 450)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        KeyPreview = True
    End Sub

    Private Sub Form_entakhab_vahed_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim da As New SqlDataAdapter(New SqlCommand("SELECT code2, name2 FROM hasab_moein where code1=102 and salmali=@salmali", Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@salmali", Val(codesalmali))
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
        End Try
        vahedha = New DataView(dt)
        vahedha.Sort = "code2"
        DataGridView1.DataSource = vahedha
        TextBox1.Clear()
        ActiveControl = TextBox1
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If vahedha Is Nothing Then Exit Sub
        vahedha.RowFilter = If(Trim(TextBox1.Text) = "", "", "name2 LIKE '*" & Trim(TextBox1.Text).Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "*'")
    End Sub

    Private Sub entakhab()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim code As String = Trim(DataGridView1.CurrentRow.Cells(0).Value & "")
        If Form_entegal_amval.Visible Then
            If Trim(Form_entegal_amval.TextBox9.Text) = "2" Then
                Form_entegal_amval.TextBox8.Text = code
            Else
                Form_entegal_amval.TextBox6.Text = code
            End If
        End If
        Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then entakhab()
    End Sub

    Private Sub Form_entakhab_vahed_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        ElseIf e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            entakhab()
        ElseIf e.KeyCode = Keys.Down And Not DataGridView1.Focused And DataGridView1.Rows.Count > 0 Then
            ActiveControl = DataGridView1
        End If
    End Sub
End Class
