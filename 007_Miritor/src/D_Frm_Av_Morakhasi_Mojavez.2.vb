' Picks the next record number for the current id_salmali and fills DataGridView3 with
' leave-permit rows, formatting two derived columns row by row. dg_show queries rows filtered by
' id_salmali plus the extra filter text in s, binds them, then calls dg_show_joz for each row to
' write a day count into column 5 and an hh:mm time into column 6. reset clears the search boxes
' and reloads the grid. All methods share the form-level dt field, so each query replaces the
' previous table.
Partial Public Class D_Frm_Av_Morakhasi_Mojavez
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the highest shomare plus one; Val turns a null max (no rows yet) into 0, so the
    ''' first number is 1, and anything above 999999 becomes 0.
    ''' </summary>
    Private Function max_shomare() As Integer
        dt = objDbfunctions.FunQry("SELECT max(shomare) as [max] FROM p_av_morakhasi_mojavez where salmali='" & id_salmali & "' ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            max_shomare = CInt(Val(dt.Rows(0).Item(0).ToString) + 1)
        Else
            max_shomare = 1
        End If

        If max_shomare > 999999 Then max_shomare = 0

    End Function


    Sub dg_show()

        Try
            DataGridView3.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        dt = objDbfunctions.FunQry("SELECT  shomare, tarikh, code_p, name_p, name_karkard, start_date, end_date,sub_hh,sub_mm " & _
                                   " from  p_morakhasi_mojavez_show where salmali='" & id_salmali & "' " & s & " order by shomare", ClsFunction.DataType.DataTable)

        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = dt
        DataGridView3.Columns(0).DataPropertyName = "shomare"
        DataGridView3.Columns(1).DataPropertyName = "tarikh"
        DataGridView3.Columns(2).DataPropertyName = "code_p"
        DataGridView3.Columns(3).DataPropertyName = "name_p"
        DataGridView3.Columns(4).DataPropertyName = "name_karkard"
        DataGridView3.Columns(6).DataPropertyName = "jam_sat"

        For i = 0 To DataGridView3.Rows.Count - 1
            ' Grid row i is read from dt row i; query items 5 to 8 are start_date, end_date,
            ' sub_hh and sub_mm.
            Call dg_show_joz(i, Trim(dt.Rows(i).Item(6).ToString), Trim(dt.Rows(i).Item(5).ToString), Val(dt.Rows(i).Item(7).ToString), Val(dt.Rows(i).Item(8).ToString))
        Next

        Try
            DataGridView3.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

    End Sub

    Private Sub dg_show_joz(ByVal i As Integer, ByVal dt_item6 As String, ByVal dt_item5 As String, ByVal dt_Item7 As String, ByVal dt_Item8 As String)
        If dt_item6 <> "" Then
            ' Inclusive day count: a ShamsiDateSub result of 0 displays as 1.
            DataGridView3.Rows(i).Cells(5).Value = DateFunction.ShamsiDateSub(dt_item6, dt_item5) + 1
        Else
            DataGridView3.Rows(i).Cells(5).Value = ""
        End If

        ' A negative hour value leaves the time cell blank.
        If Val(dt_Item7) < 0 Then
            DataGridView3.Rows(i).Cells(6).Value = ""
        Else
            If Len(dt_Item8.ToString) = 2 Then
                DataGridView3.Rows(i).Cells(6).Value = dt_Item7.ToString & ":" & dt_Item8.ToString
            Else
                DataGridView3.Rows(i).Cells(6).Value = dt_Item7.ToString & ":0" & dt_Item8.ToString
            End If


            If Len(DataGridView3.Rows(i).Cells(6).Value.ToString) < 5 Then
                DataGridView3.Rows(i).Cells(6).Value = "0" & DataGridView3.Rows(i).Cells(6).Value.ToString
            End If
        End If

    End Sub

    Private Sub reset()

        TextBox5.Text = " "
        TextBox5.Clear()

        tarikh_search.Clear()
        p_search.Clear()
        karkard_search.Clear()

        Call dg_show()

        TextBox6.Focus()

        Try
            DataGridView3.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

    End Sub

End Class
