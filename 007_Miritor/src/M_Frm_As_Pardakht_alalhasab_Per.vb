' Builds and edits a per-person list of amounts, stored in p_As_Pardakht_alalhasab, for the code,
' employment code, year and month taken from the parent form M_Frm_As_Pardakht_alalhasab (its t1,
' t4, t6 and c1). DataGridView1, filled by dg1_show, lists eligible people who have no row yet,
' and DataGridView2, filled by dg2_show, lists the stored rows with their amounts. Every insert,
' delete or amount change goes straight to the database, and inserts and deletes reload both
' grids, so a person moves from one grid to the other. Search text in t3/t4 and t5/t6 is kept in
' s1–s4 and spliced into those two queries. Column 3 of DataGridView2 is summed into t7 and the
' parent's t8 after each change.
Imports System.Data.SqlClient

Public Class M_Frm_As_Pardakht_alalhasab_Per
    Public dt_per As New DataTable
    ''' <summary>
    ''' Set by dg1_show to True only when its first query returns at least one person; it is
    ''' recomputed on every reload.
    ''' </summary>
    Public test_personel As Boolean

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    Private Sub Form_As_Pardakht_alalhasab_Per_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Shows the total with thousand separators. A value of "0" is cleared, so a zero total shows
    ''' as an empty box. Assigning Text moves the caret to the start, so it is put back at the end
    ''' afterwards.
    ''' </summary>
    Private Sub t7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t7.TextChanged
        If Trim(t7.Text) = "0" Then t7.Clear()
        If Trim(t7.Text) = "" Then Exit Sub
        ' Commas are stripped before CDec, so "1234567" and "1,234,567" both become "1,234,567".
        ' The pattern has no decimal places, so any fraction is rounded away in the display.
        t7.Text = Format(CDec(Replace(t7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        t7.SelectionStart = Len(t7.Text)
    End Sub
    ''' <summary>
    ''' Fills DataGridView1 with the people who can still be added for the parent's month and year.
    ''' The month's day range tf..tt is passed to personel_motabar_mahane, and only people with a
    ''' p_ep_hasab row where code_galalhasabh &gt; '0' are joined in. People are excluded if their
    ''' salary is already computed in p_M_Mohasebe_Hogog for this month or any later month or year,
    ''' if they have g_fal='1' with DateG_fal on or before tt, or, in the second query only, if they
    ''' already have a row under this code and salmali.
    ''' </summary>
    Public Sub dg1_show()
        Dim tf, tt As String
        Dim dt As New DataTable
        Dim mah As String
        Dim sal As Integer
        Dim shart_estekhdam As String
        Dim shart_estekhdam2 As String
        Dim ex As Exception
        Try
            ' If the grid cannot be unbound, the method gives up before running any query.
            DataGridView1.DataSource = Nothing

        Catch ex
            Exit Sub
        End Try
        ' c1 holds months by zero-based index, so index 0 gives month 1. Months below 10 are then
        ' padded, so index 2 gives "03" and index 9 gives "10".
        mah = Val(M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex + 1)
        sal = Val(M_Frm_As_Pardakht_alalhasab.t6.Text)
        If Val(mah) < 10 Then mah = "0" & mah

        tf = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "01")
        ' Months 1–6 end on day 31, month 12 on day 29 and months 7–11 on day 30. For month "03"
        ' the range is "<sal>/03/01" to "<sal>/03/31". The strings are compared as text in SQL,
        ' which is why the month must be zero-padded.
        Select Case Val(mah)
            Case Is < 7
                tt = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "31")
            Case 12
                tt = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "29")
            Case Else
                tt = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "30")
        End Select

        shart_estekhdam = ""
        shart_estekhdam2 = ""
        ' shart_estekhdam and shart_estekhdam2 end with "and" so they sit directly before the next condition. With no
        ' employment code both stay empty.
        If Val(M_Frm_As_Pardakht_alalhasab.t4.Text) > 0 Then
            shart_estekhdam = " code_estakhdam='" & Val(M_Frm_As_Pardakht_alalhasab.t4.Text) & "'     and"
            shart_estekhdam2 = " personel_motabar_mahane_1.code_estekhdam='" & Val(M_Frm_As_Pardakht_alalhasab.t4.Text) & "'  and "
        End If
        ' This first query only decides test_personel, and its rows are then discarded. Unlike the
        ' display query it also requires date_ejra on or before the first day of the month, and it
        ' does not exclude people who are already stored under this code.
        dt = objDbfunctions.FunQry("SELECT     personel_motabar_mahane_1.code_p, personel_motabar_mahane_1.name_p, personel_motabar_mahane_1.family_p,  " & _
    " p_ep_hasab.code_galalhasabh, p_ep_hasab.code_kalalhasabh, p_ep_hasab.code_malalhasabh, " & _
    " p_ep_hasab.code_talalhasabh, personel_motabar_mahane_1.date_ejra " & _
" FROM         personel_motabar_mahane('" & tf & "','" & tt & "') AS personel_motabar_mahane_1 INNER JOIN  " & _
    " p_ep_hasab ON personel_motabar_mahane_1.code_p = p_ep_hasab.code_p and personel_motabar_mahane_1.code_dy = p_ep_hasab.code_dy AND personel_motabar_mahane_1.code_da = p_ep_hasab.code_da AND  " & _
    " personel_motabar_mahane_1.code_b = p_ep_hasab.code_b And personel_motabar_mahane_1.code_sh = p_ep_hasab.code_sh And " & _
    " personel_motabar_mahane_1.code_a = p_ep_hasab.code_a   " & _
    " and  (personel_motabar_mahane_1.code_p in (select code_p from p_ep_hasab where code_galalhasabh>'0' and     " & _
    " code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & _
    " ) " & _
    " ) and (personel_motabar_mahane_1.code_p not in " & _
    " (select code_p from p_M_Mohasebe_Hogog where  " & shart_estekhdam & _
                "      code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & _
            " and ((sal_jari='" & Val(M_Frm_As_Pardakht_alalhasab.t6.Text) & "' and mah_jari>='" & Val(M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex + 1) & "')or sal_jari>'" & Val(M_Frm_As_Pardakht_alalhasab.t6.Text) & "')" & " ))   " & _
            " where " & shart_estekhdam2 & "  p_ep_hasab.code_galalhasabh>'0' " & s1 & s2 & "  and personel_motabar_mahane_1.date_ejra<='" & tf & "' and " & shart_estekhdam2 & " personel_motabar_mahane_1.code_a='" & set_data.code_a & "'  and personel_motabar_mahane_1.code_sh='" & set_data.code_sh & "' and personel_motabar_mahane_1.code_b='" & set_data.code_b & "' and personel_motabar_mahane_1.code_da='" & set_data.code_da & "' and personel_motabar_mahane_1.code_dy='" & set_data.code_dy & "'  " & _
            " and  personel_motabar_mahane_1.code_p not in (select code_p from p_etlate_persnel where g_fal='1' and DateG_fal<='" & tt & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )  ", ClsFunction.DataType.DataTable)
        ' test_personel is reset before the check, so a reload that finds nobody clears an earlier
        ' True.
        test_personel = False
        If dt.Rows.Count > 0 Then
            test_personel = True
        End If
        ' Display query. Beyond the shared rules it drops anyone already in
        ' p_As_Pardakht_alalhasab for this code and salmali, which is what makes an added person
        ' vanish from this grid. It also returns the extra t2, v1 and v2 account codes and orders
        ' rows by code_p.
        dt = objDbfunctions.FunQry("SELECT     personel_motabar_mahane_1.code_p, personel_motabar_mahane_1.name_p, personel_motabar_mahane_1.family_p,  " & _
    " p_ep_hasab.code_galalhasabh, p_ep_hasab.code_kalalhasabh, p_ep_hasab.code_malalhasabh, " & _
    " p_ep_hasab.code_talalhasabh,p_ep_hasab.code_t2alalhasabh,p_ep_hasab.code_v1alalhasabh,p_ep_hasab.code_v2alalhasabh " & _
" FROM         personel_motabar_mahane('" & tf & "','" & tt & "') AS personel_motabar_mahane_1 INNER JOIN  " & _
    " p_ep_hasab ON personel_motabar_mahane_1.code_p = p_ep_hasab.code_p and personel_motabar_mahane_1.code_dy = p_ep_hasab.code_dy AND personel_motabar_mahane_1.code_da = p_ep_hasab.code_da AND  " & _
    " personel_motabar_mahane_1.code_b = p_ep_hasab.code_b And personel_motabar_mahane_1.code_sh = p_ep_hasab.code_sh And " & _
    " personel_motabar_mahane_1.code_a = p_ep_hasab.code_a and  (personel_motabar_mahane_1.code_p in (select code_p from p_ep_hasab where code_galalhasabh>'0' " & _
    "   and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & _
    " ) " & _
    " ) and (personel_motabar_mahane_1.code_p not in " & _
    " (select code_p from p_M_Mohasebe_Hogog where  " & shart_estekhdam & _
                " code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
           "   and ((sal_jari='" & Val(M_Frm_As_Pardakht_alalhasab.t6.Text) & "' and mah_jari>='" & Val(M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex + 1) & "')" & _
            "or sal_jari>'" & Val(M_Frm_As_Pardakht_alalhasab.t6.Text) & "')" & " ))  and " & _
            " (personel_motabar_mahane_1.code_p " & _
            " not in (select code_p from p_As_Pardakht_alalhasab where code='" & Val(M_Frm_As_Pardakht_alalhasab.t1.Text) & "' and salmali='" & set_data.id_salmali & "'   " & _
            " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ))  " & _
            " where " & shart_estekhdam2 & "  p_ep_hasab.code_galalhasabh>'0' " & s1 & s2 & "     and personel_motabar_mahane_1.code_a='" & set_data.code_a & "'  and personel_motabar_mahane_1.code_sh='" & set_data.code_sh & "' and personel_motabar_mahane_1.code_b='" & set_data.code_b & "' and personel_motabar_mahane_1.code_da='" & set_data.code_da & "' and personel_motabar_mahane_1.code_dy='" & set_data.code_dy & "'  " & _
            " and  personel_motabar_mahane_1.code_p not in (select code_p from p_etlate_persnel where g_fal='1' and DateG_fal<='" & tt & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )   " & _
            " order by p_ep_hasab.code_p", ClsFunction.DataType.DataTable)

        ' Columns are fixed in the designer and mapped by index. The designer's column order must
        ' match these ten bindings, and ButtonX2 and ButtonX5 read the person code from column 0.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt

        DataGridView1.Columns(0).DataPropertyName = "code_p"
        DataGridView1.Columns(1).DataPropertyName = "family_p"
        DataGridView1.Columns(2).DataPropertyName = "name_p"
        DataGridView1.Columns(3).DataPropertyName = "code_galalhasabh"
        DataGridView1.Columns(4).DataPropertyName = "code_kalalhasabh"
        DataGridView1.Columns(5).DataPropertyName = "code_malalhasabh"
        DataGridView1.Columns(6).DataPropertyName = "code_talalhasabh"
        DataGridView1.Columns(7).DataPropertyName = "code_t2alalhasabh"
        DataGridView1.Columns(8).DataPropertyName = "code_v1alalhasabh"
        DataGridView1.Columns(9).DataPropertyName = "code_v2alalhasabh"
    End Sub
    ''' <summary>
    ''' Builds "&lt;year&gt;/&lt;month&gt;/01" for the parent's selection, zero-padding months below
    ''' 10, the same way dg1_show builds tf.
    ''' </summary>
    Private Function set_aval_mah() As String
        If M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex + 1 < 10 Then
            Return Trim(M_Frm_As_Pardakht_alalhasab.t6.Text) & "/0" & Trim(M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex + 1) & "/" & "01"
        Else
            Return Trim(M_Frm_As_Pardakht_alalhasab.t6.Text) & "/" & Trim(M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex + 1) & "/" & "01"
        End If
    End Function
    ''' <summary>
    ''' Fills DataGridView2 with the stored rows for this code, year, month and salmali from
    ''' p_As_Pardakht_alalhasab_show, narrowed by the s3/s4 search text. It then sums the amount
    ''' column into t7 and the parent's t8. Because the sum runs over the visible grid, an active
    ''' search filter makes both totals cover only the matching rows.
    ''' </summary>
    Private Sub dg2_show()
        Dim dt As New DataTable
        Dim shart_estekhdam As String
        Dim ex As Exception
        Dim jam As Double
        Try
            DataGridView2.DataSource = Nothing

        Catch ex
            Exit Sub
        End Try
        shart_estekhdam = ""
        If Val(M_Frm_As_Pardakht_alalhasab.t4.Text) > 0 Then
            ' This view's employment column is code_estakdam. The condition is only added when the
            ' parent's t4 holds a positive number.
            shart_estekhdam = " code_estakdam='" & Val(M_Frm_As_Pardakht_alalhasab.t4.Text) & "'     and"
        End If
        ' The GROUP BY over every selected column collapses identical rows, so two rows with the
        ' same person and the same amount show once.
        dt = objDbfunctions.FunQry("SELECT     code_p, name_p ,family_p,code_h,name_h,code_g,code_k,code_m,code_t,mabalg_joze  FROM   p_As_Pardakht_alalhasab_show  where  " & shart_estekhdam & _
        "   sal='" & Val(M_Frm_As_Pardakht_alalhasab.t6.Text) & " ' and  mah='" & Val(M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex) + 1 & " '" & " and   code='" & Val(M_Frm_As_Pardakht_alalhasab.t1.Text) & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and   salmali='" & set_data.id_salmali & " ' " & s3 & s4 & _
        "  GROUP BY code_p, name_p ,family_p,code_h,name_h,code_g,code_k,code_m,code_t,mabalg_joze", ClsFunction.DataType.DataTable)

        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dt


        DataGridView2.Columns(0).DataPropertyName = "code_p"
        DataGridView2.Columns(1).DataPropertyName = "family_p"
        DataGridView2.Columns(2).DataPropertyName = "name_p"
        DataGridView2.Columns(3).DataPropertyName = "mabalg_joze"
        DataGridView2.Columns(4).DataPropertyName = "code_h"
        DataGridView2.Columns(5).DataPropertyName = "name_h"
        ' Val reads each amount cell as text. An empty or non-numeric cell adds 0 instead of
        ' raising an error.
        jam = 0
        If DataGridView2.Rows.Count > 0 Then
            For i = 0 To DataGridView2.Rows.Count - 1
                jam = jam + Val(DataGridView2.Rows(i).Cells(3).Value.ToString())

            Next

        End If
        ' Assigning t7 triggers its formatting handler, while the parent's t8 gets the plain
        ' unformatted number.
        t7.Text = CStr(jam)
        M_Frm_As_Pardakht_alalhasab.t8.Text = CStr(jam)

    End Sub

    ''' <summary>
    ''' On first display the handler styles both grids, loads them, and decides whether the user may
    ''' change anything. Editing is locked when the parent's t3 is positive, when the parent's
    ''' sabtsanad is set, or when MyRecord.in_Etelate_mahane returns True for this employment code,
    ''' year and month.
    ''' </summary>
    Private Sub Form_As_Pardakht_alalhasab_Per_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke

        Me.DataGridView1.AlternatingRowsDefaultCellStyle = style
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = style

        t1.Focus()

        ' The grids are loaded before the lock check, so they are filled even when editing ends up
        ' disabled.
        dg1_show()
        dg2_show()
        Dim test_sabt As Boolean = False
        Dim code_k, sal As Integer
        Dim mah As Double

        code_k = Val(M_Frm_As_Pardakht_alalhasab.t4.Text)
        sal = Val(M_Frm_As_Pardakht_alalhasab.t6.Text)
        mah = Val(M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex + 1)
        If MyRecord.in_Etelate_mahane(code_k, sal, mah.ToString, False, "") Then
            test_sabt = True
        End If

        ' When locked, all five action buttons are disabled and the amount column becomes
        ' read-only, so no path writes to the table.
        If Val(M_Frm_As_Pardakht_alalhasab.t3.Text) > 0 Or M_Frm_As_Pardakht_alalhasab.sabtsanad Or test_sabt Then
            ButtonX2.Enabled = False
            ButtonX3.Enabled = False
            ButtonX4.Enabled = False
            ButtonX5.Enabled = False
            ButtonX1.Enabled = False
            DataGridView2.Columns(3).ReadOnly = True
        Else
            ButtonX1.Enabled = True
            ButtonX2.Enabled = True
            ButtonX3.Enabled = True
            ButtonX4.Enabled = True
            ButtonX5.Enabled = True
            DataGridView2.Columns(3).ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Key code 37 is Left Arrow and 39 is Right Arrow. They move focus between the paired search
    ''' boxes t3/t4 and t5/t6.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = 37 Then
            t4.Focus()
        End If
    End Sub
    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = 39 Then
            t3.Focus()
        End If
    End Sub
    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = 37 Then
            t6.Focus()
        End If
    End Sub
    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = 39 Then
            t5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the selection dialog modally and disposes its default instance afterwards, so the
    ''' next F1 gets a fresh form.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_Entekhabe_Hesab.ShowDialog()
            Form_Entekhabe_Hesab.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Form-level table used only by t1_TextChanged. dg1_show and dg2_show declare their own local
    ''' dt.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Looks up the name for the code typed in t1 through FunQry_mali, scoped to the current
    ''' salmali and organisation codes. If nothing matches, t2 is cleared so it never keeps a stale
    ''' name.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        dt = objDbfunctions.FunQry_mali("select name_m from markaz_hazene where salmali=" & Trim(set_data.id_salmali) & " and  code_m='" & Val(t1.Text) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t2.Text = Trim(dt.Rows(0).Item(0).ToString())
        Else
            t2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Adds the one selected person from DataGridView1 with an amount of 0 and sh_sanad 0. The
    ''' amount is entered afterwards in DataGridView2.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If DataGridView1.SelectedRows.Count = 1 Then

            ' If the parent has no code yet, one is allocated from the parent's max_code before
            ' the insert. Every later insert, update and delete uses this same code.
            If Val(M_Frm_As_Pardakht_alalhasab.t1.Text) = 0 Then M_Frm_As_Pardakht_alalhasab.t1.Text = M_Frm_As_Pardakht_alalhasab.max_code()
            Dim com As New SqlCommand
            Dim str As String

            com.CommandType = CommandType.Text
            com.Connection = ClsFunction.setcon
            str = "insert into p_As_Pardakht_alalhasab (  code, code_estakdam, code_p, sal, mah, mabalg_joze, sh_sanad,salmali , " & _
              " code_a, code_sh, code_b, code_da, code_dy)values (  @code, @code_estakdam, @code_p, @sal, @mah, @mabalg_joze, @sh_sanad,@salmali     , " & _
              " @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            com.CommandText = str
            com.Parameters.AddWithValue("@code", Val(M_Frm_As_Pardakht_alalhasab.t1.Text))
            com.Parameters.AddWithValue("@code_estakdam", Val(M_Frm_As_Pardakht_alalhasab.t4.Text))
            ' The value comes from CurrentRow, not from the selected row. With full-row selection
            ' these are the same row.
            com.Parameters.AddWithValue("@code_p", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString()))
            com.Parameters.AddWithValue("@sal", Val(M_Frm_As_Pardakht_alalhasab.t6.Text))
            com.Parameters.AddWithValue("@mah", Val(M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex + 1))
            com.Parameters.AddWithValue("@mabalg_joze", 0)
            com.Parameters.AddWithValue("@sh_sanad", 0)
            com.Parameters.AddWithValue("@salmali", set_data.id_salmali)

            com.Parameters.AddWithValue("@code_a", set_data.code_a)
            com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            com.Parameters.AddWithValue("@code_b", set_data.code_b)
            com.Parameters.AddWithValue("@code_da", set_data.code_da)
            com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            com.ExecuteNonQuery()
            ' Reloading both grids moves the person from the eligible list to the stored list,
            ' because dg1_show excludes codes already stored.
            dg1_show()
            dg2_show()
        Else
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub

    ''' <summary>
    ''' Deletes the current row of DataGridView2 from the table. It refuses when the grid is empty
    ''' or the current cell is not selected, and a missing current cell throws and lands in the same
    ''' message.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        Dim ex As Exception

        Try
            If DataGridView2.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If DataGridView2.CurrentCell.Selected = False Then

                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Dim com As New SqlCommand
        com.CommandType = CommandType.Text
        com.Connection = ClsFunction.setcon
        ' The row is matched on person, code, year, month, salmali and all five organisation
        ' codes.
        com.CommandText = " delete  from p_As_Pardakht_alalhasab where code_p=@code_p and  code=@code and  sal=@sal     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  and   mah=@mah  and salmali=@salmali "
        com.Parameters.AddWithValue("@code_p", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString()))
        com.Parameters.AddWithValue("@code", Val(M_Frm_As_Pardakht_alalhasab.t1.Text))
        com.Parameters.AddWithValue("@sal", Val(M_Frm_As_Pardakht_alalhasab.t6.Text))
        com.Parameters.AddWithValue("@code_a", set_data.code_a)
        com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        com.Parameters.AddWithValue("@code_b", set_data.code_b)
        com.Parameters.AddWithValue("@code_da", set_data.code_da)
        com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        com.Parameters.AddWithValue("@mah", Val(M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex) + 1)
        com.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        com.ExecuteNonQuery()
        dg1_show()
        dg2_show()
    End Sub

    ''' <summary>
    ''' Writes one person's amount for this code and salmali. The match does not include year or
    ''' month, so it changes every row of that person under this code and salmali.
    ''' </summary>
    Private Sub update_mabalg_joze(ByVal code_p As String, ByVal mabalg As Double)
        Dim com As New SqlCommand
        com.CommandType = CommandType.Text
        com.Connection = ClsFunction.setcon
        com.CommandText = "update  p_As_Pardakht_alalhasab set mabalg_joze=@mabalg_joze where code_p=@code_p    and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and  code=@code and salmali=@salmali "
        com.Parameters.AddWithValue("@mabalg_joze", mabalg)
        com.Parameters.AddWithValue("@code_p", code_p)
        com.Parameters.AddWithValue("@code_a", set_data.code_a)
        com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        com.Parameters.AddWithValue("@code_b", set_data.code_b)
        com.Parameters.AddWithValue("@code_da", set_data.code_da)
        com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        com.Parameters.AddWithValue("@code", Val(M_Frm_As_Pardakht_alalhasab.t1.Text))
        com.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        com.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' After an edit, only column 3 (the amount) is saved. The total is then recomputed from every
    ''' row and written to t7 and the parent's t8.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        Dim ex As Exception
        Dim jam_kol As Double
        Try
            If DataGridView2.CurrentCell.ColumnIndex = 3 Then
                update_mabalg_joze(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString()), Val(DataGridView2.CurrentCell.Value.ToString()))
            End If
            jam_kol = 0
            If DataGridView2.Rows.Count > 0 Then
                For i = 0 To DataGridView2.Rows.Count - 1
                    jam_kol = jam_kol + Val(DataGridView2.Rows(i).Cells(3).Value.ToString())
                Next
                t7.Text = CStr(jam_kol)
                M_Frm_As_Pardakht_alalhasab.t8.Text = CStr(jam_kol)
            End If
        Catch ex
            ' Any error during the save or the summing is swallowed without a message, so the grid
            ' may show an amount that was not saved.
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Inserts every person currently listed in DataGridView1, so only those matching the t3/t4
    ''' search are added. Each person gets amount 0 under one shared code.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        If DataGridView1.Rows.Count < 1 Then
            Exit Sub
        End If
        ' The code is allocated once, before the loop, so all rows inserted in this pass share it.
        If Val(M_Frm_As_Pardakht_alalhasab.t1.Text) = 0 Then M_Frm_As_Pardakht_alalhasab.t1.Text = M_Frm_As_Pardakht_alalhasab.max_code()
        Dim com As SqlCommand
        Dim str As String

        ' A new command is built for each row, because parameters added by AddWithValue would
        ' otherwise pile up on a reused command. Nothing catches errors here, so a failed insert
        ' stops the loop and rows inserted before it stay in the table.
        For i = 0 To DataGridView1.Rows.Count - 1

            com = New SqlCommand

            com.CommandType = CommandType.Text
            com.Connection = ClsFunction.setcon
            str = "insert into p_As_Pardakht_alalhasab (  code, code_estakdam, code_p, sal, mah, mabalg_joze, sh_sanad,salmali , " & _
              " code_a, code_sh, code_b, code_da, code_dy)values (  @code, @code_estakdam, @code_p, @sal, @mah, @mabalg_joze, @sh_sanad,@salmali     , " & _
              " @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            com.CommandText = str
            com.Parameters.AddWithValue("@code", Val(M_Frm_As_Pardakht_alalhasab.t1.Text))
            com.Parameters.AddWithValue("@code_estakdam", Val(M_Frm_As_Pardakht_alalhasab.t4.Text))
            com.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString()))
            com.Parameters.AddWithValue("@sal", Val(M_Frm_As_Pardakht_alalhasab.t6.Text))
            com.Parameters.AddWithValue("@mah", Val(M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex + 1))
            com.Parameters.AddWithValue("@mabalg_joze", 0)
            com.Parameters.AddWithValue("@sh_sanad", 0)
            com.Parameters.AddWithValue("@salmali", set_data.id_salmali)

            com.Parameters.AddWithValue("@code_a", set_data.code_a)
            com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            com.Parameters.AddWithValue("@code_b", set_data.code_b)
            com.Parameters.AddWithValue("@code_da", set_data.code_da)
            com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            com.ExecuteNonQuery()
        Next
        dg1_show()
        dg2_show()
    End Sub

    ''' <summary>
    ''' Deletes every row for this code, year, month and salmali. The s3/s4 search text is not part
    ''' of the delete, so rows hidden by a filter are removed too. Only an empty grid blocks it.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If DataGridView2.Rows.Count < 1 Then
            Exit Sub
        End If
        Dim com As New SqlCommand
        com.CommandType = CommandType.Text
        com.Connection = ClsFunction.setcon
        com.CommandText = " delete  from p_As_Pardakht_alalhasab where  code=@code    and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and  sal=@sal and   mah=@mah  and salmali=@salmali "
        com.Parameters.AddWithValue("@code", Val(M_Frm_As_Pardakht_alalhasab.t1.Text))
        com.Parameters.AddWithValue("@code_a", set_data.code_a)
        com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        com.Parameters.AddWithValue("@code_b", set_data.code_b)
        com.Parameters.AddWithValue("@code_da", set_data.code_da)
        com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        com.Parameters.AddWithValue("@sal", Val(M_Frm_As_Pardakht_alalhasab.t6.Text))
        com.Parameters.AddWithValue("@mah", Val(M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex) + 1)
        com.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        com.ExecuteNonQuery()

        dg1_show()
        dg2_show()
    End Sub
    ''' <summary>
    ''' Search fragments: s1 and s2 are appended to dg1_show's WHERE clause, and s3 and s4 to
    ''' dg2_show's.
    ''' </summary>
    Dim s1, s2, s3, s4, s5, s6 As String

    ''' <summary>
    ''' Each search box rebuilds its fragment and reloads its grid on every keystroke. An empty box
    ''' resets the fragment to "".
    ''' </summary>
    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        s1 = ""
        If Trim(t3.Text) <> "" Then
            ' Single quotes are doubled so the typed text stays inside the LIKE literal. For
            ' example, "a'b" becomes '%a''b%'.
            s1 = "  and  personel_motabar_mahane_1.code_p  like '%" & Replace(Trim(t3.Text), "'", "''") & "%' "
        End If
        dg1_show()
    End Sub
    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        s2 = ""
        If Trim(t4.Text) <> "" Then
            ' Matches against the full name formed as name_p, a space and family_p, run through
            ' ClsFunction.toPersianSQL before being appended.
            s2 = "  and " & ClsFunction.toPersianSQL(" (name_p + ' ' + family_p) like N'%" & Replace(Trim(t4.Text), "'", "''") & "%' ")
        End If
        dg1_show()
    End Sub
    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        s3 = ""
        If Trim(t5.Text) <> "" Then
            s3 = "  and  code_p  like N'%" & Replace(Trim(t5.Text), "'", "''") & "%' "
        End If
        dg2_show()
    End Sub
    Private Sub t6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t6.TextChanged
        s4 = ""
        If Trim(t6.Text) <> "" Then
            s4 = "  and " & ClsFunction.toPersianSQL(" (name_p + ' ' + family_p) like N'%" & Replace(Trim(t6.Text), "'", "''") & "%' ")
        End If
        dg2_show()
    End Sub

    ''' <summary>
    ''' Raised when a typed amount cannot be converted to the column's type. The user is told to
    ''' enter a number and the edit is cancelled, so the cell returns to its previous value.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Catch ex As Exception
        End Try
        ' Each step has its own Try, so a failure in the message box still lets the cancel run.
        Try
            DataGridView2.CancelEdit()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current row's amount into every row whose amount is 0, saves each of those rows,
    ''' and recomputes the total over all rows.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If DataGridView2.Rows.Count < 1 Then
            Exit Sub
        End If
        Dim jam As Double
        Dim ex As Exception
        Try
            ' A missing current cell throws here and is handled like a cell that is not selected.
            If DataGridView2.CurrentCell.Selected = False Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' A zero source amount is refused, because copying 0 onto the zero rows would change
        ' nothing.
        If Val(DataGridView2.CurrentRow.Cells(3).Value.ToString()) = 0 Then
            Pmsgbox.ShowMessage(1, "برای ردیف فوق مبلغ ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید مبلغ ردیف فوق به سایر ردیف ها کپی شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        jam = 0
        ' Rows that already have an amount keep it. For amounts 500, 0, 200 with the 500 row
        ' current, the result is 500, 500, 200 and the total is 1200.
        For i = 0 To DataGridView2.Rows.Count - 1
            If Val(DataGridView2.Rows(i).Cells(3).Value.ToString()) = 0 Then
                DataGridView2.Rows(i).Cells(3).Value = Val(DataGridView2.CurrentRow.Cells(3).Value.ToString())
                update_mabalg_joze(Trim(DataGridView2.Rows(i).Cells(0).Value.ToString()), Val(DataGridView2.Rows(i).Cells(3).Value.ToString()))

            End If
            jam = jam + Val(DataGridView2.Rows(i).Cells(3).Value.ToString())

        Next
        t7.Text = CStr(jam)
        M_Frm_As_Pardakht_alalhasab.t8.Text = CStr(jam)
    End Sub
End Class
