' Prints a purchase request as a Crystal report, handles the date and navigation text boxes, opens
' the attachments dialog and picks the paying account for the header. TextBox10 holds the saved
' record's id, and both printing and attachments refuse to run until it shows a saved value.
' Printing copies the item grid into a DataTable, looks up three signers valid on the date in t2,
' and passes them with t1 and th as report parameters. The date boxes reformat themselves on every
' change, so their text stays in a slash-separated, fixed-width form.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_DarkhastKharid1
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Val gives 0 for empty or non-numeric text, so an empty box, "-1" and 0 all stop here;
        ' printing needs an id of 1 or more.
        If Val(TextBox10.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "برگه شماره " & t1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Column names and types must match the report's fields; MahalMasraf is always sent empty.
        Dim tbl As DataTable
        tbl = New DataTable
        tbl.Columns.Add("Sharh", GetType(String))
        tbl.Columns.Add("Tadad", GetType(Decimal))
        tbl.Columns.Add("MahalMasraf", GetType(String))
        tbl.Columns.Add("Vahed", GetType(String))

        If DataGridView1.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Grid cell 2 becomes Sharh, cell 4 becomes Tadad and cell 10 becomes Vahed; Val
                ' turns "12.5" into 12.5 and non-numeric text into 0.
                tbl.Rows.Add(DataGridView1.Rows(i).Cells(2).Value.ToString.Trim, Val(DataGridView1.Rows(i).Cells(4).Value.ToString.Trim), "", DataGridView1.Rows(i).Cells(10).Value.ToString.Trim)

            Next
        End If

        ' The branches differ only in the report class, SoratMasrafZenvalia or SoratMasraf, so a
        ' parameter change must be made in both.
        If Fensaro.set_data.name_shercat = "شهرداری alvira" Then
            Dim objreport As New SoratMasrafZenvalia
            objreport.SetDataSource(tbl)
            Dim sem1, sem2, sem3, name1, name2, name3, mdir As String
            sem1 = ""
            sem2 = ""
            sem3 = ""
            name1 = ""
            name2 = ""
            name3 = ""

            mdir = ""
            objreport.SetParameterValue("TadadAshar", modPublic.TadadAshar)
            objreport.SetParameterValue("TadadMablagVahed", modPublic.TadadMablagVahed)
            Dim tarikh As String
            ' An apostrophe in t2 is doubled so the text stays inside the quoted SQL literal
            ' below.
            tarikh = Replace(Me.t2.Text, "'", "''")
            ' tbl was already bound to the report, so reusing the variable here does not change
            ' the report's data. A signer of this role matches when the date falls between date_as
            ' and date_ta. These are string comparisons, so they hold only when both sides share
            ' one fixed-width format. Only the first row is read, and with no row the title and
            ' name stay empty.
            tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                sem1 = Trim(tbl.Rows(0).Item(0).ToString)
                name1 = Trim(tbl.Rows(0).Item(1).ToString)
            End If
            tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'تدارکات'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                sem2 = Trim(tbl.Rows(0).Item(0).ToString)
                name2 = Trim(tbl.Rows(0).Item(1).ToString)
            End If
            tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                sem3 = Trim(tbl.Rows(0).Item(0).ToString)
                name3 = Trim(tbl.Rows(0).Item(1).ToString)
            End If
            ' name4 gets the same t1 text that is later passed as "sh".
            mdir = t1.Text

            objreport.SetParameterValue("samat1", sem1)
            objreport.SetParameterValue("name1", name1)
            objreport.SetParameterValue("samat2", sem2)
            objreport.SetParameterValue("name2", name2)
            objreport.SetParameterValue("samat3", sem3)
            objreport.SetParameterValue("name3", name3)
            objreport.SetParameterValue("name4", mdir)
            objreport.SetParameterValue("name_shahrdari", modPublic.nameshekat)
            objreport.SetParameterValue("shobe", "")
            objreport.SetParameterValue("Mahal", "")

            objreport.SetParameterValue("sh", t1.Text)
            objreport.SetParameterValue("Date", th.Text)
            ' ShowDialog blocks until the viewer closes, so the handler ends only after the report
            ' is dismissed.
            Form_gozaresh.CrystalReportViewer1.ReportSource = objreport
            Form_gozaresh.ShowDialog()

        Else
            Dim objreport As New SoratMasraf
            objreport.SetDataSource(tbl)
            Dim name1, name2, name3, sem1, sem2, sem3, mdir As String
            sem1 = ""
            sem2 = ""
            sem3 = ""
            name1 = ""
            name2 = ""
            name3 = ""
            mdir = ""
            objreport.SetParameterValue("TadadAshar", modPublic.TadadAshar)
            objreport.SetParameterValue("TadadMablagVahed", modPublic.TadadMablagVahed)
            Dim tarikh As String

            tarikh = Replace(Me.t2.Text, "'", "''")
            ' This is the same three-role signer lookup as the first branch, done in the same
            ' order; any change must be mirrored there.
            tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                sem1 = Trim(tbl.Rows(0).Item(0).ToString)
                name1 = Trim(tbl.Rows(0).Item(1).ToString)
            End If
            tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'تدارکات'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                sem2 = Trim(tbl.Rows(0).Item(0).ToString)
                name2 = Trim(tbl.Rows(0).Item(1).ToString)
            End If
            tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                sem3 = Trim(tbl.Rows(0).Item(0).ToString)
                name3 = Trim(tbl.Rows(0).Item(1).ToString)
            End If
            mdir = t1.Text

            objreport.SetParameterValue("samat1", sem1)
            objreport.SetParameterValue("name1", name1)
            objreport.SetParameterValue("samat2", sem2)
            objreport.SetParameterValue("name2", name2)
            objreport.SetParameterValue("samat3", sem3)
            objreport.SetParameterValue("name3", name3)
            objreport.SetParameterValue("name4", mdir)
            objreport.SetParameterValue("name_shahrdari", modPublic.nameshekat)
            objreport.SetParameterValue("shobe", "")
            objreport.SetParameterValue("Mahal", "")

            objreport.SetParameterValue("sh", t1.Text)
            objreport.SetParameterValue("Date", th.Text)
            Form_gozaresh.CrystalReportViewer1.ReportSource = objreport
            Form_gozaresh.ShowDialog()
        End If

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub TextBox2_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Slashes are stripped, and Val and the "####/##/##" mask rebuild the text, so typing
        ' 12345678 shows 1234/56/78. Setting Text fires this handler again, but the second pass
        ' yields the same text, so the loop stops. The caret is moved to the end because assigning
        ' Text puts it back at the start.
        Me.TextBox2.Text = Format(Val(Replace(Me.TextBox2.Text, "/", "")), "####/##/##")
        Me.TextBox2.SelectionStart = Len(Me.TextBox2.Text)

    End Sub

    Private Sub TextBox1_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter in TextBox1 moves to TextBox2, and TextBox2's own handler moves on to t3. Together
        ' these make a keyboard path through the header fields.
        If e.KeyCode = Keys.Enter Then
            Me.TextBox2.Focus()
        End If

    End Sub


    Private Sub TextBox2_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Up steps back to TextBox1, the reverse of TextBox1's Enter.
        If e.KeyCode = Keys.Up Then Me.TextBox1.Focus()
        If e.KeyCode = Keys.Enter Then
            Me.t3.Focus()
        End If
    End Sub


    Private Sub TextBox2h_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then Me.TextBox2.Focus()
        If e.KeyCode = Keys.Enter Then
            Me.t3.Focus()
        End If
    End Sub


    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' Unlike printing, this tests the text itself: it rejects empty or exactly "-1", and lets
        ' any other text through.
        If Trim(TextBox10.Text) <> "" And Trim(TextBox10.Text) <> "-1" Then
            ' The form number and type "4" are placed on the shared default instance before
            ' showing it.
            Form_zamayemD1.code_sform = Val(t1.Text)
            Form_zamayemD1.Noe = "4"
            Form_zamayemD1.ShowDialog()
            Form_zamayemD1.Dispose()
            ' Both values are reset to "0" after the dialog closes, so later uses of the
            ' attachments form do not reuse this form's number.
            Form_zamayemD1.code_sform = "0"
            Form_zamayemD1.Noe = "0"
        Else
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub

    Private Sub th_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles th.TextChanged
        ' This works the same way as TextBox2's formatting. th's text is what the report receives
        ' as "Date".
        Me.th.Text = Format(Val(Replace(Me.th.Text, "/", "")), "####/##/##")
        Me.th.SelectionStart = Len(Me.th.Text)
    End Sub

    ''' <summary>
    ''' F1 in the place of payment picks its account as the lines' paying column (8) does; the
    ''' header keeps it (g1..v21, shown in tt1 and tt2) and insert2 gives it to each new line.
    ''' </summary>
    Private Sub tt1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt1.KeyDown
        If e.KeyCode <> Keys.F1 Then Exit Sub
        Dim fasl As New calriro.Form_entakhab_hasab_pardakht
        ' set_data carries the filter into the picker and the choice back out. code_g is zeroed so
        ' that a cancelled pick leaves it at 0, and the test below then skips the update.
        set_data.id_salmali = CInt(codesalmali)
        set_data.code_g = 0
        set_data.code_a = 0 : set_data.code_sh = 0 : set_data.code_b = 0 : set_data.code_da = 0 : set_data.code_dy = 0
        fasl.noe = 112
        ' This condition is appended to the picker's account query, limiting it to code_g 1,
        ' code_k 11 and code_m 2 or 3.
        fasl.NoeShart = " and  code_g=1 and code_k=11 and (code_m=2 or  code_m=3)  "
        fasl.ShowDialog()
        fasl.Dispose()
        If set_data.code_g > 0 Then
            ' All seven codes are copied together so the header's account stays consistent. tt1
            ' and tt2 then show its code_h and name_h before sabt1 is called.
            code_g = set_data.code_g : code_k = set_data.code_k : code_m = set_data.code_m : code_t1 = set_data.code_t1
            code_t2 = set_data.code_t2 : code_v1 = set_data.code_v1 : code_v2 = set_data.code_v2
            tt1.Text = set_data.code_h
            tt2.Text = set_data.name_h
            sabt1()
        End If
    End Sub
End Class
