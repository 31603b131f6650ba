''' <summary>
''' Form_entakhab_hasab1a: picks an account of the year (hasab_kol). Opened by the village's credit
''' ledger (Form_Daftare_EtebaratDeh, while its noe is 1) it lists the accounts of the ledger kind
''' chosen there (ComboBox1: revenue group CodeGDaramad, the service functions CodeGHazine/1..3, all expenses
''' CodeGHazine; the main window sets 6 and 7 for a village), as
''' Form_entakhab_hasab_asli does for Form_Daftare_Etebarat, and hands the chosen one's code, name
''' and code_g..code_t2 back (double click, Enter or "انتخاب").
''' </summary>
Public Class Form_entakhab_hasab1a
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents ToolStripButton1 As Button
    Public noe As Integer
    Public noeSanad As Integer

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        ToolStripButton1 = FormParts.Btn(row, "ToolStripButton1", "انتخاب")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        DataGridView1.AutoGenerateColumns = False
        For Each c As String() In {({"code_h", "کد حساب"}), ({"name_h", "نام حساب"}), ({"code_g", ""}), ({"code_k", ""}), ({"code_m", ""}), ({"code_t", ""}), ({"code_t2", ""})}
            DataGridView1.Columns.Add(New DataGridViewTextBoxColumn With {.Name = c(0), .DataPropertyName = c(0), .HeaderText = c(1), .Visible = c(1) <> ""})
        Next
        Name = "Form_entakhab_hasab1a"
        Text = "انتخاب حساب"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If Not (Form_Daftare_EtebaratDeh.Visible And Form_Daftare_EtebaratDeh.noe > 0) Then Exit Sub
        Dim kinds() As String = {" and code_g=" & CodeGDaramad, " and code_g=" & CodeGHazine & " and code_k=1", " and code_g=" & CodeGHazine & " and code_k=2", " and code_g=" & CodeGHazine & " and code_k=3", " and code_g=" & CodeGHazine}
        Dim i As Integer = Form_Daftare_EtebaratDeh.ComboBox1.SelectedIndex
        Dim kind As String = If(i >= 0 And i < kinds.Length, kinds(i), kinds(4))
        DataGridView1.DataSource = ParamTable("select * from hasab_kol where (name_k<>'' and name_k is not null) and salmali=@salmali and " & UnitWhere & kind & " order by code_g,code_k,code_m,code_t,code_t2")
    End Sub

    Private Sub entakhab()
        Dim r As DataGridViewRow = DataGridView1.CurrentRow
        If r Is Nothing Then Exit Sub
        If Form_Daftare_EtebaratDeh.Visible And Form_Daftare_EtebaratDeh.noe > 0 Then
            Dim f As Form_Daftare_EtebaratDeh = Form_Daftare_EtebaratDeh
            f.TextBox5.Text = Trim(r.Cells(0).Value & "")
            f.TextBox6.Text = Trim(r.Cells(1).Value & "")
            f.code_g = Val(r.Cells(2).Value & "")
            f.code_k = Val(r.Cells(3).Value & "")
            f.code_m = Val(r.Cells(4).Value & "")
            f.code_t = Val(r.Cells(5).Value & "")
            f.code_t2 = Val(r.Cells(6).Value & "")
        End If
        Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        entakhab()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : entakhab()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
