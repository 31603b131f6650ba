''' <summary>
''' Reads attendance punches from a networked device through zkemkeeper, keeps those whose converted
''' date falls between t1 and t2, and pairs each employee's same-day punches into worked minutes.
''' The Load handler fills t1 and t2 from the month and year chosen on F_Frm_Ev_Etelaate_Mahane2, so
''' the range is set before the button is pressed. The button shows the raw punches in DataGridView2
''' and the per-employee totals in DataGridView1. It then writes each total into the matching row of
''' F_Frm_Ev_Etelaate_Mahane2.DataGridView1 and calls sabt2 on that form. Either grid can be sent to
''' Excel.
''' </summary>
Public Class F_Frm_Ev_Etelaate_MahaneKarkard

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click

        Dim zk As zkemkeeper.CZKEM = Nothing
        Try

            Dim vip As String = ""
            Dim vport As String = ""
            vip = ""
            vport = ""

            ' The Finally block disconnects zk even when the method leaves through Exit Sub after
            ' a failed connect, because Exit Sub inside Try still runs Finally.
            zk = New zkemkeeper.CZKEMClass
            vip = "203.0.113.10"

            vport = "4370"
            Dim bIsConnected As Boolean = zk.Connect_Net(vip, Val(vport))

            If bIsConnected = True Then
            Else
                MessageBox.Show("ارتباط با دستگاه برقرار نمی باشد")
                Exit Sub
            End If


            Dim sdwEnrollNumber As String = ""
            Dim idwVerifyMode As Integer = 0
            Dim idwInOutMode As Integer = 0
            Dim idwYear As Integer = 0
            Dim idwMonth As Integer = 0
            Dim idwDay As Integer = 0
            Dim idwHour As Integer = 0
            Dim idwMinute As Integer = 0
            Dim idwSecond As Integer = 0
            Dim idwWorkCode As Integer = 0

            ' ReadAllGLogData must run before the loop below. SSR_GetGeneralLogData then returns
            ' one record per call through its ByRef arguments and returns False once no records
            ' remain.
            zk.ReadAllGLogData(1)

            Dim dtablemon As New DataTable
            ' IndRegID is added without a type, so it holds text. Later sorts on it order the
            ' values as strings, but equal IDs still end up next to each other.
            dtablemon.Columns.Add("IndRegID")
            dtablemon.Columns.Add("DateTimeRecord", GetType(DateTime))
            dtablemon.Columns.Add("DateTimeRecordA")

            Dim strdatetime As String
            While (zk.SSR_GetGeneralLogData(1, sdwEnrollNumber, idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkCode))

                Dim valueDate As New DateTime(idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond)
                strdatetime = valueDate.ToString

                ' Integer.Parse throws on a non-numeric enroll number. The Catch block then shows
                ' the message and no rows are produced. The third column stores the output of
                ' MiladiToShamsi.tabdil for the punch's date.
                dtablemon.Rows.Add(Integer.Parse(sdwEnrollNumber), strdatetime, MiladiToShamsi.tabdil(CDate(strdatetime).Year, CDate(strdatetime).Month, CDate(strdatetime).Day))
            End While


            Dim dtfilter As DataView
            dtfilter = New DataView
            dtfilter = dtablemon.DefaultView
            ' This is a text comparison on DateTimeRecordA. It only selects the right rows if
            ' tabdil returns the same zero-padded year/month/day layout that Load writes into t1
            ' and t2.
            dtablemon.DefaultView.RowFilter = " DateTimeRecordA>='" & t1.Text & "' and  DateTimeRecordA<='" & t2.Text & "'   "
            ' The pairing loop relies on each employee's punches being consecutive and in time
            ' order. The time column is typed, so this sort compares times.
            dtablemon.DefaultView.Sort = "IndRegID ASC, DateTimeRecord ASC"
            Me.DataGridView2.AutoGenerateColumns = True
            Me.DataGridView2.DataSource = dtablemon.DefaultView

            Dim dtable As New DataTable
            dtable.Columns.Add("IndRegID")
            dtable.Columns.Add("DateTimeRecord")
            dtable.Columns.Add("DateRoz")

            ' st holds the converted date of an open punch that has no partner yet, and ind holds
            ' the current employee. For example, employee 5 punches at 08:00 and again at 15:20 on
            ' one day. The first punch sets st. The second has the same ind and st, so it adds 440
            ' minutes to dur and clears st.
            If dtablemon.DefaultView.Count > 0 Then
                Dim dur As Double = 0
                Dim ind As String = ""
                Dim st As String = ""

                For k As Integer = 0 To dtablemon.DefaultView.Count - 1

                    ' This is the last row, and it closes an open pair. The pair is added and the
                    ' employee's total is written here, so the Else branch cannot write the same
                    ' total a second time.
                    If k = dtablemon.DefaultView.Count - 1 And Not st = "" And ind = dtablemon.DefaultView.Item(k).Item(0).ToString.Trim And st = dtablemon.DefaultView.Item(k).Item(2).ToString.Trim Then
                        ' DateDiff(current, previous) gives previous minus current. That is
                        ' negative after the ascending time sort, and Math.Abs turns it positive.
                        dur = dur + Math.Abs(DateDiff(DateInterval.Minute, CDate(dtablemon.DefaultView.Item(k).Item(1).ToString.Trim), CDate(dtablemon.DefaultView.Item(k - 1).Item(1).ToString.Trim)))
                        dtable.Rows.Add(ind, dur, dur / 440)
                        dur = 0
                        st = ""
                    Else

                        ' When the employee changes, the previous employee's total is written and
                        ' dur and st are reset. An open punch left without a partner adds nothing.
                        If Not ind = dtablemon.DefaultView.Item(k).Item(0).ToString.Trim Then
                            If Not ind = "" Then
                                dtable.Rows.Add(ind, dur, dur / 440)
                                dur = 0
                                st = ""
                            End If
                            ind = dtablemon.DefaultView.Item(k).Item(0).ToString.Trim
                        End If

                        If Not st = "" And ind = dtablemon.DefaultView.Item(k).Item(0).ToString.Trim And st = dtablemon.DefaultView.Item(k).Item(2).ToString.Trim Then
                            dur = dur + Math.Abs(DateDiff(DateInterval.Minute, CDate(dtablemon.DefaultView.Item(k).Item(1).ToString.Trim), CDate(dtablemon.DefaultView.Item(k - 1).Item(1).ToString.Trim)))
                            st = ""
                        Else
                            ' A punch on a different day from the open one replaces it, so the
                            ' earlier punch is dropped unpaired.
                            st = dtablemon.DefaultView.Item(k).Item(2).ToString.Trim
                        End If

                        If k = dtablemon.DefaultView.Count - 1 Then
                            ' The DateRoz column is minutes divided by 440. For example, 880
                            ' minutes becomes 2.
                            dtable.Rows.Add(ind, dur, dur / 440)
                        End If

                    End If

                Next

            End If

            Dim dview As DataView
            dview = New DataView
            dview = dtable.DefaultView

            dview.Sort = "IndRegID ASC"

            ' ToTable copies the rows in sorted order. Index ik, which is later passed to sabt2,
            ' therefore follows IndRegID order.
            dtable = dview.ToTable
            Me.DataGridView1.AutoGenerateColumns = True
            Me.DataGridView1.DataSource = dtable

            If dtable.Rows.Count > 0 Then
                For ik As Integer = 0 To dtable.Rows.Count - 1

                    For jk As Integer = 1 To F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows.Count - 1

                        ' Both sides go through Val, so the text ID is compared with the row's Tag
                        ' as numbers.
                        If Val(dtable.Rows(ik).Item(0).ToString) = Val(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(jk).Cells(1).Tag.ToString) Then

                            F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(jk).Cells(14).Value = Math.Round(Val(dtable.Rows(ik).Item(2).ToString))

                            Dim jam As Double = 0

                            ' jam is cell 12 minus the sum of cells 14 and 13. For example, with
                            ' 22, 23 and 2 the result is −3. In that case cell 14 is capped at 22
                            ' − 2 = 20, and the column with the matching header gets Round(3 ×
                            ' 7.33) = 22.
                            jam = Val(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(jk).Cells(12).Value.ToString) - (Val(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(jk).Cells(14).Value.ToString) + Val(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(jk).Cells(13).Value.ToString))

                            If jam < 0 Then

                                F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(jk).Cells(14).Value = Val(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(jk).Cells(12).Value.ToString) - Val(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(jk).Cells(13).Value.ToString)

                                For ki As Integer = 0 To F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns.Count - 1
                                    If F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(ki).HeaderText = "اضافه کاری _ ساعت" Then F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(jk).Cells(ki).Value = Math.Round(Math.Abs(jam) * 7.33)
                                Next

                            End If

                            F_Frm_Ev_Etelaate_Mahane2.sabt2(ik, jk)

                        End If

                    Next

                Next
                MessageBox.Show("ثبت انجام شد")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If zk IsNot Nothing Then zk.Disconnect()
        End Try

    End Sub

    Private Sub F_Frm_Ev_Etelaate_MahaneKarkard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The month is SelectedIndex + 1 and is zero-padded below 10. The last day is 31 for
        ' months 1–6, 30 for months 7–11 and 29 for month 12. For example, year text Y with
        ' SelectedIndex 2 gives Y/03/01 to Y/03/31.
        If F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1 < 7 Then
            t1.Text = Trim(F_Frm_Ev_Etelaate_Mahane2.t3.Text) & "/0" & Trim(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1).ToString & "/01"
            t2.Text = Trim(F_Frm_Ev_Etelaate_Mahane2.t3.Text) & "/0" & Trim(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1).ToString & "/31"
        End If
        If F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1 > 6 And F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1 < 10 Then
            t1.Text = Trim(F_Frm_Ev_Etelaate_Mahane2.t3.Text) & "/0" & Trim(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1).ToString & "/01"
            t2.Text = Trim(F_Frm_Ev_Etelaate_Mahane2.t3.Text) & "/0" & Trim(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1).ToString & "/30"
        End If
        If F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1 > 9 And F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1 < 12 Then
            t1.Text = Trim(F_Frm_Ev_Etelaate_Mahane2.t3.Text) & "/" & Trim(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1).ToString & "/01"
            t2.Text = Trim(F_Frm_Ev_Etelaate_Mahane2.t3.Text) & "/" & Trim(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1).ToString & "/30"
        End If

        If F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1 = 12 Then
            t1.Text = Trim(F_Frm_Ev_Etelaate_Mahane2.t3.Text) & "/" & Trim(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1).ToString & "/01"
            t2.Text = Trim(F_Frm_Ev_Etelaate_Mahane2.t3.Text) & "/" & Trim(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1).ToString & "/29"
        End If

        ' Both grids are cleared so that results from an earlier run do not show until the button
        ' is pressed again.
        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView2.DataSource = Nothing

    End Sub

    Private Sub ارسالبهاکسلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ارسالبهاکسلToolStripMenuItem.Click
        ' Exports the raw punch grid. The handler below exports the per-employee totals grid.
        ClsFunction.ExportToExcelKoli(Me.DataGridView2, "")
    End Sub

    Private Sub ارسالبهاکسلToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ارسالبهاکسلToolStripMenuItem1.Click
        ClsFunction.ExportToExcelKoli(Me.DataGridView1, "")
    End Sub

End Class
