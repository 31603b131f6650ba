' Handles keyboard movement between the form's text boxes and DataGridView1, and reformats numeric
' text boxes as the user types. dg_show queries budje_pishnahadi_daramad_show for detail rows plus
' one totals row and binds the result to the grid's fixed columns. The Enter handlers and the end
' of dg_show share one convention: they move focus into the grid at row 0 and pick the selection
' colour to show whether that cell is the working cell. The column indices they target (1 and 4)
' depend on the column bindings set in dg_show.
Option Compare Text

Partial Public Class Form_Budget_Motamem_Daramad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Right arrow moves to TextBoxX12. Enter puts focus in the grid on the first row's
    ''' mab_boje_motamem cell, with a SkyBlue selection.
    ''' </summary>
    Private Sub TextBoxX11_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxX11.KeyDown
        If (e.KeyCode = Keys.Right) Then
            TextBoxX12.Focus()
        End If
        If (e.KeyCode = Keys.Enter) Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)

        End If
    End Sub

    ''' <summary>
    ''' Mirrors TextBoxX11_KeyDown: Left arrow goes back to TextBoxX11, and Enter jumps to the same
    ''' grid cell, row 0, column 4.
    ''' </summary>
    Private Sub TextBoxX12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxX12.KeyDown
        If (e.KeyCode = Keys.Left) Then
            TextBoxX11.Focus()
        End If
        If (e.KeyCode = Keys.Enter) Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)

        End If
    End Sub


    ''' <summary>
    ''' Enter moves focus to row 0, column 1 (name_t2) with a white selection, so the selection is
    ''' not highlighted. Any exception, such as the grid having no rows, is swallowed.
    ''' </summary>
    Private Sub TextBoxX20_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxX20.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            Try
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Slashes are stripped, the digits are read as one number with Val, and the number is
    ''' re-masked as 4/2/2 digits, so typing 12345678 displays 1234/56/78.
    ''' </summary>
    Private Sub TextBoxX20_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX20.TextChanged
        ' Assigning Text raises TextChanged again. That second pass gets the same masked text
        ' back, so no further change happens.
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        ' Reassigning Text moves the caret to the start, so it is put back at the end to let
        ' typing continue.
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
    End Sub

    ''' <summary>
    ''' The pattern shared by the numeric boxes below: remove the group separators, parse as
    ''' Decimal, then re-insert separators. For example, "1234567" becomes "1,234,567". The caret is
    ''' then moved to the end.
    ''' </summary>
    Private Sub TextBoxX3_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX3.TextChanged
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    Private Sub TextBoxX1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX1.TextChanged
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    Private Sub TextBoxX2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub

    Private Sub TextBoxX4_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX4.TextChanged
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX6.TextChanged
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub

    Private Sub TextBoxX7_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub
    ''' <summary>
    ''' Same separator formatting as the other numeric boxes. The value also decides which caption
    ''' LabelX7 shows.
    ''' </summary>
    Private Sub TextBoxX5_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX5.TextChanged
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)
        ' The commas just inserted are stripped again before comparing, because CDec needs the raw
        ' digits. Values above zero pick the first caption, and zero or negative values pick the
        ' second.
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then
            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"
        End If
    End Sub

    Private Sub TextBoxX9_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX9.TextChanged
        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
    End Sub

    Private Sub TextBoxX10_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX10.TextChanged
        TextBoxX10.Text = Format(CDec(Replace(TextBoxX10.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)
    End Sub

    Private Sub TextBoxX8_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX8.TextChanged
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database. Detail rows carry noe '1' and one summary row carries
    ''' noe '2', then focus or selection colour is set according to jostajo.
    ''' </summary>
    Private Sub dg_show()
        Dim sql As String
        Dim ds As New DataTable
        ' The 12 base columns of each detail row. The literal noe '1' later sorts these rows
        ' before the totals row.
        sql = "select code_h_t2,name_t2,mab_boje_motamem_p,sahm_jarie_motamem_p,mab_boje_motamem,sahm_jarie_motamem,code_g,code_k,code_m,code_t,code_t2,'1' as noe "
        ' name1 takes the first name_k from kol_hasab whose salmali, code_dy, code_da, code_g and
        ' code_k match the current row. Each later lookup adds one more key level.
        sql += "," & _
                      " (SELECT top(1)  name_k FROM  kol_hasab as a1 where budje_pishnahadi_daramad_show.salmali=salmali and  budje_pishnahadi_daramad_show.code_dy=code_dy " & _
                      "  and  budje_pishnahadi_daramad_show.code_da=code_da " & _
                      "  and  budje_pishnahadi_daramad_show.code_g=code_g   " & _
                      "  and  budje_pishnahadi_daramad_show.code_k=code_k )  as name1  "
        ' name2 matches on the same keys as name1, plus code_m.
        sql += " ," & _
                      "(SELECT  top(1)  name_m FROM moein_hasab as a2 where budje_pishnahadi_daramad_show.salmali=salmali and  budje_pishnahadi_daramad_show.code_dy=code_dy " & _
                      "  and  budje_pishnahadi_daramad_show.code_da=code_da " & _
                      "  and  budje_pishnahadi_daramad_show.code_g=code_g " & _
                      "  and  budje_pishnahadi_daramad_show.code_k=code_k  " & _
                      "  and  budje_pishnahadi_daramad_show.code_m=code_m     )  as name2  "
        ' name3 matches on the same keys as name2, plus code_t.
        sql += " ," & _
                      "(SELECT  top(1)  name_t FROM tafsili_hasab as a3 where budje_pishnahadi_daramad_show.salmali=salmali and  budje_pishnahadi_daramad_show.code_dy=code_dy " & _
                      "  and  budje_pishnahadi_daramad_show.code_da=code_da " & _
                      "  and  budje_pishnahadi_daramad_show.code_g=code_g   " & _
                      "  and  budje_pishnahadi_daramad_show.code_k=code_k" & _
                      "  and  budje_pishnahadi_daramad_show.code_m=code_m  " & _
                      "  and  budje_pishnahadi_daramad_show.code_t=code_t  " & _
                      " )  as name3  "
        ' The filters come from set_data fields and CodeGDaramad, with s1 and s2 concatenated in
        ' as they stand. Only salmali is compared as a number, via Val.
        sql += " from budje_pishnahadi_daramad_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" &
                                                               " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & _
                                                               s1 & _
                                                                s2 & _
                                                               " and code_g='" & CodeGDaramad & "'  "
        ' The totals row must have the same 15 columns as the detail select for UNION to work. It
        ' sums only the two mab_boje_motamem columns and fills the rest with '0' or ''. Ordering
        ' by noe then code_h_t2 puts the totals row last.
        sql += " union" &
                                                               " select '','جمع',sum(mab_boje_motamem_p),'0',sum(mab_boje_motamem),'0','0','0','0','0','0','2' as noe,'','',''  from budje_pishnahadi_daramad_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & _
                                                               " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & _
                                                               s1 & _
                                                                s2 & _
                                                               " and code_g='" & CodeGDaramad & "'  " & _
                                                               "  order by noe, code_h_t2 "

        ds = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        Me.DataGridView1.DataSource = Nothing
        ' Automatic column generation is turned off, so the designer's columns 0 to 13 are bound
        ' by name below. Reordering those columns would misalign every index used in this file.
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.DataSource = ds
        ' Indexes 11 to 13 get name3, name2 and name1 in reverse order. Only columns 0 to 10 are
        ' given left alignment.
        Me.DataGridView1.Columns(0).DataPropertyName = "code_h_t2"
        Me.DataGridView1.Columns(1).DataPropertyName = "name_t2"
        Me.DataGridView1.Columns(2).DataPropertyName = "mab_boje_motamem_p"
        Me.DataGridView1.Columns(3).DataPropertyName = "sahm_jarie_motamem_p"
        Me.DataGridView1.Columns(4).DataPropertyName = "mab_boje_motamem"
        Me.DataGridView1.Columns(5).DataPropertyName = "sahm_jarie_motamem"
        Me.DataGridView1.Columns(6).DataPropertyName = "code_g"
        Me.DataGridView1.Columns(7).DataPropertyName = "code_k"
        Me.DataGridView1.Columns(8).DataPropertyName = "code_m"
        Me.DataGridView1.Columns(9).DataPropertyName = "code_t"
        Me.DataGridView1.Columns(10).DataPropertyName = "code_t2"
        Me.DataGridView1.Columns(11).DataPropertyName = "name3"
        Me.DataGridView1.Columns(12).DataPropertyName = "name2"
        Me.DataGridView1.Columns(13).DataPropertyName = "name1"
        Me.DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridView1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' When NoeMali is 5, the sahm_jarie columns (3 and 5) are hidden, and the two amount
        ' columns next to them widen to 155 to use the freed space.
        If set_narmafzar.NoeMali = 5 Then
            Me.DataGridView1.Columns(3).Visible = False
            Me.DataGridView1.Columns(2).Width = 155
            Me.DataGridView1.Columns(5).Visible = False
            Me.DataGridView1.Columns(4).Width = 155

        End If
        ' The last grid row is the noe '2' totals row, because of the ORDER BY, so it is tinted
        ' LightYellow.
        If ds.Rows.Count > 0 Then
            Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If
        Try
            ' When jostajo is True, only the selection colour is set to white and focus stays
            ' where it is. Otherwise focus goes to row 0, column 4, just as the TextBoxX11/X12
            ' Enter handlers do. Errors here are ignored.
            If jostajo = True Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

            Else

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
