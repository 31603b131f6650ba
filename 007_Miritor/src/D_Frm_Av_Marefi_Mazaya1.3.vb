' Manages a form's list of entries read from p_av_moarefi_mazaya, limited to the current code_a,
' code_sh, code_b, code_da and code_dy values. dg_show_mazaya loads the list, looks up an account
' code and name for each row, and binds the result to DataGridView2. reset_mazaya clears the
' inputs, the filter text in s1 and the code_* fields, then reloads the grid through
' dg_show_mazaya and calls set_sabt_mazaya.
Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Declared WithEvents so its events can be handled in this class; reset_mazaya clears its
    ''' text.
    ''' </summary>
    Friend WithEvents TextboxX_fensaroAll2 As fensaro.TextboxX_fensaroAll

#Region "functions"

    ''' <summary>
    ''' Rebuilds DataGridView2 from the database and fills two computed columns for each row before
    ''' binding.
    ''' </summary>
    Private Sub dg_show_mazaya()
        Dim dt As New DataTable
        Dim s As String
        Try
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            ' If clearing the binding fails, the method stops early and the grid keeps its old
            ' rows.
            Exit Sub
        End Try

        ' s is always empty here, so s1 is the only extra filter; it must be empty or begin with a
        ' connector such as " and ", or the WHERE clause breaks.
        s = ""
        ' The '' columns add empty code_h and name_h fields that the loop fills in.
        dt = objDbfunctions.FunQry("SELECT name_mazaya,noe_mazaya,'' as code_h,'' as name_h,sort,code_g,code_k,code_m,code_t,code_t2,code_v1, code_v2,  code_m1,   code_m2, code_m3 from p_av_moarefi_mazaya     where noe_mazaya <>'' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & s1 & s & " ORDER BY sort ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            Dim h1, h2 As String
            For i As Integer = 0 To dt.Rows.Count - 1
                h1 = ""
                h2 = ""
                Try
                    ' Val turns each stored code into a number, so an empty cell is sent as '0'
                    ' and "12x" is sent as '12'.
                    h1 = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(dt.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt.Rows(i).Item("code_k").ToString) & "' and code_m='" & Val(dt.Rows(i).Item("code_m").ToString) & "' and code_t='" & Val(dt.Rows(i).Item("code_t").ToString) & "' and code_t2='" & Val(dt.Rows(i).Item("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim
                    h2 = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(dt.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt.Rows(i).Item("code_k").ToString) & "' and code_m='" & Val(dt.Rows(i).Item("code_m").ToString) & "' and code_t='" & Val(dt.Rows(i).Item("code_t").ToString) & "' and code_t2='" & Val(dt.Rows(i).Item("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim


                    ' The linked-account lookups run only when code_v1 is a positive number.
                    If Val(dt.Rows(i).Item("code_v1").ToString) > 0 Then
                        ' The linked code is joined to the main code with no separator, so "1101"
                        ' and "05" give "110105". The name on the next line is joined with " - ".
                        h1 += objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(dt.Rows(i).Item("code_v1").ToString) & "' and code_m='" & Val(dt.Rows(i).Item("code_v2").ToString) & "' and code_m1='" & Val(dt.Rows(i).Item("code_m1").ToString) & "' and code_m2='" & Val(dt.Rows(i).Item("code_m2").ToString) & "' and code_m3='" & Val(dt.Rows(i).Item("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.String)
                        h2 = h2 & " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(dt.Rows(i).Item("code_v1").ToString) & "' and code_m='" & Val(dt.Rows(i).Item("code_v2").ToString) & "' and code_m1='" & Val(dt.Rows(i).Item("code_m1").ToString) & "' and code_m2='" & Val(dt.Rows(i).Item("code_m2").ToString) & "' and code_m3='" & Val(dt.Rows(i).Item("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.String)
                    End If

                Catch ex As Exception
                End Try
                ' If any lookup throws, the row still receives whatever h1 and h2 held before the
                ' failure.
                dt.Rows(i).Item("code_h") = h1
                dt.Rows(i).Item("name_h") = h2

            Next
        End If


        ' With column generation turned off, the designer's columns are bound by position, so the
        ' grid needs at least 16 columns in this order.
        DataGridView2.AutoGenerateColumns = False

        DataGridView2.DataSource = dt
        DataGridView2.Columns(0).DataPropertyName = "name_mazaya"
        DataGridView2.Columns(1).DataPropertyName = "noe_mazaya"
        DataGridView2.Columns(2).DataPropertyName = "code_h"
        DataGridView2.Columns(3).DataPropertyName = "name_h"
        DataGridView2.Columns(4).DataPropertyName = "sort"
        DataGridView2.Columns(5).DataPropertyName = "code_g"
        DataGridView2.Columns(6).DataPropertyName = "code_k"
        DataGridView2.Columns(7).DataPropertyName = "code_m"
        DataGridView2.Columns(8).DataPropertyName = "code_t"
        DataGridView2.Columns(9).DataPropertyName = "code_t2"
        DataGridView2.Columns(11).DataPropertyName = "code_v1"
        DataGridView2.Columns(12).DataPropertyName = "code_v2"
        DataGridView2.Columns(13).DataPropertyName = "code_m1"
        DataGridView2.Columns(14).DataPropertyName = "code_m2"
        DataGridView2.Columns(15).DataPropertyName = "code_m3"

        If DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                ' Every reload clears this unbound column to False, because its values are not
                ' stored in dt.
                DataGridView2.Rows.Item(i).Cells.Item(10).Value = False
            Next
        End If
        Try
            ' Throws when the grid has no current row, for example when it is empty. The error is
            ' ignored.
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns the form to its blank state and reloads the full list.
    ''' </summary>
    Private Sub reset_mazaya()
        NewToolStripButton.Visible = True
        SaveToolStripButton.Visible = True
        editToolStripButton.Visible = True
        deleteToolStripButton.Visible = True
        TextBox3.Clear()
        ComboBox3.SelectedItem = Nothing
        ' s1 is cleared before dg_show_mazaya runs, so the reload shows the list without the last
        ' filter.
        s1 = ""
        Ch1.Checked = False


        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox4.SelectedItem = Nothing

        TextBoxX3.Clear()
        TextBoxX2.Clear()
        ' The selected account codes are reset to 0, so the next selection starts from nothing.
        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0
        code_t2 = 0

        dg_show_mazaya()
        Try
            ' If DataGridView3 has no current row, the exception skips the next line and
            ' TextboxX_fensaroAll2 keeps its text.
            DataGridView3.CurrentRow.Selected = False
            TextboxX_fensaroAll2.Text = ""
        Catch ex As Exception
        End Try
        Try
            DataGridView2.CurrentRow.Selected = False

        Catch ex As Exception
        End Try
        ' Runs after the grid has been reloaded and its selection cleared.
        set_sabt_mazaya()
        TextBox2.Focus()
        CheckBx1.Checked = False
        CheckBx2.Checked = False

    End Sub


#End Region


End Class
