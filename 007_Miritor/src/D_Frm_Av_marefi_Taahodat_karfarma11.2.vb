' Lists and numbers the commitment records in p_av_moarefi_taahodat that belong to the five codes
' held in set_data (code_a, code_sh, code_b, code_da, code_dy). Every query filters on those same
' five values, with single quotes doubled, so records from another combination never mix in. The
' two numbering functions return the next free olaviat or sort value for that combination, and
' both overwrite the form-level dt. The grid loader reads the records in sort order, looks up each
' record's account code and name row by row, and binds the result to DataGridView2 by column
' position.
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one more than the highest olaviat stored for the current code combination, so a
    ''' stored maximum of 7 gives 8. MAX over no matching rows yields NULL, whose ToString is empty
    ''' and whose Val is 0, so the first record of a combination gets 1.
    ''' </summary>
    Private Function max_olaviat() As Integer
        dt = objDbfunctions.FunQry("SELECT max(olaviat) as [max] FROM p_av_moarefi_taahodat       where code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_olaviat = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_olaviat = 1
        End If
        If max_olaviat > Integer.MaxValue Then
            max_olaviat = 0
        End If
    End Function
    ''' <summary>
    ''' Same scheme as max_olaviat but over sort, so the returned value places a new record after
    ''' all existing ones in the ORDER BY sort used by dg_show_taahodat.
    ''' </summary>
    Private Function max_sort() As Integer
        dt = objDbfunctions.FunQry("SELECT max(sort) as [max] FROM p_av_moarefi_taahodat       where code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_sort = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_sort = 1
        End If
        If max_sort > Integer.MaxValue Then
            max_sort = 0
        End If
    End Function
    Private Sub dg_show_taahodat()
        Dim dtv As New DataTable
        Try
            ' Unbinding first lets the table be rebuilt; if the grid refuses, the refresh is
            ' abandoned and the old contents stay on screen.
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        Dim strsal As String = ""
        Dim code_h, name_h As String
        ' code_h and name_h come back as empty placeholder columns so the loop below can write
        ' into them and the grid can bind them. s1 is appended as extra filter text exactly as it
        ' stands, strsal is always empty here, and rows arrive ordered by sort.
        dtv = objDbfunctions.FunQry("SELECT name_taahodat, noe_taahodat,code_sazeman,'' as code_h,'' as name_h,sort,code_g,code_k,code_m,code_t,code_t2,code_v1, code_v2,  code_m1,   code_m2, code_m3  from p_av_moarefi_taahodat where code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  " & s1 & strsal & " ORDER BY sort ", ClsFunction.DataType.DataTable)
        If dtv.Rows.Count > 0 Then
            Dim lookupError As String = ""
            For i As Integer = 0 To dtv.Rows.Count - 1
                code_h = "" : name_h = ""
                ' A failed query is reported after the loop; a commitment with no account finds
                ' no row (Nothing) and is left without code and name. The row keeps whatever code
                ' and name were built before the failure.
                Try
                    ' Each account part passes through Val, so a stored "05" is sent as 5 and an
                    ' empty value as 0. The lookup is also bound to the fiscal year in
                    ' set_data.id_salmali.
                    code_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(dtv.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dtv.Rows(i).Item("code_k").ToString) & "' and code_m='" & Val(dtv.Rows(i).Item("code_m").ToString) & "' and code_t='" & Val(dtv.Rows(i).Item("code_t").ToString) & "' and code_t2='" & Val(dtv.Rows(i).Item("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.String).ToString.Trim
                    name_h = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(dtv.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dtv.Rows(i).Item("code_k").ToString) & "' and code_m='" & Val(dtv.Rows(i).Item("code_m").ToString) & "' and code_t='" & Val(dtv.Rows(i).Item("code_t").ToString) & "' and code_t2='" & Val(dtv.Rows(i).Item("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.String).ToString.Trim
                    ' A positive code_v1 means the commitment also has a linked account. Its code
                    ' is appended to the main code with no separator and its name after " - ", so
                    ' main name A and linked name B give "A - B".
                    If Val(dtv.Rows(i).Item("code_v1").ToString) > 0 Then
                        code_h = code_h + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(dtv.Rows(i).Item("code_v1").ToString) & "' and code_m='" & Val(dtv.Rows(i).Item("code_v2").ToString) & "' and code_m1='" & Val(dtv.Rows(i).Item("code_m1").ToString) & "' and code_m2='" & Val(dtv.Rows(i).Item("code_m2").ToString) & "' and code_m3='" & Val(dtv.Rows(i).Item("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.String)
                        name_h = name_h & " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(dtv.Rows(i).Item("code_v1").ToString) & "' and code_m='" & Val(dtv.Rows(i).Item("code_v2").ToString) & "' and code_m1='" & Val(dtv.Rows(i).Item("code_m1").ToString) & "' and code_m2='" & Val(dtv.Rows(i).Item("code_m2").ToString) & "' and code_m3='" & Val(dtv.Rows(i).Item("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.String)
                    End If

                Catch ex As SqlClient.SqlException
                    ' Only the message of the last failed query survives, so the user sees one
                    ' dialog per refresh rather than one per row. Other exception types are
                    ' swallowed silently.
                    lookupError = ex.Message
                Catch ex As Exception
                End Try
                dtv.Rows(i).Item("code_h") = code_h
                dtv.Rows(i).Item("name_h") = name_h
            Next
            If lookupError <> "" Then
                Pmsgbox.ShowMessage(1, lookupError, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        ' With column generation off, the designer's columns are mapped by index, so reordering or
        ' inserting designer columns means renumbering these assignments. code_v1, code_v2 and
        ' code_m1 to code_m3 stay in the table but get no column.
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dtv
        DataGridView2.Columns(0).DataPropertyName = "name_taahodat"
        DataGridView2.Columns(1).DataPropertyName = "noe_taahodat"
        DataGridView2.Columns(2).DataPropertyName = "code_h"
        DataGridView2.Columns(3).DataPropertyName = "name_h"
        DataGridView2.Columns(4).DataPropertyName = "code_sazeman"
        DataGridView2.Columns(5).DataPropertyName = "sort"
        DataGridView2.Columns(6).DataPropertyName = "code_g"
        DataGridView2.Columns(7).DataPropertyName = "code_k"
        DataGridView2.Columns(8).DataPropertyName = "code_m"
        DataGridView2.Columns(9).DataPropertyName = "code_t"
        DataGridView2.Columns(10).DataPropertyName = "code_t2"
        ' Column 11 has no data property and is reset to False for every row after each load.
        If DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                DataGridView2.Rows(i).Cells(11).Value = False
            Next
        End If
        Try
            ' CurrentRow is Nothing when the grid has no rows, and the resulting exception is
            ' ignored. Otherwise the current row's automatic highlight is removed.
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
End Class
