' Lets the user pick a description from the sharh table and hands it to whichever calling form is
' visible. db_goroh_show rebuilds the list's query each time from the year and code values plus
' the optional search fragment in s2, so typing in TextBox2 refilters the grid as the user types.
' Double-click, Enter, F12 and the toolbar button all go through entakab. It writes the current
' cell's trimmed text into a target chosen by the visible form and the public noe value, then
' closes.
Option Compare Text

Public Class Form_Entekhabe_Sharh
    ''' <summary>
    ''' Set by the caller before showing the form; entakab compares it with 1, 2 or "1000" to choose
    ''' which field of the visible caller receives the pick.
    ''' </summary>
    Public noe As String
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Enter moves focus to the grid and highlights its current row, so a second Enter, handled
        ' by the grid's KeyDown, confirms the choice; the row count guard matters because
        ' CurrentRow is Nothing on an empty list.
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
            End If
        End If
        ' F2 opens the definition form modally, and reloading afterwards shows any new entry under
        ' the current filter.
        If e.KeyCode = Keys.F2 Then 'تعريف شرح جديد
            Form_Tarif_Sharh1.ShowDialog()
            db_goroh_show()
        End If
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakab()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter And DataGridView1.RowCount > 0 Then entakab() : Me.Close()
        ' The Try ignores the error raised when no row is current.
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
                Me.ActiveControl = TextBox2
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub entakab()
        Try
            If DataGridView1.Rows.Count > 0 Then
                ' These first four branches close and exit at once, so Tag keeps the empty string
                ' set on Load for these callers.
                If Form_moshakhasat_chek1a.Visible And noe = 1 Then
                    Form_moshakhasat_chek1a.TextBoxX3.Text = Trim(DataGridView1.CurrentCell.Value.ToString)
                    Me.Close()
                    Exit Sub
                End If
                If Form_moshakhasat_chek2.Visible And noe = 1 Then
                    Form_moshakhasat_chek2.TextBoxX3.Text = Trim(DataGridView1.CurrentCell.Value.ToString)
                    Me.Close()
                    Exit Sub
                End If
                If Form_moshakhasat_chek1a.Visible And noe = 2 Then
                    Form_moshakhasat_chek1a.TextBox3.Text = Trim(DataGridView1.CurrentCell.Value.ToString)
                    Me.Close()
                    Exit Sub
                End If
                If Form_moshakhasat_chek2.Visible And noe = 2 Then
                    Form_moshakhasat_chek2.TextBox3.Text = Trim(DataGridView1.CurrentCell.Value.ToString)
                    Me.Close()
                    Exit Sub
                End If
                ' The remaining branches do not exit: grid targets get the value in a fixed column
                ' of the caller's current row and then have sabt2 called, and every path falls
                ' through to set Tag and close.
                If Form_Kh_Daryaft2.Visible And noe = "1" Then
                    Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(39).Value = Trim(DataGridView1.CurrentCell.Value.ToString)
                    Form_Kh_Daryaft2.sabt2()
                End If
                If Form_Kh_Daryaft2.Visible And noe = "2" Then
                    Form_Kh_Daryaft2.t15.Text = Trim(DataGridView1.CurrentCell.Value.ToString)
                End If

                If Form_sanadmadark.Visible And noe = "1000" Then
                    Form_sanadmadark.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentCell.Value.ToString)
                    Form_sanadmadark.sabt2()
                End If

                If Form_sanad_ha1a.Visible And noe = "1" Then
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView1.CurrentCell.Value.ToString)
                    Form_sanad_ha1a.sabt2()
                End If
                If Form_sanad_ha1a.Visible And noe = "2" Then
                    Form_sanad_ha1a.TextBox3.Text = Trim(DataGridView1.CurrentCell.Value.ToString)
                End If

                'جابجايي داروصندوق
                If Form_sorataglam2.Visible And noe = "1" Then
                    Form_sorataglam2.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView1.CurrentCell.Value.ToString)
                    Form_sorataglam2.sabt2()
                End If
                If Form_sorataglam2.Visible And noe = "2" Then
                    Form_sorataglam2.TextBox3.Text = Trim(DataGridView1.CurrentCell.Value.ToString)
                End If

                If Form_DaramadTax.Visible And noe = "1" Then
                    Form_DaramadTax.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView1.CurrentCell.Value.ToString)
                    Form_DaramadTax.sabt2()
                End If
                If Form_DaramadTax.Visible And noe = "2" Then
                    Form_DaramadTax.TextBox3.Text = Trim(DataGridView1.CurrentCell.Value.ToString)
                End If
                ' Callers can read Tag after the dialog closes; Load resets it to "", so an empty
                ' Tag means nothing was returned this way.
                Me.Tag = Trim(DataGridView1.CurrentCell.Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception
            ' Any failure, such as a caller grid with no current row, is shown in a message box
            ' and the form stays open.
            MsgBox(ex.Message)
        End Try

    End Sub
    Dim dtab As New DataTable
    Private Sub db_goroh_show()
        ' s2 is either empty or starts with " and " and ends with a space, so the fixed "and
        ' code_a" that follows joins correctly in both cases.
        dtab = objDbfunctions.FunQry("select * from sharh where salmali=" & Trim(id_salmali) & "  " & s2 & "and code_a='" & code_a & "'  and code_sha='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_sh", ClsFunction.DataType.DataTable)
        ' Clearing DataSource first forces a fresh bind; with AutoGenerateColumns off only the
        ' designer's first column appears, bound to sharh.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab
        DataGridView1.Columns(0).DataPropertyName = "sharh"
    End Sub
    Private Sub Form_Entekhabe_Sharh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Tag = ""
    End Sub
    Private Sub Form_Entekhabe_Sharh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' s2 is reset and the list reloaded explicitly, so the full list loads even when the box
        ' was already empty and TextChanged does not fire. The Try covers Rows(0) failing on an
        ' empty result.
        TextBox2.Clear()
        s2 = ""
        db_goroh_show()
        Try
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception
        End Try

    End Sub
    Dim s2 As String
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "" Then
            s2 = ""
        Else
            ' Typing ab'c builds " sharh like N'%ab''c%' " before ClsFunction.toPersianSQL is
            ' applied; doubling the quote keeps the literal closed.
            s2 = " and " & ClsFunction.toPersianSQL(" sharh like N'%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' ")
        End If
        db_goroh_show()
    End Sub

    Private Sub ToolStripButton2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub

    ''' <summary>
    ''' Shared by three controls, so F12 picks and Escape closes wherever focus is.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, TextBox2.KeyUp, DataGridView1.KeyUp
        If e.KeyCode = Keys.F12 Then
            entakab()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ' Same path as F2 in the search box: define a new entry, then reload the list.
        Form_Tarif_Sharh1.ShowDialog()
        db_goroh_show()
    End Sub
End Class
