' Loads rows from a filtered query into grids spread across tabs, and saves the current grid row
' when the form closes, whether by the close button or Escape. Closing first commits any open cell
' edit on the selected tab, then saves that row with sabt_1 for the first tab or sabt_2 for tabs
' one to four. F2 calls reset. Option Compare Text makes string comparisons here case-insensitive,
' including the tab name check.
Option Compare Text

Partial Public Class Form_tarif_hasab_Ertebat_Vabaste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entering either text box sends focus straight to the navigator, so the user cannot type into
    ''' these boxes.
    ''' </summary>
    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.Enter, TextBoxX2.Enter
        Me.ActiveControl = Me.BindingNavigator1
    End Sub
  
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Call Me.Close()
    End Sub

    Private Sub Form_tarif_hasab_Ertebat_Vabaste_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The first tab is found by name and the rest by index. Each save sits in an empty Catch,
        ' so a grid with no current cell or a failing save never stops the form from closing.
        If Me.TabControl1.SelectedTab.Name = "TabItem1" Then
            Try
                DataGridView1.EndEdit()
                Call sabt_1(Me.DataGridView1.CurrentCell.RowIndex)
            Catch ex As Exception
            End Try
        End If
        Try
            If Me.TabControl1.SelectedTabIndex = 1 Then
                Dim s1 As Integer = DataGridView2.CurrentCell.RowIndex
                ' EndEdit commits the value still being typed, so the save reads the edited cell
                ' rather than its old value.
                DataGridView2.EndEdit()
                Call sabt_2(DataGridView2.CurrentCell.RowIndex)
            End If
            If Me.TabControl1.SelectedTabIndex = 2 Then
                Dim s1 As Integer = DataGridView3.CurrentCell.RowIndex
                DataGridView3.EndEdit()
                Call sabt_2(DataGridView3.CurrentCell.RowIndex)
            End If
            If Me.TabControl1.SelectedTabIndex = 3 Then
                Dim s1 As Integer = DataGridView4.CurrentCell.RowIndex
                DataGridView4.EndEdit()
                Call sabt_2(DataGridView4.CurrentCell.RowIndex)
            End If
            If Me.TabControl1.SelectedTabIndex = 4 Then
                Dim s1 As Integer = DataGridView5.CurrentCell.RowIndex
                DataGridView5.EndEdit()
                Call sabt_2(DataGridView5.CurrentCell.RowIndex)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_tarif_hasab_Ertebat_Vabaste_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Call Me.Close()

        End If
        If e.KeyCode = Keys.F2 Then
            Call Me.reset()
        End If
    End Sub
    Private Sub dg1_show()
        Dim dt1 As New DataTable
        Dim s2 As String = ""

        ' When sal99 is set and code_g equals CodeGHazine, the rows are limited to group '8'.
        If sal99 And code_g = CodeGHazine Then s2 = "  and code_groh='8' "
        ' The form's code values go through EscapeQuotes, while the set_data values and the extra
        ' filter s1 are added to the query text unchanged. Rows whose gofl is '1' are left out.
        dt1 = objDbfunctions.FunQry(" select code_groh,name_m,ertabat from ertabat_groh_vabaste_show where gofl<>'1' and code_k='" & EscapeQuotes(code_k) & "'" _
                                    & "and code_g='" & EscapeQuotes(code_g) & "'" _
                                    & "and code_m='" & EscapeQuotes(code_m) & "'" _
                                    & " and code_t='" & EscapeQuotes(code_t) & "'" _
                                    & " and code_t2='" & EscapeQuotes(code_t2) & "'" _
                                    & "and salmali=" + Trim(set_data.id_salmali.ToString) _
                                    & "and code_a='" & set_data.code_a & "' " _
                                     & " and code_sh='" & set_data.code_sh & "'" _
                                     & " and code_b='" & set_data.code_b & "'" _
                                     & " and code_da='" & set_data.code_da & "'" _
                                     & " and code_dy='" & set_data.code_dy & "' " _
                                     & s1 _
                                     & s2 _
                                     & "  order by code_groh", ClsFunction.DataType.DataTable)


        ' Columns are bound by position, so the grid's first three columns must stay in the order
        ' code, name, relation.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt1
        DataGridView1.Columns(0).DataPropertyName = "code_groh"
        DataGridView1.Columns(1).DataPropertyName = "name_m"
        DataGridView1.Columns(2).DataPropertyName = "ertabat"

        Try
            ' Clearing the current cell leaves no row selected after loading. Any error from this
            ' step is ignored.
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Doubling quotes keeps a value inside its SQL literal, for example O'Neil becomes O''Neil. A
    ''' Nothing value is returned as it is.
    ''' </summary>
    Private Shared Function EscapeQuotes(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function
End Class
