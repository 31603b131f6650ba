' Fills a monthly entry grid for the record chosen in t1 from four stored procedures, one per
' section, and then overlays any values already saved in p_Ev_Etelaate_Mahane. dg_show builds the
' rows in a fixed order: work, benefits, deductions, then commitments. Each row is keyed with a
' section letter plus one running counter, and afterwards dg_show calls load_data, a report form's
' loader and set_sabt. Changing t1 looks up its record, checks through test_tagvim that a work
' calendar exists for the chosen month, and rebuilds the grid.
Imports Fensaro.set_data
Imports Fensaro.modPublic
Imports System.Math
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns are: row key, section label, item name, value, a second value (filled from
    ''' moavage by load_data), and column 0 of the source row. c2.SelectedIndex 0 to 3 shows a
    ''' single section and 4 shows all of them.
    ''' </summary>
    Public Sub dg_show()
        Try
            ' A failed clear is ignored so that the rebuild still runs.
            Me.DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        ' t1_TextChanged blanks t7 just before calling here, so on that path the method returns
        ' right after clearing the grid.
        If Trim(t2.Text) = "" Or Trim(t7.Text) = "" Then
            Exit Sub
        End If
        ' The counter is shared by every section, so keys stay distinct across the grid; e.g. k4
        ' and k5 for the first two work rows, then k6 onward.
        Dim i As Integer = 4 'i for Datagridview Rows
        Dim dv_karkard As New DataTable
        ' Each procedure receives only the year from t3 and the month; rows for the value of t1
        ' are picked on the client through RowFilter.
        Dim da_karkard As New SqlClient.SqlDataAdapter("karkard_Ev_Etelaate_Mahane", con)
        da_karkard.SelectCommand.CommandType = CommandType.StoredProcedure
        da_karkard.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
        ' SelectedIndex is zero-based, so index 0 is sent as month "1".
        da_karkard.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)
        da_karkard.Fill(dv_karkard)
        ' Rows whose olaviat is 10 are left out of the work section.
        dv_karkard.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "' and olaviat<>'10'"
        If dv_karkard.DefaultView.Count > 0 And (c2.SelectedIndex = 0 Or c2.SelectedIndex = 4) Then
            ' set_mah runs before aval_mah, akhar_mah and count_mah are read below.
            set_mah()
            Dim dt_karkard As New DataTable
            ' Counts the calendar days of t1 between aval_mah and akhar_mah whose name_tatili
            ' differs from the given label.
            dt_karkard = objDbfunctions.FunQry("SELECT count(date_rooz) from p_tagvim_rooz where code_estekhdam = '" & Val(t1.Text) & "'  and date_rooz between  '" & aval_mah & "' and   '" & akhar_mah & "' and name_tatili<>N'هیچکدام'", DataType.DataTable)
            ' The two leading work rows repeat their figure in columns 3 and 4 and put 0 in the
            ' last column.
            Me.DataGridView1.Rows.Add("k" & i, "کارکرد", "روز", count_mah, count_mah, 0)  ' count_mah ta akhar mah
            i = i + 1
            If dt_karkard.Rows.Count > 0 Then ' tatilat
                Me.DataGridView1.Rows.Add("k" & i, "کارکرد", "تعطیلات _ روز", Val(dt_karkard.Rows(0).Item(0).ToString), Val(dt_karkard.Rows(0).Item(0).ToString), 0)
                i = i + 1
            Else
                Me.DataGridView1.Rows.Add("k" & i, "کارکرد", "تعطیلات _ روز", 0, 0, 0)
                i = i + 1
            End If


            For k As Integer = 0 To dv_karkard.DefaultView.Count - 1
                ' Column 13 is the unit type and column 9 is the item name. Each type expands into
                ' one row per unit, e.g. the day/hour/minute type adds three rows that share the
                ' name from column 9 and differ only in the suffix. A type matching no branch adds
                ' no row.
                Dim noe As String = Trim(dv_karkard.DefaultView.Item(k).Item(13).ToString)

                If noe = "روز" Then
                    Me.DataGridView1.Rows.Add("k" & i, "کارکرد", Trim(dv_karkard.DefaultView.Item(k).Item(9).ToString) & " _ " & "روز", 0, 0, Val(dv_karkard.DefaultView.Item(k).Item(0).ToString))
                    i = i + 1

                ElseIf noe = "روز/ساعت/دقیقه" Then


                    Me.DataGridView1.Rows.Add("k" & i, "کارکرد", Trim(dv_karkard.DefaultView.Item(k).Item(9).ToString) & " _ " & "روز", 0, 0, Val(dv_karkard.DefaultView.Item(k).Item(0).ToString))
                    i = i + 1
                    Me.DataGridView1.Rows.Add("k" & i, "کارکرد", Trim(dv_karkard.DefaultView.Item(k).Item(9).ToString) & " _ " & "ساعت", 0, 0, Val(dv_karkard.DefaultView.Item(k).Item(0).ToString))
                    i = i + 1
                    Me.DataGridView1.Rows.Add("k" & i, "کارکرد", Trim(dv_karkard.DefaultView.Item(k).Item(9).ToString) & " _ " & "دقیقه", 0, 0, Val(dv_karkard.DefaultView.Item(k).Item(0).ToString))
                    i = i + 1

                ElseIf noe = "ساعت / دقیقه" Then

                    Me.DataGridView1.Rows.Add("k" & i, "کارکرد", Trim(dv_karkard.DefaultView.Item(k).Item(9).ToString) & " _ " & "ساعت", 0, 0, Val(dv_karkard.DefaultView.Item(k).Item(0).ToString))
                    i = i + 1
                    Me.DataGridView1.Rows.Add("k" & i, "کارکرد", Trim(dv_karkard.DefaultView.Item(k).Item(9).ToString) & " _ " & "دقیقه", 0, 0, Val(dv_karkard.DefaultView.Item(k).Item(0).ToString))
                    i = i + 1

                ElseIf noe = "ساعت" Then

                    Me.DataGridView1.Rows.Add("k" & i, "کارکرد", Trim(dv_karkard.DefaultView.Item(k).Item(9).ToString) & " _ " & "ساعت", 0, 0, Val(dv_karkard.DefaultView.Item(k).Item(0).ToString))
                    i = i + 1

                ElseIf noe = "مورد" Then

                    Me.DataGridView1.Rows.Add("k" & i, "کارکرد", Trim(dv_karkard.DefaultView.Item(k).Item(9).ToString) & " _ " & "مورد", 0, 0, Val(dv_karkard.DefaultView.Item(k).Item(0).ToString))
                    i = i + 1
                End If
            Next


        End If
        '************************************mazaya
        Dim dv_mazaya As New DataTable
        ' The benefits section reuses the counter i where the work section left off, and takes the
        ' item name from column 11.
        Dim da_mazaya As New SqlClient.SqlDataAdapter("mazaya_motabar_Ev_Etelaate_Mahane", con)
        da_mazaya.SelectCommand.CommandType = CommandType.StoredProcedure
        da_mazaya.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
        da_mazaya.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)

        da_mazaya.Fill(dv_mazaya)
        ' Only rows whose noe_mazaya is the given input label are listed.
        dv_mazaya.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "' and   noe_mazaya = 'ورودی' "
        If dv_mazaya.DefaultView.Count > 0 And (c2.SelectedIndex = 1 Or c2.SelectedIndex = 4) Then
            For k As Integer = 0 To dv_mazaya.DefaultView.Count - 1
                Me.DataGridView1.Rows.Add("M" & i, "مزایا", Trim(dv_mazaya.DefaultView.Item(k).Item(11).ToString), 0, 0, Val(dv_mazaya.DefaultView.Item(k).Item(0).ToString))
                i = i + 1
            Next
        End If
        ' noe_pay_alalhasab is reset on every rebuild, whichever section is shown.
        noe_pay_alalhasab = False
        '**********************************kosorat
        Dim dv_kosorat As New DataTable
        Dim da_kosorat As New SqlClient.SqlDataAdapter("kosorat_motabar_Ev_Etelaate_Mahane", con)
        da_kosorat.SelectCommand.CommandType = CommandType.StoredProcedure
        da_kosorat.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
        da_kosorat.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)
        da_kosorat.Fill(dv_kosorat)
        dv_kosorat.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "' and noe_kosorat = 'ورودی' "
        If dv_kosorat.DefaultView.Count > 0 And (c2.SelectedIndex = 2 Or c2.SelectedIndex = 4) Then
            ' Both balance fields are reset only when the deduction section is built; otherwise
            ' they keep their previous values.
            magdar_alalhasab = 0
            magdar_pay_alalhasab = 0
            For x As Integer = 0 To dv_kosorat.DefaultView.Count - 1
                ' Declared inside the loop, so each deduction starts at 0 and only the named
                ' balance item gets a nonzero value.
                Dim magdar_kosorat As Long = 0
                ' mande alalhsab 
                If Trim(dv_kosorat.DefaultView.Item(x).Item(11).ToString) = "علی الحساب" Then
                    Dim dt_alalhsab As DataTable
                    ' The balance is the installments due through the selected month, minus the
                    ' amounts already entered through that month. "Through" means the same year
                    ' with month <= selected, or any earlier year. E.g. 500000 due and 300000
                    ' entered gives 200000.
                    dt_alalhsab = objDbfunctions.FunQry("select sum(mabalg_joze) from p_As_Pardakht_alalhasab where code_p='" & Replace(Trim(t6.Text), "'", "''") & "' and ((sal='" & Val(t3.Text) & "' and  mah <='" & (Val(c1.SelectedIndex + 1)).ToString & "')or sal<'" & Val(t3.Text) & "' )", DataType.DataTable)
                    If dt_alalhsab.Rows.Count > 0 Then

                        magdar_kosorat = Val(dt_alalhsab.Rows(0).Item(0).ToString)
                        magdar_alalhasab = Val(dt_alalhsab.Rows(0).Item(0).ToString)
                        '*********************************pardakht alalhasab
                        Dim dt_pardakht_alalhasab As DataTable
                        dt_pardakht_alalhasab = objDbfunctions.FunQry("select sum(magdar) from p_Ev_Etelaate_Mahane where name=N'علی الحساب' and code_p='" & Replace(Trim(t6.Text), "'", "''") & "'and ((sal_ejra='" & Val(t3.Text) & "' and  mah_ejra <='" & (Val(c1.SelectedIndex + 1)).ToString & "')or sal_ejra<'" & Val(t3.Text) & "' )", DataType.DataTable)
                        If dt_pardakht_alalhasab.Rows.Count > 0 Then
                            ' A NULL sum reads as "" and Val gives 0, so nothing is subtracted.
                            magdar_kosorat = magdar_kosorat - Val(dt_pardakht_alalhasab.Rows(0).Item(0).ToString)
                            magdar_alalhasab = magdar_alalhasab - Val(dt_pardakht_alalhasab.Rows(0).Item(0).ToString)
                        End If

                        ' Overpayment is clamped, e.g. 500000 due and 600000 entered gives
                        ' -100000, which becomes 0.
                        If magdar_kosorat < 0 Then
                            magdar_kosorat = 0
                            magdar_alalhasab = 0

                        End If

                    End If

                    ' With several matching rows, the last one's balance is what remains here.
                    magdar_pay_alalhasab = magdar_alalhasab

                End If

                Me.DataGridView1.Rows.Add("C" & i, "کسورات", Trim(dv_kosorat.DefaultView.Item(x).Item(11).ToString), magdar_kosorat, 0, Val(dv_kosorat.DefaultView.Item(x).Item(0).ToString))
                i = i + 1
            Next
        End If
        '********************************************************taahodat 
        Dim dv_taahodat As New DataTable
        Dim da_taahodat As New SqlClient.SqlDataAdapter("taahodat_Ev_Etelaate_Mahane", con)
        da_taahodat.SelectCommand.CommandType = CommandType.StoredProcedure
        da_taahodat.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
        da_taahodat.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)

        da_taahodat.Fill(dv_taahodat)
        dv_taahodat.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "'  and noe_taahodat = 'ورودی' "
        If dv_taahodat.DefaultView.Count > 0 And (c2.SelectedIndex = 3 Or c2.SelectedIndex = 4) Then
            For x As Integer = 0 To dv_taahodat.DefaultView.Count - 1
                Me.DataGridView1.Rows.Add("t" & i, "تعهدات", Trim(dv_taahodat.DefaultView.Item(x).Item(11).ToString), 0, 0, Val(dv_taahodat.DefaultView.Item(x).Item(0).ToString))
                i = i + 1
            Next
        End If

        ' Runs after all rows exist so that saved values replace the computed ones.
        Call load_data()
        Try
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        Try
            ' Receives the year, the one-based month as text, the numeric t1 and t6; any exception
            ' from it is ignored.
            G_Frm_M_gozaresh_Hogog_M0A.frm_lode_aval(Trim(t3.Text), (Val(c1.SelectedIndex) + 1).ToString, Val(t1.Text), Trim(t6.Text))
        Catch ex As Exception

        End Try

        ' set_sabt runs last, after the grid and its saved values are in place.
        set_sabt()
    End Sub
    ''' <summary>
    ''' Each row is matched to a saved record by t1, year, month, t6, the row key in column 0 and
    ''' the name in column 2. The first match's magdar and moavage go into columns 3 and 4. Because
    ''' the key holds the running counter, adding or removing a row shifts every later key and
    ''' changes which saved record it finds.
    ''' </summary>
    Sub load_data()

        '**************************
        If Me.DataGridView1.Rows.Count > 0 Then
            ' When the work section is shown, rows 0 and 1 are the day count and holiday rows,
            ' which never take saved values and stay as computed.
            Dim aval_radif As Integer = 0
            If "کارکرد".Equals(Me.DataGridView1.Rows(0).Cells(1).Value) Then aval_radif = 2
            For x As Integer = aval_radif To Me.DataGridView1.Rows.Count - 1
                Dim dt014 As DataTable = New DataTable
                ' Errors are swallowed per row, e.g. an empty key cell makes ToString throw and
                ' that row keeps its computed value.
                Try
                    dt014 = objDbfunctions.FunQry(" SELECT magdar,moavage from p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(t6.Text), "'", "''") & "' and noe  ='" & Replace(Trim(Me.DataGridView1.Rows(x).Cells(0).Value.ToString), "'", "''") & "' and  name=N'" & Replace(Trim(Me.DataGridView1.Rows(x).Cells(2).Value.ToString), "'", "''") & "'", DataType.DataTable)
                    If dt014.Rows.Count > 0 Then
                        Me.DataGridView1.Rows(x).Cells(3).Value = Val(dt014.Rows(0).Item(0).ToString)
                        Me.DataGridView1.Rows(x).Cells(4).Value = Val(dt014.Rows(0).Item(1).ToString)
                    End If
                Catch ex As Exception

                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns True without any check when t1 is not a nonzero number.
    ''' </summary>
    Private Function test_tagvim() As Boolean
        test_tagvim = True

        If (Val(Me.t1.Text) = 0) Then Exit Function
        ' Finds the p_sal_mali year whose shoro to payan range holds the first day of the selected
        ' month, written as t3/month/01. If none matches, code stays 0 for the next query.
        dt = objDbfunctions.FunQry("select code from p_sal_mali where shoro<='" & Replace(Trim(Me.t3.Text), "'", "''") & "/" & DateFunction.set_mah(Me.c1.SelectedIndex + 1).ToString & "/01' and payan>='" & Replace(Trim(Me.t3.Text), "'", "''") & "/" & DateFunction.set_mah(Me.c1.SelectedIndex + 1).ToString & "/01'", DataType.DataTable)
        Dim code As Integer = 0
        If dt.Rows.Count > 0 Then
            code = Val(dt.Rows(0).Item(0).ToString)
        End If

        ' The month passes only if a p_tagvim_datagrid row for that year, t1 and month has saat or
        ' dagige above '0'.
        dt = objDbfunctions.FunQry("select salmali from p_tagvim_datagrid where  salmali='" & code & "' and Code_estekhdam = '" & Val(Me.t1.Text) & "' and mah='" & Val(Me.c1.SelectedIndex + 1).ToString & "' and (saat> '0' or  dagige> '0' )   ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق تقویم کاری ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Clearing t1 raises t1_TextChanged again before this method returns; in that inner
            ' call Val is 0, so this check passes at once.
            Me.t1.Clear()
            test_tagvim = False
            Me.t1.Focus()
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Fires on every text change of t1, including each keystroke and the clear inside test_tagvim.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Dim dt0001 As New DataTable
        dt0001 = objDbfunctions.FunQry(" SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(t1.Text) & "'  ", DataType.DataTable)
        If dt0001.Rows.Count > 0 Then
            t2.Text = Trim(dt0001.Rows(0).Item(0).ToString)
            ' On a failed calendar check, t6 and t7 are not blanked here and this call does not
            ' rebuild the grid; the nested change event raised by clearing t1 has already run.
            If Not test_tagvim() Then
                Exit Sub
            End If
        Else
            t2.Clear()

        End If
        ' t6 and t7 are emptied before the rebuild, and dg_show exits early when t7 is blank.
        t7.Text = ""
        t6.Text = ""
        dg_show()
    End Sub

    Private Sub F_Frm_Ev_Etelaate_Mahane_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A disabled t1 is treated as unsaved data, so closing is refused.
        If t1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            e.Cancel = True
            Exit Sub
        End If
    End Sub
    Private Sub F_Frm_Ev_Etelaate_Mahane_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Each key is tested separately and marked handled before its action runs.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            delete()
        End If

        If e.KeyCode = Keys.F2 Then
            e.Handled = True
            reset()
        End If

        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If

        If e.KeyCode = Keys.F4 Then
            e.Handled = True
            sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            e.Handled = True
            edite()

        End If

    End Sub

End Class
