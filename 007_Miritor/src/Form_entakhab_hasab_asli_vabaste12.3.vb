' Lets the user pick an account with two grids. DataGridView1 holds rows whose cells 6–10 carry
' code_g, code_k, code_m, code_t and code_t2, and entering any of its cells makes dv_show query
' code_hasabvabaste for matching accounts and bind them to DataGridView2. Load sets the CheckBox22
' default and TabItem12 visibility from active_form, the fiscal year and which other forms are
' visible. Shown then picks a tab and calls reset1 or reset2 for it. Key handlers move focus
' between the two text boxes and the grids.
Imports DevComponents.Editors

Partial Public Class Form_entakhab_hasab_asli_vabaste12
    Inherits System.Windows.Forms.Form



    Private Sub Form_entakhab_hasab_asli_vabaste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CheckBox22 starts checked, and the If blocks below run in order, so a later match
        ' overrides an earlier one.
        CheckBox22.Checked = True
        CheckBox22.Visible = True
        If active_form = "C_Frm_Ep_hesab_hpRM" Or active_form = "C_Frm_Ep_hesab_hpTRM" Then
            CheckBox22.Visible = True
            CheckBox22.Checked = False
        Else
            CheckBox22.Checked = True
        End If

        ' These forms end unchecked, except vam1 and vam2: the next If sets them back to checked.
        If active_form = "D_Frm_Av_Marefi_Mazaya" Or active_form = "D_Frm_Av_moarefi_kosorat" Or active_form = "D_Frm_Av_marefi_Taahodat_karfarma" Or active_form = "C_Frm_Ep_hesab_hp" Or active_form = "C_Frm_Ep_hesab_vam1" Or active_form = "C_Frm_Ep_hesab_vam2" Then
            CheckBox22.Checked = False
        End If
        If (active_form = "C_Frm_Ep_hesab_vam1") Or (active_form = "C_Frm_Ep_hesab_vam2") Then
            CheckBox22.Checked = True
        End If

        'tanzim sakhte dar vam ha faghat sakhti
        If salsalmali() >= 1399 And NoeMali = 1 And (active_form = "C_Frm_Ep_hesab_hpRM" Or active_form = "C_Frm_Ep_hesab_hpTRM" Or Frm_KososoiyatAvamel.Visible = True Or D_Frm_Av_Marefi_Mazaya1.Visible = True Or D_Frm_Av_marefi_Kosorat1.Visible = True Or D_Frm_Av_marefi_Taahodat_karfarma11.Visible = True Or D_Frm_Av_Vam_Fardi.Visible = True) Then
            ' TabItem12 is hidden only when the year is 1399 or later, NoeMali is 1, and the
            ' caller is an hpRM/hpTRM form or one of the listed forms is visible. Shown relies on
            ' this to choose the starting tab.
            Me.TabItem12.Visible = False
        Else
            Me.TabItem12.Visible = True
        End If
    End Sub
    Private Sub Form_entakhab_hasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Because Load ran first, the tab follows TabItem12's visibility. For example, when
        ' TabItem12 is hidden, TabItem7 is selected and reset1 runs.
        If Me.TabItem12.Visible = True Then
            Me.TabControl1.SelectedTab = Me.TabItem12
        Else
            Me.TabControl1.SelectedTab = Me.TabItem7
        End If

        ' The branch tests the tab's Name string, so renaming TabItem7 would route it to reset2.
        If Me.TabControl1.SelectedTab.Name = "TabItem7" Then
            reset1()
        Else
            reset2()
        End If
        ' One style object is shared by the alternating rows of both grids.
        Dim dataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        dataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle6
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle6
    End Sub


    Private Sub ComboBoxEx1_TextChanged(sender As Object, e As EventArgs) Handles ComboBoxEx1.TextChanged
        ' A blank or whitespace-only entry is replaced by ComboItem1's text, which raises
        ' TextChanged once more but stops because the text is no longer blank. In both cases the
        ' two search boxes are cleared.
        If Trim(Me.ComboBoxEx1.Text) = "" Then
            Me.ComboBoxEx1.Text = Trim(Me.ComboItem1.Text)
        End If
        Me.TextBox1.Clear()
        Me.TextBox2.Clear()

    End Sub
    Private Sub dv_show()
        Try
            ' Unbinding first means a thrown and swallowed exception leaves DataGridView2 empty
            ' instead of showing the previous row's accounts.
            DataGridView2.DataSource = Nothing
            Dim dt As New DataTable
            Dim tanzim As String = ""
            Dim ycodeh As String = ""


            ' ycodeh ties the subqueries to the current upper row. Each cell goes through Val, so
            ' "08" becomes 8 before quoting. A null cell or missing CurrentRow throws and leaves
            ' the grid empty.
            ycodeh = " and code_g='" & Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "' and code_k='" & Val(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "' and code_m='" & Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "' and code_t='" & Val(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString()) & "' and code_t2='" & Val(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString()) & "'  "


            ' From year 1399 with NoeMali 1, group 8 gets its own filtering. Every other case
            ' keeps only accounts whose code_m3 has an ertabat='1' link in ertabat_zirgroh_vabaste
            ' for the current row's codes.
            If salsalmali() >= 1399 And NoeMali = 1 Then
                If Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString()) = 8 Then
                    ' SQL substring is 1-based, so this tests the fourth character of code_h. For
                    ' example, "8102" yields 2, which passes >=2.
                    tanzim = " and code_groh=8 and ((code_m2>0  and    cast(substring(code_h,4,1) as int)  >=2   )or code_m3>0) "
                    If Val(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString()) = 1 Then
                        tanzim = tanzim + " and cast(substring(a.code_h,4,1) as int) >=2 "
                        ' When code_k is 1, the account must also pass the fourth-character test.
                        ' Its code_m3 must then be linked in ertabat_zirgroh_vabaste or have a
                        ' positive value in any of the four amount columns of
                        ' budje_pishnahadi_hazinejariE.
                        tanzim = tanzim & " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & ycodeh & "  )  or  a.code_m3 in(select code_m3 from budje_pishnahadi_hazinejariE where  (mab_pishnadi>0 or mab_mosavab>0 or mab_motamem>0 or mab_motamem_p>0 ) and   code_gv=a.code_groh and   code_zv=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & ycodeh & "  )   ) "

                    Else
                        ' Other code_k values under group 8 keep only accounts whose fourth
                        ' character is below 2, with no link subquery.
                        tanzim = tanzim + " and   cast(substring(a.code_h,4,1) as int)  < 2 "
                    End If
                Else
                    tanzim = tanzim & " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & ycodeh & "  )  ) "
                End If
            Else
                tanzim = tanzim & " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & ycodeh & "  )  ) "

            End If

            ' Accounts with gofl '1' are excluded, and s3 and s4 are appended as-is. Rows are
            ' filtered by year and by code_a, code_sh, code_b, code_da and code_dy, then ordered
            ' by the code hierarchy.
            dt = OBJdbfunctions.FunQry("select code_groh, code_m, code_m1, code_m2, code_m3, name_h, name_groh, code_h from  code_hasabvabaste as a where gofl<>'1'and salmali=" & id_salmali & "  " & s3 & s4 & tanzim & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "'  and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_groh, code_m, code_m1, code_m2, code_m3 ", ClsFunction.DataType.DataTable)
            ' Columns are bound by index, so the designer's column order must match these
            ' positions. code_groh feeds both column 2 and column 4.
            DataGridView2.AutoGenerateColumns = False
            DataGridView2.DataSource = dt
            DataGridView2.Columns(0).DataPropertyName = "code_h"
            DataGridView2.Columns(1).DataPropertyName = "name_h"
            DataGridView2.Columns(2).DataPropertyName = "code_groh"
            DataGridView2.Columns(3).DataPropertyName = "name_groh"
            DataGridView2.Columns(4).DataPropertyName = "code_groh"
            DataGridView2.Columns(5).DataPropertyName = "code_m"
            DataGridView2.Columns(6).DataPropertyName = "code_m1"
            DataGridView2.Columns(7).DataPropertyName = "code_m2"
            DataGridView2.Columns(8).DataPropertyName = "code_m3"
        Catch ex As Exception

        End Try
        Try
            ' No cell is current after a refresh. The Enter and Left handlers later set the
            ' current cell to the first cell.
            DataGridView2.CurrentCell = Nothing

        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        ' This runs on every cell entry, so the lower grid is queried again even when moving
        ' within the same row.
        dv_show()

    End Sub


    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        ' Left here and Right in TextBox2 give arrow-key movement between the two search boxes.
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = Me.TextBox2
        End If

        If e.KeyCode = Keys.Enter Then
            ' The row count is checked first because CurrentRow is Nothing on an empty grid.
            If Me.DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = Me.DataGridView1
                Me.DataGridView1.CurrentRow.Selected = True
            End If
        End If

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = Me.TextBox1
        End If

        If e.KeyCode = Keys.Enter Then
            If Me.DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = Me.DataGridView1
                Me.DataGridView1.CurrentRow.Selected = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' This handles KeyDown, whatever its name says, so setting e.Handled suppresses the grid's own
    ''' Enter and Left handling.
    ''' </summary>
    Private Sub DataGridView1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                ' The Try is needed because CurrentRow can be Nothing.
                Me.DataGridView1.CurrentRow.Selected = False

            Catch ex As Exception
            End Try

            Me.ActiveControl = Me.TextBox2
        End If

        If e.KeyCode = Keys.Enter And DataGridView1.RowCount > 0 Then
            If Me.DataGridView2.Rows.Count > 0 Then

                ' Marking Enter as handled stops the grid from moving to the next row before focus
                ' jumps to DataGridView2.
                e.Handled = True

                Me.ActiveControl = Me.DataGridView2
                Me.DataGridView2.CurrentCell = Me.DataGridView2.Rows(0).Cells(0)

            Else
                ' When the lower grid has no rows, entakab is called instead of moving focus.
                entakab()
            End If
        End If

        If e.KeyCode = Keys.Right Then
            Try
                Me.DataGridView1.CurrentRow.Selected = False
                Me.ActiveControl = Me.TextBox2
            Catch ex As Exception
            End Try
        End If


        ' Left moves into the lower grid only when it has rows, and it selects the first row
        ' there.
        If e.KeyCode = Keys.Left And Me.DataGridView2.Rows.Count > 0 Then


            e.Handled = True
            Me.ActiveControl = Me.DataGridView2
            Me.DataGridView2.CurrentCell = Me.DataGridView2.Rows(0).Cells(0)
            Me.DataGridView2.CurrentRow.Selected = True
        End If
    End Sub
End Class
