' Lets a user enter and browse the records of table p_av_vam_fardiA. Every query is limited to the
' current code_a, code_sh, code_b, code_da and code_dy values. On load and on "new", dgshow
' rebinds the grid and t1 is cleared, which makes t1_TextChanged reset the inputs. Typing a number
' in t1 loads the matching record into the controls. It also fills form-level code fields
' (g1…m32), which later steps such as test_sh_chek read from. F2, F4 and F5 trigger new, save and
' delete only while the first tab of TabControl2 is selected.
Imports Janus.Windows.Common
Imports System.Object
Imports System.Data.OleDb
Imports System.Math
Imports DevComponents.DotNetBar
Partial Public Class D_Frm_Av_Vam_Fardi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each menu handler opens a default-instance form modally and disposes it after it closes, so
    ''' the next click gets a fresh instance through the VB default-instance mechanism.
    ''' </summary>
    Private Sub تعریفکسوراتToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles تعریفکسوراتToolStripMenuItem.Click
        D_Frm_Av_Marefi_Vam.ShowDialog()
        D_Frm_Av_Marefi_Vam.Dispose()
    End Sub

    Private Sub احکامپرسنلToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles احکامپرسنلToolStripMenuItem.Click
        F_Frm_Ev_Ahkam.ShowDialog()
        F_Frm_Ev_Ahkam.Dispose()
    End Sub

    Private Sub اطلاعاتپرسنلToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles اطلاعاتپرسنلToolStripMenuItem.Click
        C_Frm_Etlate_persnel12.ShowDialog()
        C_Frm_Etlate_persnel12.Dispose()
    End Sub

    ''' <summary>
    ''' Shortcut keys call the toolbar handlers with Nothing for sender and e, so those handlers
    ''' must not depend on their arguments.
    ''' </summary>
    Private Sub D_Frm_Av_Vam_Fardi_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F4 And TabControl2.SelectedTabIndex = 0 Then SaveToolStripButton_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F2 And TabControl2.SelectedTabIndex = 0 Then newToolStripButton_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F5 And TabControl2.SelectedTabIndex = 0 Then DeleteToolStripButton_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' The grid is refreshed first, and then t1 is cleared so the inputs are reset through
    ''' t1_TextChanged.
    ''' </summary>
    Private Sub newToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles newToolStripButton.Click
        dgshow()
        ' Setting a space and then clearing forces TextChanged even when t1 is already empty. For
        ' example, with an empty t1 the space fires a lookup for shomare '0', and Clear fires a
        ' second one, so the reset branch normally runs.
        t1.Text = " "
        t1.Clear()
        t2.Focus()
    End Sub

    ''' <summary>
    ''' Each change to t1 reloads the form. A matching row fills every control, while no match
    ''' resets them and zeroes all shared code fields.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t1.TextChanged
        Dim laomProses2 As New DataTable
        Dim laomProses As New DataTable
        ' Val turns non-numeric or partial text into a number, so "12a" searches for shomare '12'
        ' and an empty box searches for '0'.
        laomProses2 = objDbfunctions.FunQry("select * from  p_av_vam_fardiA where shomare ='" & Val(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If laomProses2.Rows.Count > 0 Then
            ' The stored Noe value is used directly as the position in C2.
            C2.selectedindex = Val(laomProses2.Rows(0)("Noe").ToString)
            t2.Text = Trim(laomProses2.Rows(0)("tarikh").ToString)
            t3.Text = Trim(laomProses2.Rows(0)("name_vam").ToString)
            ' t4 is blanked first so it stays empty when the person lookup below finds no row.
            t4.Text = ""
            t5.Text = Val(laomProses2.Rows(0)("mablage_vam").ToString)
            t6.Text = Val(laomProses2.Rows(0)("mablage_gest").ToString)
            t7.Text = Val(laomProses2.Rows(0)("tedad_gest").ToString)
            t8.Text = Trim(laomProses2.Rows(0)("sale_geste").ToString)
            tt11.Text = Trim(laomProses2.Rows(0)("shomarechek").ToString)

            tt12.Text = Trim(laomProses2.Rows(0)("datechek").ToString)
            tt15.Text = Trim(laomProses2.Rows(0)("darvach").ToString)

            tt10.Text = Val(laomProses2.Rows(0)("sanad").ToString)
            ' A zero document number is shown as an empty box rather than "0".
            If Val(laomProses2.Rows(0)("sanad").ToString) = 0 Then tt10.Text = ""

            t9.Text = ""
            t10.Text = ""
            ' The column text is converted implicitly to Boolean for the check box.
            ch1.Checked = laomProses2.Rows(0)("geyre_faal").ToString
            c1.selectedindex = Val(laomProses2.Rows(0)("mah_geste").ToString)
            ' The person code is kept in t4.Tag, while t4 shows only the name built from name_p
            ' and family_p.
            t4.Tag = Trim(laomProses2.Rows(0)("code_p").ToString)
            laomProses = objDbfunctions.FunQry("select name_p + ' ' + family_p from  p_etlate_persnel where code_p ='" & Trim(laomProses2.Rows(0)("code_p").ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If laomProses.Rows.Count > 0 Then
                t4.Text = Trim(laomProses.Rows(0).Item(0).ToString)
            End If
            ' The first account's name is built from its code_hasab entry for the current
            ' id_salmali plus its zirgroh_vabaste entry. If both rows are found with names "A" and
            ' "B", t9 shows "A - B". If only the second is found, t9 starts with " - ".
            Dim sh2 As String = ""
            g1 = Val(laomProses2.Rows(0)("code_g").ToString)
            k1 = Val(laomProses2.Rows(0)("code_k").ToString)
            m1 = Val(laomProses2.Rows(0)("code_m").ToString)
            t11 = Val(laomProses2.Rows(0)("code_t").ToString)
            t21 = Val(laomProses2.Rows(0)("code_t2").ToString)
            laomProses = objDbfunctions.FunQry("select name_m from code_hasab  where  salmali='" & id_salmali & "'  and   code_g ='" & g1 & "'  and  code_k ='" & k1 & "'  and  code_m ='" & m1 & "'  and  code_t ='" & t11 & "'  and  code_t2 ='" & t21 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If laomProses.Rows.Count > 0 Then
                sh2 = Trim(laomProses.Rows(0).Item(0).ToString)
            End If
            gv1 = Val(laomProses2.Rows(0)("gv1").ToString)
            zv1 = Val(laomProses2.Rows(0)("zv1").ToString)
            m11 = Val(laomProses2.Rows(0)("m11").ToString)
            m21 = Val(laomProses2.Rows(0)("m21").ToString)
            m31 = Val(laomProses2.Rows(0)("m31").ToString)

            ' code_groh>0 means a record whose gv1 is zero adds no second part to the name.
            laomProses = objDbfunctions.FunQry("select name_m from zirgroh_vabaste  where salmali='" & id_salmali & "'  and  code_groh>0 and  code_groh ='" & gv1 & "'  and  code_m ='" & zv1 & "'  and  code_m1 ='" & m11 & "'  and  code_m2 ='" & m21 & "'  and  code_m3 ='" & m31 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If laomProses.Rows.Count > 0 Then
                sh2 = sh2 & " - " & Trim(laomProses.Rows(0).Item(0).ToString)
            End If
            t9.Text = sh2

            ' The second set of codes (g2…t22) is also what test_sh_chek searches cheques by, so
            ' it must be loaded before that check runs.
            g2 = Val(laomProses2.Rows(0)("code_g2").ToString)
            k2 = Val(laomProses2.Rows(0)("code_k2").ToString)
            m2 = Val(laomProses2.Rows(0)("code_m2").ToString)
            t12 = Val(laomProses2.Rows(0)("code_t12").ToString)
            t22 = Val(laomProses2.Rows(0)("code_t22").ToString)
            ' sh2 is cleared so the first account's text does not leak into t10.
            sh2 = ""
            laomProses = objDbfunctions.FunQry("select name_m from code_hasab  where  salmali='" & id_salmali & "'  and   code_g ='" & g2 & "'  and  code_k ='" & k2 & "'  and  code_m ='" & m2 & "'  and  code_t ='" & t12 & "'  and  code_t2 ='" & t22 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If laomProses.Rows.Count > 0 Then
                sh2 = Trim(laomProses.Rows(0).Item(0).ToString)
            End If
            ' These values come from columns gv21 and zv22 but are held in gv2 and zv2.
            gv2 = Val(laomProses2.Rows(0)("gv21").ToString)
            zv2 = Val(laomProses2.Rows(0)("zv22").ToString)
            m12 = Val(laomProses2.Rows(0)("m12").ToString)
            m22 = Val(laomProses2.Rows(0)("m22").ToString)
            m32 = Val(laomProses2.Rows(0)("m32").ToString)

            laomProses = objDbfunctions.FunQry("select name_m from zirgroh_vabaste  where salmali='" & id_salmali & "'   and  code_groh>0  and  code_groh ='" & gv2 & "'  and  code_m ='" & zv2 & "'  and  code_m1 ='" & m12 & "'  and  code_m2 ='" & m22 & "'  and  code_m3 ='" & m32 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If laomProses.Rows.Count > 0 Then
                sh2 = sh2 & " - " & Trim(laomProses.Rows(0).Item(0).ToString)
            End If
            t10.Text = sh2
        Else
            ' When there is no record, the date defaults to date_roze. All code fields are set to
            ' zero so that a later save or cheque check cannot reuse the previously shown record's
            ' accounts.
            ComboBox2.SelectedIndex = 0
            C2.selectedindex = 0
            t2.Text = date_roze
            t3.Text = ""
            t4.Text = ""
            t5.Text = ""
            t6.Text = ""
            t7.Text = ""
            t8.Text = ""
            t9.Text = ""
            t10.Text = ""
            tt11.Text = ""
            tt12.Text = ""

            tt15.Text = ""


            ch1.Checked = False
            c1.selectedindex = 0
            t4.Tag = ""

            g1 = 0
            k1 = 0
            m1 = 0
            t11 = 0
            t21 = 0

            gv1 = 0
            zv1 = 0
            m11 = 0
            m21 = 0
            m31 = 0

            tt10.Text = ""

            g2 = 0
            k2 = 0
            m2 = 0
            t12 = 0
            t22 = 0

            gv2 = 0
            zv2 = 0
            m12 = 0
            m22 = 0
            m32 = 0

        End If

    End Sub

    Private Sub D_Frm_Av_Vam_Fardi_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Opening the form runs the same path as the new button: the grid is filled and the inputs
        ' are reset.
        newToolStripButton_Click(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Loads every record in the current scope, ordered by shomare. A correlated subquery adds each
    ''' person's full name as name_p.
    ''' </summary>
    Private Sub dgshow()
        Try
            Dim w_w As String = ""

            If ComboBox2.SelectedIndex = 1 Then

            End If
            If ComboBox2.SelectedIndex = 0 Then


            End If

            Dim laomProses As New DataTable
            ' w_w is appended to the WHERE clause as extra filter text; here it stays empty.
            laomProses = objDbfunctions.FunQry("SELECT *,(select name_p + ' ' + family_p from  p_etlate_persnel where code_p =a.code_p  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )  as name_p   from  p_av_vam_fardiA as a where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & w_w & " order by shomare ", ClsFunction.DataType.DataTable)

            ' The grid's filter condition and filter-row cells are cleared before rebinding, so
            ' the new data is not shown through an old filter. Errors, such as a filter row with
            ' fewer than twelve cells, are ignored.
            GridEX1.RootTable.FilterCondition = Nothing
            Try
                GridEX1.FilterRow.Cells(0).Value = ""
                GridEX1.FilterRow.Cells(1).Value = ""
                GridEX1.FilterRow.Cells(2).Value = ""
                GridEX1.FilterRow.Cells(3).Value = ""
                GridEX1.FilterRow.Cells(4).Value = ""
                GridEX1.FilterRow.Cells(5).Value = ""
                GridEX1.FilterRow.Cells(6).Value = ""
                GridEX1.FilterRow.Cells(7).Value = ""
                GridEX1.FilterRow.Cells(8).Value = ""
                GridEX1.FilterRow.Cells(9).Value = ""
                GridEX1.FilterRow.Cells(10).Value = ""
                GridEX1.FilterRow.Cells(11).Value = ""

            Catch ex As Exception

            End Try

            Try
                ' If unbinding fails, the method returns without binding the new table.
                GridEX1.DataSource = Nothing
            Catch ex As Exception
                Exit Sub
            End Try
            GridEX1.DataSource = laomProses
            Try
                GridEX1.Focus()
                ' The grid gets focus with column 3 as the current column. Any failure here is
                ' ignored, so binding still counts as done.
                GridEX1.Row = -2
                GridEX1.CurrentColumn = GridEX1.RootTable.Columns(3)

            Catch ex As Exception

            End Try
            ' Sort keys and filters are cleared again after binding so the rows appear in the
            ' query's shomare order without any leftover filter.
            GridEX1.RootTable.SortKeys.Clear()
            GridEX1.RootTable.FilterCondition = Nothing
            Try
                GridEX1.FilterRow.Cells(0).Value = ""
                GridEX1.FilterRow.Cells(1).Value = ""
                GridEX1.FilterRow.Cells(2).Value = ""
                GridEX1.FilterRow.Cells(3).Value = ""
                GridEX1.FilterRow.Cells(4).Value = ""
                GridEX1.FilterRow.Cells(5).Value = ""
                GridEX1.FilterRow.Cells(6).Value = ""
                GridEX1.FilterRow.Cells(7).Value = ""
                GridEX1.FilterRow.Cells(8).Value = ""
                GridEX1.FilterRow.Cells(9).Value = ""
                GridEX1.FilterRow.Cells(10).Value = ""
                GridEX1.FilterRow.Cells(11).Value = ""
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns True unless a cheque number has to be checked and no usable cheque is found. When C2
    ''' is at index 1, or control_shomare_chek is False, the check is skipped and True is kept.
    ''' </summary>
    Private Function test_sh_chek() As Boolean
        test_sh_chek = True
        If C2.SelectedIndex = 1 Then
        Else
            If control_shomare_chek = False Then Exit Function
            Dim laomProses9 As New DataTable
            ' The cheque must exist in moror_dasta_chek for the second account (g2, k2, m2, t12,
            ' t22) in id_salmali and the current scope. Its vazeat must be '0', null or empty. Val
            ' reads tt11 as a number, so "00123" matches sh_chek '123'.
            laomProses9 = objDbfunctions.FunQry(" SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & g2 & "'  and  code_kb ='" & k2 & "'and code_mb ='" & m2 & "' and  code_tb ='" & t12 & "' and  code_t2b ='" & t22 & "'  and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sh_chek='" & Val(tt11.Text) & "' and (vazeat='0'  or  vazeat is null or vazeat='')", ClsFunction.DataType.DataTable)
            If laomProses9.Rows.Count < 1 Then
                ' No usable cheque produces an error message, moves focus back to tt11 and returns
                ' False.
                Pmsgbox.ShowMessage(1, "شماره چک قابل استفاده نیست  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt11.Focus()
                test_sh_chek = False
                Exit Function
            End If
        End If

    End Function
End Class
