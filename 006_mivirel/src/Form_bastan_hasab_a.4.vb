' Posts, reverses and prints two documents for the current fiscal year (codesalmali), one per tab.
' TabItem1 works with the sanad1 document marked noe 1, whose number is in TextBox10, and TabItem2
' works with the one marked noe 2, whose number is in TextBox11. The toolbar buttons route to
' sabt_k, b_sabt_k and print_k, and each of these branches on the selected tab's name. A nonzero
' number in TextBox10 or TextBox11 is the shared state meaning "already posted": it locks the
' matching date box and gates posting, reversal, printing and opening the document. The noe 2
' document must be reversed before the noe 1 document can be, and entering TabItem2 can send the
' user back to TabItem1.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_bastan_hasab_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl

    ''' <summary>
    ''' Gate for TabControl1_SelectedTabChanged: tab switches are ignored unless m equals 1, so the
    ''' grids are not loaded while it holds another value.
    ''' </summary>
    Public m As Integer

    ''' <summary>
    ''' Regroups the amount with thousands separators as the user types, e.g. "1234567" becomes
    ''' "1,234,567", and "1,234,5678" is stripped to 12345678 and becomes "12,345,678". Setting Text
    ''' raises TextChanged again, but that pass yields the same string, so it settles.
    ''' </summary>
    Private Sub sum_bas1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sum_bas1.TextChanged
        sum_bas1.Text = Format((Val(Replace(sum_bas1.Text, ",", ""))), "###,###,###,###,###,###")
        ' Reformatting resets the caret, so it is moved to the end to let typing continue after
        ' the last digit.
        sum_bas1.SelectionStart = Len(sum_bas1.Text)
    End Sub

    ''' <summary>
    ''' Same thousands-separator formatting as sum_bas1, applied to sum_bad2.
    ''' </summary>
    Private Sub sum_bad2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sum_bad2.TextChanged
        sum_bad2.Text = Format((Val(Replace(sum_bad2.Text, ",", ""))), "###,###,###,###,###,###")
        sum_bad2.SelectionStart = Len(sum_bad2.Text)
    End Sub

    ''' <summary>
    ''' Same thousands-separator formatting as sum_bas1, applied to sum_bas2.
    ''' </summary>
    Private Sub sum_bas2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sum_bas2.TextChanged
        sum_bas2.Text = Format((Val(Replace(sum_bas2.Text, ",", ""))), "###,###,###,###,###,###")
        sum_bas2.SelectionStart = Len(sum_bas2.Text)
    End Sub

    ''' <summary>
    ''' Enter leaves the date box and puts focus on ToolStripButton3 in the navigator. It only
    ''' selects the button and does not click it.
    ''' </summary>
    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the date in the fixed form year/month/day by removing slashes and reinserting them,
    ''' e.g. typed digits 12345678 become "1234/56/78". The later date range checks compare these
    ''' strings as text, so they rely on this fixed-width layout.
    ''' </summary>
    Private Sub TextBox12_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox12.TextChanged
        TextBox12.Text = Format((Val(Replace(TextBox12.Text, "/", ""))), "####/##/##")
        TextBox12.SelectionStart = Len(TextBox12.Text)

    End Sub

    ''' <summary>
    ''' Once TextBox10 holds a posted document number, the TabItem1 date can no longer be edited.
    ''' Clearing the number (as b_sabt_k does) re-enables it.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox10.TextChanged
        If Val(TextBox10.Text) = 0 Then
            TextBox12.Enabled = True
        Else
            TextBox12.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-to-toolbar behaviour as TextBox12, for the TabItem2 date box.
    ''' </summary>
    Private Sub TextBox13_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox13.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    ''' <summary>
    ''' Same year/month/day formatting as TextBox12, applied to the TabItem2 date.
    ''' </summary>
    Private Sub TextBox13_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox13.TextChanged
        TextBox13.Text = Format((Val(Replace(TextBox13.Text, "/", ""))), "####/##/##")
        TextBox13.SelectionStart = Len(TextBox13.Text)
    End Sub

    ''' <summary>
    ''' Locks the TabItem2 date box while TextBox11 holds a posted document number.
    ''' </summary>
    Private Sub TextBox11_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox11.TextChanged
        If Val(TextBox11.Text) = 0 Then
            TextBox13.Enabled = True
        Else
            TextBox13.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Before anything else, deletes this year's sanad1 headers that have no sanad2 lines, so
    ''' leftover empty documents do not trip the checks that follow.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        objDbfunctions.FunQry(" delete from  sanad1 where   code_s not in (select code_s from sanad2 where  salmali='" & codesalmali & "') and salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Dim dtable As New DataTable
            ' Any sanad1 row of this year with sabt other than 1 blocks the noe 1 step and shows
            ' an error.
            dtable = objDbfunctions.FunQry(" select code_s from sanad1 where salmali=" & codesalmali & " and sabt <>1 ", ClsFunction.DataType.DataTable)
            If dtable.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "از اسناد ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                ' Only when no noe 1 document is posted yet does it open SplashScreen1 with noe
                ' set to 1. The dialog is disposed after it closes, so each click gets a fresh
                ' instance.
                If Val(TextBox10.Text) = 0 Then
                    SplashScreen1.noe = 1
                    SplashScreen1.ShowDialog()
                    SplashScreen1.Dispose()
                Else
                    Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            ' On TabItem2 it calls bar1 only while no noe 2 document number is shown; otherwise it
            ' reports that the form is already posted.
            If Val(TextBox11.Text) = 0 Then
                bar1()
            Else
                Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates and then posts the current tab's document. For TabItem1 the checks run in order:
    ''' the grid has rows, no document of the year is unposted, no noe 1 document exists, the date
    ''' parses, the date lies within the fiscal year, and the date is not earlier than the latest
    ''' sanad1 date. Only then does it call sabt2. TabItem2 runs the same chain with a noe 2 check
    ''' in place of the first two document checks, then calls sabt3. The first failure shows a
    ''' message and stops.
    ''' </summary>
    Private Sub sabt_k()
        If TabControl1.SelectedTab.Name = "TabItem1" Then

            If DataGridView1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim dtable As New DataTable
            dtable = objDbfunctions.FunQry(" select code_s from sanad1 where salmali=" & codesalmali & " and sabt <>1 ", ClsFunction.DataType.DataTable)
            If dtable.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "از اسناد ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            dtable = objDbfunctions.FunQry(" select code_s from sanad1 where salmali=" & codesalmali & " and noe =1 ", ClsFunction.DataType.DataTable)
            If dtable.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حسابهای موقت بسته شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            'تعدیل سال مالی
            Dim da_sal As New SqlDataAdapter
            Dim ds_sal As New DataSet
            da_sal.SelectCommand = New SqlCommand
            da_sal.SelectCommand.Connection = Form_voroda.con
            da_sal.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
            ' The fiscal year row is looked up by the part of namesalmali from character 11
            ' onward, with trailing spaces removed. The first ten characters are not part of the
            ' name.
            da_sal.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
            da_sal.SelectCommand.CommandType = CommandType.Text
            ' The code that follows reads Rows(0), columns 2 and 3, as the year's start and end
            ' dates, so this query must return at least one row.
            da_sal.Fill(ds_sal, "sal_mali1")

            'تعدیل تاریخ 
            If Not IsDate(ShamsiToMiladi(Trim(TextBox12.Text))) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim tafdc1, tafdc2 As Integer
            Try
                ' Day differences to the year's start and end. Any conversion failure is
                ' swallowed, and neither value is read later in this method.
                tafdc1 = DateDiff("d", ShamsiToMiladi(Trim(TextBox12.Text)), ShamsiToMiladi(Trim(ds_sal.Tables("sal_mali1").Rows(0).Item(2).ToString)))
                tafdc2 = DateDiff("d", ShamsiToMiladi(Trim(TextBox12.Text)), ShamsiToMiladi(Trim(ds_sal.Tables("sal_mali1").Rows(0).Item(3).ToString)))
            Catch ex As Exception
            End Try
            ' The range test compares the trimmed strings, not dates, so it works only when both
            ' sides share the same zero-padded year/month/day layout. For example, "1234/05/06"
            ' lies between "1234/01/01" and "1234/12/29".
            If Trim(TextBox12.Text) >= Trim(ds_sal.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(TextBox12.Text) <= Trim(ds_sal.Tables("sal_mali1").Rows(0).Item(3).ToString) Then
                ' MAX returns a single row even when the year has no documents. In that case the
                ' value is DBNull, ToString gives "", and "" is never greater than the typed date,
                ' so posting proceeds.
                dtab4 = objDbfunctions.FunQry("select  max(date) from  sanad1 where    salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                If dtab4.Rows.Count > 0 Then
                    Dim max1 As String = Trim(dtab4.Rows(0).Item(0).ToString)
                    ' A date earlier than the newest existing document is rejected, which keeps
                    ' this document last in date order.
                    If max1 > Trim(TextBox12.Text) Then
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از اسناد  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else
                        sabt2()
                    End If
                Else
                    sabt2()
                End If
            Else
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If DataGridView2.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim dtable As New DataTable
            ' For TabItem2 the only document check is that no noe 2 document exists for the year.
            ' Unposted documents are not checked here, unlike TabItem1.
            dtable = objDbfunctions.FunQry(" select code_s from sanad1 where salmali=" & codesalmali & " and noe =2 ", ClsFunction.DataType.DataTable)
            If dtable.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "سند اختتامیه ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            'تعدیل سال مالی
            Dim da_sal As New SqlDataAdapter
            Dim ds_sal As New DataSet
            da_sal.SelectCommand = New SqlCommand
            da_sal.SelectCommand.Connection = Form_voroda.con
            da_sal.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
            da_sal.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
            da_sal.SelectCommand.CommandType = CommandType.Text
            da_sal.Fill(ds_sal, "sal_mali1")

            'تعدیل تاریخ 
            If Not IsDate(ShamsiToMiladi(Trim(TextBox13.Text))) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim tafdc1, tafdc2 As Integer
            Try
                ' Same unused day-difference computation as TabItem1, using the TabItem2 date.
                tafdc1 = DateDiff("d", ShamsiToMiladi(Trim(TextBox13.Text)), ShamsiToMiladi(Trim(ds_sal.Tables("sal_mali1").Rows(0).Item(2).ToString)))
                tafdc2 = DateDiff("d", ShamsiToMiladi(Trim(TextBox13.Text)), ShamsiToMiladi(Trim(ds_sal.Tables("sal_mali1").Rows(0).Item(3).ToString)))
            Catch ex As Exception
            End Try
            ' Same text-based range and latest-date checks as TabItem1, applied to TextBox13
            ' before calling sabt3.
            If Trim(TextBox13.Text) >= Trim(ds_sal.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(TextBox13.Text) <= Trim(ds_sal.Tables("sal_mali1").Rows(0).Item(3).ToString) Then
                dtab4 = objDbfunctions.FunQry("select  max(date) from  sanad1 where    salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                If dtab4.Rows.Count > 0 Then
                    If Trim(dtab4.Rows(0).Item(0).ToString) > Trim(TextBox13.Text) Then
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از اسناد  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else
                        sabt3()
                    End If
                Else
                    sabt3()
                End If
            Else
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
    End Sub


    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_k()
    End Sub

    ''' <summary>
    ''' Reverses the posted document of the current tab after a Yes/No confirmation, deleting its
    ''' sanad1 header and its sanad2 lines for this year. The noe 1 document cannot be reversed
    ''' while a noe 2 number is shown in TextBox11, so reversal runs in the opposite order to
    ''' posting.
    ''' </summary>
    Private Sub b_sabt_k()
        If TabControl1.SelectedTab.Name = "TabItem1" Then

            If Val(TextBox11.Text) > 0 Then
                Pmsgbox.ShowMessage(1, "سند اختتامیه ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Val(TextBox10.Text) > 0 Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق برگشت ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                    objDbfunctions.FunQry(" delete from sanad1 where code_s=" & Val(TextBox10.Text) & " and salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" delete from sanad2 where code_s=" & Val(TextBox10.Text) & " and salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
                    ' Clearing the number marks the form as unposted and, through
                    ' TextBox10_TextChanged, re-enables the date box.
                    TextBox10.Text = ""
                    ' After the noe 1 document is reversed, sabt_gati is reset to false on every
                    ' sanad1 row of the year.
                    objDbfunctions.FunQry("update     sanad1 set sabt_gati='false'  where  salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then

            If Val(TextBox11.Text) > 0 Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق برگشت ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                    objDbfunctions.FunQry(" delete from sanad1 where code_s=" & Val(TextBox11.Text) & " and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" delete from sanad2 where code_s=" & Val(TextBox11.Text) & " and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                    TextBox11.Text = ""
                    Dim dtable As New DataTable
                    ' After the noe 2 document is reversed, sabt_gati is reset only if no noe 1
                    ' document remains. While the noe 1 document still stands, the flags are left
                    ' as they are.
                    dtable = objDbfunctions.FunQry(" select code_s from sanad1 where salmali=" & codesalmali & " and noe =1 ", ClsFunction.DataType.DataTable)
                    If dtable.Rows.Count < 1 Then
                        objDbfunctions.FunQry("update     sanad1 set sabt_gati='false'  where  salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
                    End If
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        b_sabt_k()
    End Sub

    ''' <summary>
    ''' Prints the posted document of the current tab. It uses report basatan_hasab_m, filtered to
    ''' noe '1', for TabItem1 and basatan_hasab_d, filtered to noe '2', for TabItem2, both
    ''' restricted to this year's yaft_sanad_kol rows. A document that is not posted only produces
    ''' an error.
    ''' </summary>
    Private Sub print_k()
        If TabControl1.SelectedTab.Name = "TabItem1" Then

            If Val(TextBox10.Text) > 0 Then
                Dim gozaresh_hesab As New basatan_hasab_m
                ' Applies rep_set.seting to the report before the selection formula is set. All
                ' four extra arguments are empty strings.
                rep_set.seting(gozaresh_hesab, "", "", "", "")
                gozaresh_hesab.RecordSelectionFormula = "{yaft_sanad_kol.salmali}=" & codesalmali & " and {yaft_sanad_kol.noe}='1' "

                Form_gozaresh.CrystalReportViewer1.ReportSource = gozaresh_hesab
                Form_gozaresh.ShowDialog()
                ' The report is detached from the shared Form_gozaresh viewer before being closed
                ' and disposed, so the viewer is not left holding a disposed report for the next
                ' caller.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                gozaresh_hesab.Close()
                gozaresh_hesab.Dispose()
            Else
                Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If Val(TextBox11.Text) > 0 Then
                Dim gozaresh_hesab As New basatan_hasab_d
                rep_set.seting(gozaresh_hesab, "", "", "", "")
                gozaresh_hesab.RecordSelectionFormula = "{yaft_sanad_kol.salmali}=" & codesalmali & " and {yaft_sanad_kol.noe}='2' "

                Form_gozaresh.CrystalReportViewer1.ReportSource = gozaresh_hesab
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                gozaresh_hesab.Close()
                gozaresh_hesab.Dispose()
            Else
                Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print_k()
    End Sub

    ''' <summary>
    ''' Opens Form_sanada with the noe 1 document number preselected, but only when one is posted.
    ''' If that form is already visible nothing happens, because ShowDialog cannot be called on a
    ''' form that is already shown.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If Val(TextBox10.Text) > 0 Then
            If Form_sanada.Visible Then
            Else
                Form_sanada.TextBox1.Clear()
                Form_sanada.TextBox1.Text = TextBox10.Text
                Form_sanada.TextBox1.SelectAll()
                Form_sanada.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as ButtonX3, but opens the noe 2 document from TextBox11.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If Val(TextBox11.Text) > 0 Then
            If Form_sanada.Visible Then
            Else
                Form_sanada.TextBox1.Clear()
                Form_sanada.TextBox1.Text = TextBox11.Text
                Form_sanada.TextBox1.SelectAll()
                Form_sanada.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the grid for the newly selected tab and focuses its date box, but only when m is 1.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        If m <> 1 Then Exit Sub
        If TabControl1.SelectedTab.Name = "TabItem1" Then

            setgrid1()
            TextBox12.Focus()
        Else

            ' Checks whether this year already has rows of noe 1 or 2 in yaft_sanad_kol. If it has
            ' none, SplashScreen1 is run with noe 1 before TabItem2 can be used.
            dtab = objDbfunctions.FunQry("select  * from  yaft_sanad_kol where  (noe='1' or noe='2')   AND salmali='" & codesalmali & "' order by r", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count < 1 Then
                SplashScreen1.noe = 1
                SplashScreen1.ShowDialog()
                SplashScreen1.Dispose()
                ' If sum_bad1 is still nonzero after the splash dialog closes, the user is sent
                ' back to TabItem1 with an error. Otherwise the TabItem2 grid is loaded.
                If Val(sum_bad1.Text) <> 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا ابتدا حسابهای موقت را ببندید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TabControl1.SelectedTab = TabItem1
                    setgrid1()
                    TextBox12.Focus()
                Else
                    setgrid2()
                    TextBox13.Focus()
                End If
            Else
                setgrid2()
                TextBox13.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the form without any further checks.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

End Class
