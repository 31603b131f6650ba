Imports System.Data.SqlClient

''' <summary>
''' Picks the village council (dehyari) the payroll works on: the registered councils (show_dehyari,
''' sabt=1); Enter or a double click makes the chosen row the current organisation (set_data
''' codes, modPublic names) and closes.
''' </summary>
Public Class Form_Tarif_Deh_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView

    Public Sub New()
        Text = "انتخاب دهیاری"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(640, 400)
        KeyPreview = True
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.ReadOnly = True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.MultiSelect = False
        Controls.Add(DataGridView1)
    End Sub

    Private Sub Form_Tarif_Deh_a_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim dt As DataTable = objDbfunctions.FunQry("select name_dy,name_da,name_b,name_sh,name_a,code_a,code_sh,code_b,code_da,code_dy from show_dehyari where sabt='1' order by name_dy", ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = dt
        For Each col As DataGridViewColumn In DataGridView1.Columns
            col.Visible = col.Name.StartsWith("name_")
        Next
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Trim(row.Cells("code_dy").Value & "") = Trim(code_dy & "") AndAlso Trim(row.Cells("code_a").Value & "") = Trim(code_a & "") Then
                DataGridView1.CurrentCell = row.Cells("name_dy")
            End If
        Next
    End Sub

    Private Sub Choose()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.CurrentRow
        code_a = Trim(r.Cells("code_a").Value & "")
        code_sh = Trim(r.Cells("code_sh").Value & "")
        code_b = Trim(r.Cells("code_b").Value & "")
        code_da = Trim(r.Cells("code_da").Value & "")
        code_dy = Trim(r.Cells("code_dy").Value & "")
        modPublic.name_a = Trim(r.Cells("name_a").Value & "")
        modPublic.name_sh = Trim(r.Cells("name_sh").Value & "")
        modPublic.name_b = Trim(r.Cells("name_b").Value & "")
        modPublic.name_da = Trim(r.Cells("name_da").Value & "")
        modPublic.name_dy = Trim(r.Cells("name_dy").Value & "")
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then Choose()
    End Sub

    Private Sub Form_Tarif_Deh_a_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Choose()
        ElseIf e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub
End Class
