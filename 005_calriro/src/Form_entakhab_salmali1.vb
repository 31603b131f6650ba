' Lists rows of the sal_mali table that match five shared filter values (code_a, code_sh, code_b,
' code_da, code_dy) and lets the user pick one. When the form is shown it loads the rows into the
' grid, sorted by code. Double-click, Enter, F12 or the toolbar button all go through clik. clik
' either copies the chosen code and name into Form_sanad_aftatahe or sets id_salmali and the main
' form's label, then closes the form.
Option Compare Text

Imports System.Data.SqlClient

Public Class Form_entakhab_salmali1

    ''' <summary>
    ''' Set by the caller before showing the form; only the value 1 lets clik act, and any other
    ''' value leaves a selection with no effect.
    ''' </summary>
    Public noe_narafzar As Integer

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button4.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Closing this form also closes Form_Entekhabe_Deh; the empty Catch lets the close finish even
    ''' if that call fails.
    ''' </summary>
    Private Sub Form_entakhab_salmali_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Form_Entekhabe_Deh.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Form9_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim daid As New SqlDataAdapter
        Dim dt As New DataSet
        daid.SelectCommand = New SqlCommand
        daid.SelectCommand.Connection = ClsFunction.setcon()
        ' With Form_sanad_aftatahe open, only rows whose payan is at or before the payan of the
        ' row coded id_salmali are listed, and that row itself is excluded. For example, picking
        ' from row 3 shows rows ending on or before row 3's payan, except row 3.
        If Form_sanad_aftatahe.Visible = True Then
            daid.SelectCommand.CommandText = "SELECT *FROM sal_mali  where payan <=(select top 1 payan from sal_mali where code=@code and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy) and  code <> @code and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            daid.SelectCommand.Parameters.AddWithValue("@code", CStr(id_salmali))
        Else
            daid.SelectCommand.CommandText = "SELECT *FROM sal_mali  where    code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        End If
        ' Appending "" turns a Nothing value into an empty string. Both query texts use these five
        ' parameters.
        daid.SelectCommand.Parameters.AddWithValue("@code_a", code_a & "")
        daid.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh & "")
        daid.SelectCommand.Parameters.AddWithValue("@code_b", code_b & "")
        daid.SelectCommand.Parameters.AddWithValue("@code_da", code_da & "")
        daid.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy & "")


        daid.SelectCommand.CommandType = System.Data.CommandType.Text
        daid.Fill(dt, "sal_mali")
        DataGridView1.AutoGenerateColumns = False
        ' Sorting the view by code fixes the grid order. Columns are bound by index, so the
        ' designer columns must stay in the order code, name, shoro, payan.
        Dim _DataView1 As New DataView(dt.Tables("sal_mali"))
        _DataView1.Sort = "code"
        DataGridView1.DataSource = _DataView1
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        DataGridView1.Columns(2).DataPropertyName = "shoro"
        DataGridView1.Columns(3).DataPropertyName = "payan"
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = True
        End If

        Dim style As DataGridViewCellStyle
        style = New DataGridViewCellStyle
        style.Alignment = DataGridViewContentAlignment.BottomRight
        Dim style1 As New DataGridViewCellStyle
        style1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style1
        Dim style2 As New DataGridViewCellStyle
        style2.Format = "c"
        style2.Alignment = DataGridViewContentAlignment.MiddleRight
        dt = Nothing
        ' On an empty result Rows(0) throws, and the Catch leaves the grid with no current cell.
        Try
            Me.ActiveControl = DataGridView1
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        DataGridView1.CurrentRow.Selected = True
    End Sub
    ''' <summary>
    ''' Reads column 0 (code) and column 1 (name) of the current row, with trailing spaces trimmed
    ''' by RTrim.
    ''' </summary>
    Private Sub clik()

        If noe_narafzar = 1 Then
            ' In this branch id_salmali is left unchanged; only the two text boxes receive the
            ' values.
            If Form_sanad_aftatahe.Visible = True Then
                Try
                    Form_sanad_aftatahe.TextBoxX3.Text = RTrim(DataGridView1.CurrentRow.Cells(0).Value)
                    Form_sanad_aftatahe.TextBoxX4.Text = RTrim(DataGridView1.CurrentRow.Cells(1).Value)

                Catch ex As Exception

                End Try
                Me.Close()
                Exit Sub
            End If
            Try
                Form_Main_mali_a1.ToolStripTextBox5.Text = "سال مالی :" & RTrim(DataGridView1.CurrentRow.Cells(1).Value)

                ' On the next load while Form_sanad_aftatahe is visible, this value is the @code
                ' filter.
                id_salmali = RTrim(DataGridView1.CurrentRow.Cells(0).Value)
                Me.Close()
            Catch ex As Exception
            End Try
        End If

    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        clik()

    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then clik()

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        clik()
    End Sub
    ''' <summary>
    ''' F12 is handled on KeyUp for the grid, the navigator and the close button, while Enter is
    ''' handled on the grid's KeyDown.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, BindingNavigator1.KeyUp, Button4.KeyUp
        If e.KeyCode = Keys.F12 Then clik()
    End Sub
End Class
