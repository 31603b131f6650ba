' Loads the deductions defined for the current scope and shows them in a grid, and works out the
' next priority and sort numbers for a new deduction. Each query is limited to the same five codes
' on set_data (code_a, code_sh, code_b, code_da, code_dy). max_olaviat and max_sort write into the
' form-level dt, while dg_show_kosorat uses its own local table. For each deduction, the grid
' method adds an account code and name from code_hasab, and from code_hasabvabaste when a
' dependent account is set, before it binds the table to DataGridView2.
Imports ClsFunction
Imports calriro.cls_acc_account

Imports Fensaro.Public_class
Imports Fensaro.clspublic
Imports Fensaro.clsControl
Imports DevComponents.DotNetBar

Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one more than the largest olaviat in the scope, so a largest value of 7 gives 8. MAX
    ''' over no matching rows still returns one row holding NULL, whose ToString is empty; Val turns
    ''' that into 0, so an empty scope gives 1.
    ''' </summary>
    Private Function max_olaviat() As Integer
        dt = objDbfunctions.FunQry("SELECT max(olaviat) as [max] FROM p_av_moarefi_kosorat       where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_olaviat = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_olaviat = 1
        End If
        If max_olaviat > 2147483647 Then
            max_olaviat = 0
        End If
    End Function

    ''' <summary>
    ''' Works like max_olaviat but on sort, the column that dg_show_kosorat orders the grid by, so
    ''' rows with sort 1, 2 and 5 give 6.
    ''' </summary>
    Private Function max_sort() As Integer
        dt = objDbfunctions.FunQry("SELECT max(sort) as [max] FROM p_av_moarefi_kosorat       where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_sort = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_sort = 1
        End If
        If max_sort > 2147483647 Then
            max_sort = 0
        End If
    End Function

    ''' <summary>
    ''' Rebuilds DataGridView2 from p_av_moarefi_kosorat, adding each row's account code and name
    ''' through per-row lookups, then resets the checkbox column and the selection.
    ''' </summary>
    Private Sub dg_show_kosorat()
        Dim dt As New DataTable

        Try
            ' If the grid cannot be unbound, the method exits before it runs any query.
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        Dim s2 As String = ""

        ' s1 adds a filter taken from outside this method, and s2 is always empty here. code_h and
        ' name_h come back as empty literals so that every row has slots for the lookups below to
        ' fill.
        dt = objDbfunctions.FunQry("SELECT name_kosorat, noe_kosorat,code_sazeman,'' as code_h,'' as name_h,sort,code_g,code_k,code_m,code_t,code_t2,code_v1, code_v2,  code_m1,   code_m2, code_m3 from p_av_moarefi_kosorat       where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s1 & s2 & " ORDER BY sort ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            Dim lookupError As String = ""
            For lg As Integer = 0 To dt.Rows.Count - 1
                Dim s As String = ""
                Dim s3 As String = ""
                Try
                    ' Each account code part goes through Val, so an empty or non-numeric value is
                    ' matched as 0. The lookup also has to match set_data.id_salmali.
                    s = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(dt.Rows(lg).Item("code_g").ToString) & "' and code_k='" & Val(dt.Rows(lg).Item("code_k").ToString) & "' and code_m='" & Val(dt.Rows(lg).Item("code_m").ToString) & "' and code_t='" & Val(dt.Rows(lg).Item("code_t").ToString) & "' and code_t2='" & Val(dt.Rows(lg).Item("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim
                    s3 = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(dt.Rows(lg).Item("code_g").ToString) & "' and code_k='" & Val(dt.Rows(lg).Item("code_k").ToString) & "' and code_m='" & Val(dt.Rows(lg).Item("code_m").ToString) & "' and code_t='" & Val(dt.Rows(lg).Item("code_t").ToString) & "' and code_t2='" & Val(dt.Rows(lg).Item("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                    ' A dependent account is only looked up when code_v1 is positive. Its code is
                    ' joined to the main code with no separator, so "1101" and "05" give "110105",
                    ' while the names are joined with " - ".
                    If Val(dt.Rows(lg).Item("code_v1").ToString) > 0 Then
                        s = s + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(dt.Rows(lg).Item("code_v1").ToString) & "' and code_m='" & Val(dt.Rows(lg).Item("code_v2").ToString) & "' and code_m1='" & Val(dt.Rows(lg).Item("code_m1").ToString) & "' and code_m2='" & Val(dt.Rows(lg).Item("code_m2").ToString) & "' and code_m3='" & Val(dt.Rows(lg).Item("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string)
                        s3 = s3 & " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(dt.Rows(lg).Item("code_v1").ToString) & "' and code_m='" & Val(dt.Rows(lg).Item("code_v2").ToString) & "' and code_m1='" & Val(dt.Rows(lg).Item("code_m1").ToString) & "' and code_m2='" & Val(dt.Rows(lg).Item("code_m2").ToString) & "' and code_m3='" & Val(dt.Rows(lg).Item("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string)
                    End If

                    ' A deduction with no account finds no row (Nothing), which leaves both
                    ' fields empty; only a failed query is reported after the loop.
                Catch ex As SqlClient.SqlException
                    ' Only the last SQL error message is kept, so the loop ends with at most one
                    ' error box. Other exceptions are ignored, and the row keeps whatever s and s3
                    ' held when the failure happened.
                    lookupError = ex.Message
                Catch ex As Exception

                End Try
                ' These are written outside the Try, so a row gets its values even when a lookup
                ' failed partway through.
                dt.Rows(lg).Item("code_h") = s
                dt.Rows(lg).Item("name_h") = s3
            Next
            If lookupError <> "" Then
                Pmsgbox.ShowMessage(1, lookupError, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If


        ' With auto generation off, only the columns built in the designer appear. The bindings go
        ' by column index, so reordering those columns changes what each one shows.
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dt
        DataGridView2.Columns(0).DataPropertyName = "name_kosorat"
        DataGridView2.Columns(1).DataPropertyName = "noe_kosorat"
        DataGridView2.Columns(2).DataPropertyName = "code_h"
        DataGridView2.Columns(3).DataPropertyName = "name_h"
        DataGridView2.Columns(4).DataPropertyName = "code_sazeman"

        DataGridView2.Columns(5).DataPropertyName = "sort"
        DataGridView2.Columns(6).DataPropertyName = "code_g"
        DataGridView2.Columns(7).DataPropertyName = "code_k"
        DataGridView2.Columns(8).DataPropertyName = "code_m"
        DataGridView2.Columns(9).DataPropertyName = "code_t"
        DataGridView2.Columns(10).DataPropertyName = "code_t2"

        If DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                ' Column 11 has no DataPropertyName, so its value is not part of the table; it is
                ' set to False for every row after each rebind.
                DataGridView2.Rows(i).Cells(11).Value = False
            Next
        End If
        Try
            ' CurrentRow is Nothing when the grid has no rows, which is why this is wrapped in a
            ' Try. Clearing the selection leaves no row highlighted after a reload.
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
End Class
