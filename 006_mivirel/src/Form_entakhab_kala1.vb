Imports System.Data.SqlClient

''' <summary>
''' Form_entakhab_kala1: the goods picker the document forms open with F1 on a line's item code.
''' It lists the goods of the fiscal year (the assets' groups for an asset document, the other
''' groups otherwise) with a group, code and name filter; the chosen item's code is entered into
''' the cell the caller had current, as if typed, so the caller's own check of that cell fills the
''' line (name, unit, group and item codes).
''' </summary>
Public Class Form_entakhab_kala1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button

    ''' <summary>The form and the cell the picker writes into, taken when it opens.</summary>
    Private caller As Form
    Private kalaha As DataView

    Public Sub New()
        ComboBox1 = New ComboBox With {.Name = "ComboBox1", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200}
        TextBox1 = New TextBox With {.Name = "TextBox1"}
        TextBox2 = New TextBox With {.Name = "TextBox2", .Width = 200}
        Button1 = New Button With {.Name = "Button1", .Text = "انتخاب"}
        Button2 = New Button With {.Name = "Button2", .Text = "خروج"}
        DataGridView1 = New DataGridView With {.Name = "DataGridView1", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .AutoGenerateColumns = False}
        Dim headers As String() = {"کد کالا", "نام کالا", "واحد", "گروه"}
        Dim names As String() = {"code", "name2", "vahad", "name"}
        For i As Integer = 0 To headers.Length - 1
            DataGridView1.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = headers(i), .DataPropertyName = names(i), .Name = "Column" & (i + 1), .Width = If(i = 1, 300, 120)})
        Next
        Dim filter As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .RightToLeft = RightToLeft.Yes}
        filter.Controls.Add(New Label With {.Text = "گروه :", .AutoSize = True})
        filter.Controls.Add(ComboBox1)
        filter.Controls.Add(New Label With {.Text = "کد :", .AutoSize = True})
        filter.Controls.Add(TextBox1)
        filter.Controls.Add(New Label With {.Text = "نام :", .AutoSize = True})
        filter.Controls.Add(TextBox2)
        filter.Controls.Add(Button1)
        filter.Controls.Add(Button2)
        Controls.Add(DataGridView1)
        Controls.Add(filter)
        Name = "Form_entakhab_kala1"
        Text = "انتخاب کالا"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        KeyPreview = True
    End Sub

    Private Sub Form_entakhab_kala1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        caller = Form.ActiveForm
        If caller Is Me Then caller = Nothing
        ' An asset document (receipt, issue, opening balance of assets) picks among the assets'
        ' groups, the others among the remaining groups.
        Dim amval As Boolean = caller IsNot Nothing AndAlso caller.Name.ToLower.Contains("amval")
        Dim sql As String = "SELECT kala.code1, kala.code2, kala.name2, kala.vahad, groh_kala.name FROM kala INNER JOIN groh_kala ON kala.code1=groh_kala.code AND kala.salmali=groh_kala.salmali WHERE kala.salmali=@salmali AND " &
            If(amval, "groh_kala.amval=1", "(groh_kala.amval<>1 OR groh_kala.amval IS NULL)")
        Dim da As New SqlDataAdapter(New SqlCommand(sql, Form_voroda.con))
        da.SelectCommand.Parameters.AddWithValue("@salmali", Val(codesalmali))
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
        End Try
        dt.Columns.Add("code", GetType(String))
        For Each row As DataRow In dt.Rows
            row("code") = Trim(row("code1").ToString) & Trim(row("code2").ToString)
        Next
        kalaha = New DataView(dt)
        kalaha.Sort = "code1, code2"
        DataGridView1.DataSource = kalaha
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("همه گروهها")
        For Each name As String In dt.DefaultView.ToTable(True, "name").Rows.Cast(Of DataRow).Select(Function(r) r("name").ToString).OrderBy(Function(n) n)
            ComboBox1.Items.Add(name)
        Next
        ComboBox1.SelectedIndex = 0
        TextBox1.Clear()
        TextBox2.Clear()
        ActiveControl = TextBox2
    End Sub

    Private Sub filter_changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, TextBox1.TextChanged, TextBox2.TextChanged
        If kalaha Is Nothing Then Exit Sub
        Dim parts As New List(Of String)
        If ComboBox1.SelectedIndex > 0 Then parts.Add("name = '" & ComboBox1.Text.Replace("'", "''") & "'")
        If Trim(TextBox1.Text) <> "" Then parts.Add("code LIKE '" & Trim(TextBox1.Text).Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "*'")
        If Trim(TextBox2.Text) <> "" Then parts.Add("name2 LIKE '*" & Trim(TextBox2.Text).Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "*'")
        kalaha.RowFilter = String.Join(" AND ", parts)
    End Sub

    ''' <summary>
    ''' Enters the chosen item's code into the caller's current cell through its edit, so the
    ''' caller's CellEndEdit check runs as for a typed code.
    ''' </summary>
    Private Sub entakhab()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim code As String = DataGridView1.CurrentRow.Cells(0).Value & ""
        Dim grid As DataGridView = Nothing
        If caller IsNot Nothing Then
            Dim found As Control() = caller.Controls.Find("DataGridView1", True)
            If found.Length > 0 Then grid = TryCast(found(0), DataGridView)
        End If
        Close()
        If grid Is Nothing OrElse grid.CurrentCell Is Nothing OrElse grid.ReadOnly Then Exit Sub
        If grid.BeginEdit(True) AndAlso grid.EditingControl IsNot Nothing Then
            grid.EditingControl.Text = code
            grid.NotifyCurrentCellDirty(True)
            grid.EndEdit()
        Else
            grid.CurrentCell.Value = code
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        entakhab()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then entakhab()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Form_entakhab_kala1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True
            entakhab()
        ElseIf (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) And Not DataGridView1.Focused And DataGridView1.Rows.Count > 0 Then
            ActiveControl = DataGridView1
        End If
    End Sub
End Class
