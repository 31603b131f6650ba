' Code for a warehouse issue form for assets, where document type 'b' is stored in havale_a1 and
' havale_a2 and keyed by warehouse code (TextBox7) and document code (TextBox1). TextBox9 is
' treated as the saved marker: while it is zero, the grid and TextBox2 stay editable under
' per-cell rules; once it is nonzero, the grid and TextBox2 are locked. Load must run first,
' because it builds the fiscal-year SQL fragment (shartsalmalideh) that the navigation and grid
' queries splice in just before "code_a=". The menu commands open their dialogs only while
' TextBox1 matches TextBox22. printOsko2 writes the amount in words to table mab, gathers the
' signatories, then shows a Crystal report filtered to the current document.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Janus.Windows.GridEX
Imports Timer = System.Windows.Forms.Timer
Imports System.Threading
Partial Public Class Form_Havale_Anbar_riyali_amval
    Inherits System.Windows.Forms.Form
#Region "Variables"

#End Region
#Region "Windows Form Designer generated code "
#End Region
#Region "textbox"

    ''' <summary>
    ''' Entering either box moves focus straight to the save button, so these boxes can never be
    ''' typed into.
    ''' </summary>
    Private Sub TextBox7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.Enter, TextBox7.Enter
        Me.ActiveControl = Me.BindingNavigator1
        Me.SaveToolStripButton.Select()
    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged

    End Sub
#End Region


    Private Sub تعریفکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکالاToolStripMenuItem.Click
        ' TextBox1 must equal TextBox22, both trimmed; otherwise the code is reported as opened by
        ' namekarbar and the dialog is not shown. The same check guards the other definition
        ' menus.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " " & "توسط کاربر " & namekarbar & " " & "باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Form_tarif_kala_a.ShowDialog()
    End Sub

    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " " & "توسط کاربر " & namekarbar & " " & "باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        Form_tarif_anbar_a1.ShowDialog()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The empty Then branch lets navigation go ahead when the document is saved (TextBox9
        ' set), has no code, or has no rows. Only an unsaved document with rows shows the message
        ' and blocks the move.
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information,
                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Try
            ' Jumps to the lowest document code for this warehouse. Any failure during the query
            ' or conversion clears TextBox1 instead of raising an error.
            Me.TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code_h) FROM  havale_a1  where  noe='" & "b" & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " ", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception

            Me.TextBox1.Clear()
        End Try

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information,
                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Try
            ' Same as the first-record button, but uses max(code_h) to reach the last document.
            Me.TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code_h) FROM  havale_a1  where  noe='" & "b" & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " ", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception

            Me.TextBox1.Clear()
        End Try

    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        ' A lone "0" is cleared, so zero shows as an empty box. Val of an empty box is 0, and that
        ' falls to the ElseIf.
        If Trim(TextBox6.Text) = "0" Then
            TextBox6.Clear()
        End If
        If Val(TextBox6.Text) > 0 Then
            TextBox2.Enabled = False
        ElseIf Val(TextBox9.Text) = 0 Then
            TextBox2.Enabled = True
        End If
    End Sub
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        Try
            DataGridView1.Columns(1).ReadOnly = True
            ' Each block runs in its own Try so that a missing current row or a null cell value
            ' skips that block without stopping the later ones.
            If Val(TextBox9.Text) <> 0 Then
                DataGridView1.ReadOnly = True
            ElseIf Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) > 0 Then
                DataGridView1.Columns(3).ReadOnly = True
            Else : DataGridView1.Columns(3).ReadOnly = False
            End If
        Catch ex As Exception
        End Try
        Try


            ' Columns 4 and 31 are locked for a row whose cell 20 is nonzero.
            If (DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 31) And Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) <> 0 Then
                DataGridView1.CurrentCell.ReadOnly = True
            End If
        Catch ex As Exception
        End Try

        If Val(TextBox9.Text) = 0 Then

            Try
                Dim dt_a As New DataTable
                ' Checks whether the asset number in column 3 is already on this document and also
                ' appears in entagal_amval2. If so, the current cell is locked. Val turns text
                ' such as "12a" into 12 before the lookup.
                dt_a = objDbfunctions.FunQry("select sh_amval from havale_a2 where noe='" & "b" & "' and sh_amval='" & Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h='" & Replace(TextBox1.Text, "'", "''") & "' and sh_amval in (select IdAmval from entagal_amval2) ", ClsFunction.DataType.DataTable)
                If dt_a.Rows.Count > 0 Then
                    DataGridView1.CurrentCell.ReadOnly = True
                Else
                    ' This reopens the current cell. That can undo the column 31 lock set above,
                    ' while columns 1–5, 7, 9–13 and 20 are set back to read-only below.
                    DataGridView1.CurrentCell.ReadOnly = False
                    If Val(TextBox6.Text) <> 0 Then
                        DataGridView1.Columns(3).ReadOnly = True
                    End If

                    DataGridView1.Columns(2).ReadOnly = True
                    DataGridView1.Columns(1).ReadOnly = True
                    DataGridView1.Columns(4).ReadOnly = True
                    DataGridView1.Columns(5).ReadOnly = True
                    DataGridView1.Columns(7).ReadOnly = True
                    DataGridView1.Columns(9).ReadOnly = True
                    DataGridView1.Columns(10).ReadOnly = True
                    DataGridView1.Columns(11).ReadOnly = True
                    DataGridView1.Columns(12).ReadOnly = True
                    DataGridView1.Columns(13).ReadOnly = True
                    DataGridView1.Columns(20).ReadOnly = True

                End If
            Catch ex As Exception
            End Try
        Else
            ' On a saved document every cell that is entered is locked.
            DataGridView1.CurrentCell.ReadOnly = True
        End If
    End Sub

    Private Sub Form_Havale_Anbar_riyali_amval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt1 As New DataTable
        ' Reads the current user's havale_amval flag. Rows(0) throws if the user has no vorod row.
        dt1 = objDbfunctions.FunQry("SELECT havale_amval FROM vorod where code ='" & Val(Fensaro.set_data.IdKarbar) & "' ", ClsFunction.DataType.DataTable)
        ' Expects a vorod row for the current user. If havale_amval is false, the form is
        ' marked here and closed once it has been shown.
        dastresi_havale_amval = (dt1.Rows(0).Item(0) <> False)

        ' The fragment ends in "and", so it must stay directly before "code_a=". With NoeMali 3 a
        ' query reads "... noe='b' and salmali in(select code ...) and code_a=5". With any other
        ' NoeMali it reads "... noe='b' and code_a=5".
        shartsalmalideh = ""
        If Fensaro.set_narmafzar.NoeMali = 3 Then
            shartsalmalideh = "  salmali in(select code from  sal_mali where  code_dy='" & Replace(Classfrm.code_dy, "'", "''") & "') and  "
        End If

    End Sub
    ''' <summary>
    ''' Starts True and is overwritten in Load from the user's vorod row.
    ''' </summary>
    Private dastresi_havale_amval As Boolean = True

    Private Sub TextBox2_Enter(ByVal sender As System.Object, ByVal e As EventArgs) Handles TextBox2.Enter
        ' Mirrors the TextBox6 rule, but sets ReadOnly instead of Enabled. A positive TextBox6
        ' locks the date, and an unsaved document unlocks it.
        If Val(TextBox6.Text) > 0 Then
            TextBox2.ReadOnly = True

        ElseIf Val(TextBox9.Text) = 0 Then
            TextBox2.ReadOnly = False
        End If
    End Sub


    Private Sub تعریفحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " " & "توسط کاربر " & namekarbar & " " & "باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        Form_tarif_hasab_a.ShowDialog()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Launches the help executable from the install directory. A missing file or a failed
            ' start is ignored.
            Process.Start(Form_voroda.directory & "\help\Page2085.exe")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub کاردکسکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کاردکسکالاToolStripMenuItem.Click
        Try
            ' new1 runs before the fields are filled, and BazsaziAmval runs after TextBox6,
            ' TextBox7, c_g_k and c_m_k are set. Any failure, such as no current row or a
            ' non-integer in cell 14 or 15, skips the dialog without a message.
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.NoeKalaAsli = 1
            Form_kardaks_kalaa1.TextBox6.Text = TextBox7.Text
            Form_kardaks_kalaa1.TextBox7.Text = DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
            Form_kardaks_kalaa1.c_g_k = CInt(DataGridView1.CurrentRow.Cells(14).Value.ToString.Trim)
            Form_kardaks_kalaa1.c_m_k = CInt(DataGridView1.CurrentRow.Cells(15).Value.ToString.Trim)
            Form_kardaks_kalaa1.BazsaziAmval()
            Form_kardaks_kalaa1.showprint = True
            Form_kardaks_kalaa1.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub printOsko2()

        ' Printing requires a saved document, that is, TextBox9 of at least 1.
        If Val(TextBox9.Text) < 1 Then

            Pmsgbox.ShowMessage(1, "حواله شماره " & TextBox1.Text & " " & "ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information,
                                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Dim text1 As String
        ' The amount in words is built only for amounts shorter than 16 characters. Longer amounts
        ' store an empty string instead.
        If Len(Trim(TextBox4.Text)) < 16 Then
            If Len(Trim(TextBox4.Text)) > 3 Then

                ' The last three digits are split off. For "1250300" the text becomes
                ' Adad("1250000") & " و " & Three("300") & " ریال". If Three gives blank for the
                ' tail, the " و " part is left out.
                If Trim(Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                    text1 = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " ریال"
                Else
                    text1 = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) & " ریال"

                End If
            Else
                ' An amount of three digits or fewer is passed to Three alone.
                text1 = Three(Trim(Val(TextBox4.Text))) & " ریال"
            End If
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            ' The update has no WHERE clause, so every row of mab gets the same text.
            ' Form_voroda.con must already be open, because ExecuteNonQuery does not open it.
            cmd.CommandText = " update mab set mab=@mab "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mab", text1)
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " update mab set mab=@mab "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mab", "")
            cmd.ExecuteNonQuery()
        End If


        Dim obj As New havale_a_r_amvalAmodiZenvalia
        Dim samat1 As String = ""
        Dim samat2 As String = ""
        Dim samat3 As String = ""
        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""
        Dim name4 As String = ""
        Dim dt1 As New DataTable
        Dim tarikh As String = Replace(TextBox2.Text, "'", "''")

        ' Fetches the signatory for the 'انباردار' role whose validity window contains the
        ' document date in TextBox2, comparing text with <= and >=. Only the first row is used. If
        ' no row matches, that title and name stay empty.
        dt1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            samat1 = Trim(dt1.Rows(0).Item(0).ToString)
            name1 = Trim(dt1.Rows(0).Item(1).ToString)

        End If
        dt1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then

            samat2 = Trim(dt1.Rows(0).Item(0).ToString)
            name2 = Trim(dt1.Rows(0).Item(1).ToString)
        End If
        dt1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            samat3 = Trim(dt1.Rows(0).Item(0).ToString)
            name3 = Trim(dt1.Rows(0).Item(1).ToString)
        End If
        Dim dt2 As New DataTable

        ' name4 takes code_gKh from the first g_anbar2 row for the group code in TextBox6 and the
        ' current codesalmali. It stays empty if no row matches.
        dt2 = objDbfunctions.FunQry("select code_gKh from g_anbar2  where noe='b' and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_gKh>'0' and code_g=" & Val(TextBox6.Text) & " and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            name4 = Trim(dt2.Rows(0).Item(0).ToString)

        End If

        obj.SetParameterValue("samat1", samat1)
        obj.SetParameterValue("name1", name1)
        obj.SetParameterValue("samat2", samat2)
        obj.SetParameterValue("name2", name2)

        obj.SetParameterValue("samat3", samat3)
        obj.SetParameterValue("name3", name3)

        ' TadadAshar and TadadMablagVahed are passed through as they stand, without being set or
        ' checked here.
        obj.SetParameterValue("TadadAshar", TadadAshar)
        obj.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
        obj.SetParameterValue("name4", name4)

        rep_set.seting(obj, "", "", "", "")
        Dim oskosalmali As String = ""
        Dim dtsalmali As New DataTable
        ' The code_dy<>'' condition means an empty Classfrm.code_dy returns no rows, so the report
        ' gets no fiscal-year filter.
        dtsalmali = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Replace(Classfrm.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dtsalmali.Rows.Count > 0 Then
            For i As Integer = 0 To dtsalmali.Rows.Count - 1
                If i = 0 Then
                    ' The fiscal-year codes are joined with "or". For codes 3 and 4 the result is
                    ' " and ( {havale_a.salmali}=3 or {havale_a.salmali}=4 )".
                    oskosalmali = " {havale_a.salmali}=" & Val(dtsalmali.Rows(i).Item(0).ToString) & "  "
                Else
                    oskosalmali = oskosalmali & " or  {havale_a.salmali}=" & Val(dtsalmali.Rows(i).Item(0).ToString) & "  "

                End If
            Next
            oskosalmali = " and (" & oskosalmali & " )"
        End If
        ' With an empty TextBox1 no selection formula is set, and the report keeps whatever
        ' formula it already had.
        If TextBox1.Text <> "" Then
            obj.RecordSelectionFormula = "{havale_a.noe}='" & "b" & "'  and {havale_a.code_h}=" & Val(TextBox1.Text) & " and {havale_a.code_a}=" & Val(TextBox7.Text) & oskosalmali
        End If
        Form_gozaresh.CrystalReportViewer1.ReportSource = obj
        Form_gozaresh.ShowDialog()
        ' Once the viewer dialog closes, the report is detached from the viewer and then closed
        ' and disposed, so the shared Form_gozaresh does not keep a reference to it.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        obj.Close()
        obj.Dispose()
    End Sub

End Class
