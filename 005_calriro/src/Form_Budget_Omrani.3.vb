' Computes a set of totals for one budget context, identified by code_a, code_sh, code_b, code_da,
' code_dy and salmali from set_data, and shows them in text boxes. set_jammablag first deletes
' rows whose code_g is 0 from three tables, then uses noe_form to pick which columns to sum, and
' finally derives five more boxes from those sums by addition and subtraction. Closing the form
' removes this user's FrmFlag row unless flag is True. Option Compare Text makes the noe_form
' string comparisons case-insensitive.
Option Compare Text

Partial Public Class Form_Budget_Omrani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TextBoxX3, X7, X6, X10 and X4 from database sums, then derives X9, X5, X8, X1 and X2
    ''' from them. If noe_form matches none of the four names, the first five boxes keep their
    ''' earlier text and only the derived boxes are recomputed.
    ''' </summary>
    Private Sub set_jammablag()


        ' These deletes run on every call, before any sum, so rows with code_g = 0 can never enter
        ' the totals below. They are not limited to the current context: such rows are removed for
        ' all years and codes.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)
        ' The same table is reused for each query, so each check below only sees the result of the
        ' query just before it.
        Dim dt As New DataTable

        ' Each noe_form value reads its own set of columns from the same three tables. Only this
        ' branch adds code_g>0 to the daramad and hazinejari queries.
        If noe_form = "Budget_Pishnahadi" Then

            ' A SUM without GROUP BY returns one row, so with no matching rows the cell is DBNull,
            ' whose ToString is empty. Val("") then shows 0 rather than a blank box.
            dt = objDbfunctions.FunQry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX3.Text = ""
            End If
            dt = objDbfunctions.FunQry(" select sum(mab_pishnadi) from budje_pishnahadi_hazinejari where code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX7.Text = ""
            End If
            ' TextBoxX6 gets each row's mab_boje_p weighted by its sahm_jari as a percent. For
            ' example, rows (2000, 30) and (1000, 45) give (60000 + 45000) / 100 = 1050, rounded
            ' to 0 decimals.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX6.Text = ""
            End If
            ' This sum has no code_g filter. It is written to two boxes: TextBoxX10 feeds the
            ' derived totals below, and TextBoxX4 only displays it.
            dt = objDbfunctions.FunQry("select sum(pi_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString)
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX10.Text = ""
                TextBoxX4.Text = ""
            End If
        End If
        ' Same pattern with the mab_boje_m, mab_mosavab, sahm_jari_m and ms_etabar_pishnahadi
        ' columns, and no code_g condition in any query.
        If noe_form = "Budget_Mosavab" Then

            dt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX3.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX7.Text = ""
            End If
            ' Same percent weighting as the first branch, using sahm_jari_m against mab_boje_m.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_m*sahm_jari_m)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX6.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(ms_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString)
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX10.Text = ""
                TextBoxX4.Text = ""
            End If
        End If

        ' Uses the mab_boje_motamem, mab_motamem, sahm_jarie_motamem and mt_etabar_pishnahadi
        ' columns. Since this is an equality test, "Budget_Motamem_p" does not also enter this
        ' branch.
        If noe_form = "Budget_Motamem" Then

            dt = objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX3.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX7.Text = ""
            End If
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_motamem*sahm_jarie_motamem)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX6.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString)
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX10.Text = ""
                TextBoxX4.Text = ""
            End If
        End If


        ' Uses the _p variants of the columns. Column names in the SQL are not affected by Option
        ' Compare Text; whether mab_boje_motamem_P matches depends on the database.
        If noe_form = "Budget_Motamem_p" Then

            dt = objDbfunctions.FunQry("select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX3.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX7.Text = ""
            End If
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_motamem_P*sahm_jarie_motamem_p)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX6.Text = ""
            End If
            dt = objDbfunctions.FunQry("select sum(p_mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0).Item(0).ToString)
                TextBoxX4.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX10.Text = ""
                TextBoxX4.Text = ""
            End If
        End If
        ' Commas are stripped because Val stops at the first non-numeric character: Val("1,500")
        ' gives 1, not 1500. Example: X3 = 1000 and X6 = 300 give X9 = 700.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))

        ' With X6 = 300 and X7 = 200, X5 = 100. A negative result is shown as is.
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        ' This uses X9 as just computed above, so this line must stay after the X9 line. With X9 =
        ' 700 and X10 = 150, X8 = 550.
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))

        ' X1 = X7 + X10. With the same figures, 200 + 150 = 350.
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        ' This depends on X1 from the line above. 1000 - 350 = 650, which equals X8 + X5 (550 +
        ' 100) for any inputs.
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))


    End Sub
    ''' <summary>
    ''' The handler name does not match the form's own name; it is bound through Handles
    ''' Me.FormClosing.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Daramad_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When flag is True, the FrmFlag row is left in place after the form closes.
        If flag = False Then
            ' The delete goes through FunQry_sys rather than FunQry. It matches this form's
            ' trimmed Name, the current user (set_data.code), code '0', the year and all five
            ' context codes, so the set_data values must still hold the ones used when the row was
            ' written.
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & set_data.code & "  and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If

    End Sub
    Private Sub Form_Budget_mosavab_Daramad_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Close raises FormClosing, so Escape also runs the FrmFlag cleanup above. Each key is
        ' tested separately, and only one of these keys can match per event.
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F7 Then delete()
        If e.KeyCode = Keys.F8 Then edite()


    End Sub
End Class
