' Fills DataGridView1 with name/parameter-code pairs for whichever category row is selected in
' DataGridView2, optionally narrowed by the search text in TextboxX_fensaroAll1. onvan_select
' builds a LIKE filter into the shared field ss, then picks a column and table for the selected
' row and calls dg_show. dg_show appends ss to its query, so ss must be set first. Row index 4
' skips the database and fills four fixed rows.
Imports Bravara.modPublic
Partial Class D_Frm_Av_mazaya_Mohasebat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The query is scoped by the five set_data codes, then `where` and ss are appended in that
    ''' order, so each must be empty or start with " and".
    ''' </summary>
    Private Sub dg_show(ByVal name_amel As String, ByVal bakhsh As String, Optional ByVal where As String = "")
        Dim tb As New DataTable
        Try
            ' If unbinding throws, the method returns without querying, leaving the grid as it
            ' was.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Return
        End Try
        ' Example: for name_mazaya with ss empty, the text ends "... code_dy='…'  and noe_pay>'-1'
        ' order by olaviat ".
        tb = objDbfunctions.FunQry("SELECT " & name_amel & ",parameter from " & bakhsh & "       where code_a='" _
                                   & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" _
                                   & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" _
                                   & set_data.code_dy & "' " & where & ss & " order by olaviat ", ClsFunction.DataType.DataTable)
        Try
            ' An extra row with code "MH1" goes after the queried rows when category row 1 is
            ' selected. The Try swallows the error if DataGridView2 has fewer than two rows.
            If DataGridView2.Rows.Item(1).Selected Then
                tb.Rows.Add("جمع مزایای حکمی", "MH1")
            End If
        Catch ex As Exception
        End Try

        ' Designer columns are kept and mapped by position: column 0 shows the name column, column
        ' 1 the parameter code.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = tb
        DataGridView1.Columns.Item(0).DataPropertyName = name_amel
        DataGridView1.Columns.Item(1).DataPropertyName = "parameter"
        Try
            ' Rebinding may select a cell, so the current cell is cleared.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try

    End Sub
    Private Sub onvan_select()

        ' Reset on every call, so an earlier search never carries over to a new selection.
        ss = ""
        ' A blank or whitespace-only search leaves ss empty. Quotes are doubled so the text stays
        ' inside the N'…' literal.
        If TextboxX_fensaroAll1.Text.Trim <> "" Then
            If DataGridView2.Rows.Item(0).Selected Then
                ss = " and  " & _
                    ClsFunction.toPersianSQL(" name_karkard like N'%" & Trim(TextboxX_fensaroAll1.Text).Replace("'", "''") & "%' ")
            ElseIf DataGridView2.Rows.Item(1).Selected Then
                ss = " and  " & _
                    ClsFunction.toPersianSQL(" name_mazaya like N'%" & Trim(TextboxX_fensaroAll1.Text).Replace("'", "''") & "%' ")
            ElseIf DataGridView2.Rows.Item(2).Selected Then
                ss = " and  " & _
                    ClsFunction.toPersianSQL(" name_kosorat like N'%" & Trim(TextboxX_fensaroAll1.Text).Replace("'", "''") & "%' ")
            ElseIf DataGridView2.Rows.Item(3).Selected Then
                ss = " and  " & _
                    ClsFunction.toPersianSQL(" name_taahodat like N'%" & Trim(TextboxX_fensaroAll1.Text).Replace("'", "''") & "%' ")
            ElseIf DataGridView2.Rows.Item(4).Selected Then
                ss = " and  " & _
                    ClsFunction.toPersianSQL(" name_taahodat like N'%" & Trim(TextboxX_fensaroAll1.Text).Replace("'", "''") & "%' ")
            End If
        End If

        DataGridView1.DataSource = Nothing
        If DataGridView2.Rows.Item(0).Selected Then
            ' When LabelX1 shows this row's category word, the name typed in TextBoxX16 is left
            ' out of the list.
            If LabelX1.Text = "کارکرد" Then
                dg_show("name_karkard", "p_av_karkard", " and name_karkard<>N'" & Trim(TextBoxX16.Text).Replace("'", "''") & "'   ")
            Else
                dg_show("name_karkard", "p_av_karkard")
            End If
        Else
            If DataGridView2.Rows.Item(1).Selected Then
                If LabelX1.Text = "مزایا" Then
                    ' noe_pay>'-1' is applied whether or not the TextBoxX16 exclusion is added.
                    dg_show("name_mazaya", "p_av_moarefi_mazaya", " and name_mazaya <>N'" & Trim(TextBoxX16.Text).Replace("'", "''") & "' and noe_pay>'-1'  ")
                Else
                    dg_show("name_mazaya", "p_av_moarefi_mazaya", " and noe_pay>'-1'")

                End If
            Else
                If DataGridView2.Rows.Item(2).Selected Then
                    If LabelX1.Text = "کسورات" Then
                        dg_show("name_kosorat", "p_av_moarefi_kosorat", " and name_kosorat<>N'" & Trim(TextBoxX16.Text).Replace("'", "''") & "'  ")
                    Else
                        dg_show("name_kosorat", "p_av_moarefi_kosorat")

                    End If
                Else
                    If DataGridView2.Rows.Item(3).Selected Then
                        If LabelX1.Text = "تعهدات" Then
                            dg_show("name_taahodat", "p_av_moarefi_taahodat", " and name_taahodat <> N'" & Trim(TextBoxX16.Text).Replace("'", "''") & "'  ")
                        Else
                            dg_show("name_taahodat", "p_av_moarefi_taahodat")

                        End If
                    Else
                        If DataGridView2.Rows.Item(4).Selected Then

                            ' Rows.Add is not allowed while a DataSource is bound, so the grid is
                            ' unbound and cleared first.
                            Try
                                DataGridView1.DataSource = Nothing
                            Catch ex As Exception
                            End Try

                            Try
                                DataGridView1.Rows.Clear()
                            Catch ex As Exception

                            End Try

                            ' Each row has display text plus a code (T1, T2, T3, TF), the same
                            ' two-column shape as the queried rows.
                            DataGridView1.Rows.Add("تعداد تبعی1", "T1")
                            DataGridView1.Rows.Add("تعداد تبعی2", "T2")
                            DataGridView1.Rows.Add("تعداد تبعی3", "T3")
                            DataGridView1.Rows.Add("تعداد فرزند", "TF")

                        End If
                    End If
                End If
            End If


        End If
    End Sub
End Class
