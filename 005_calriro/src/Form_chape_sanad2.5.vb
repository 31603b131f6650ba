' Sets up a voucher-printing form: it fills a date range from the chosen month or period, starts
' printing, and builds a voucher report with signatures. Picking a period in ComboBox6 reads the
' fiscal-year start from sal_mali and writes from and to dates into TextBox3 and TextBox4.
' Checking ch1 adds the opening and closing period items to the list. F6, the print button and the
' direct-print button all set print_mostagim before calling print, which reads that flag. print2
' fills DataSetSanad through stored procedures and ad-hoc queries, adds up to three signature
' images and shows the result in Form_gozaresh. Option Compare Text makes the string comparisons
' in this file ignore case.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_chape_sanad2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One shared KeyUp handler for the navigator, text boxes and radio button, so F6 starts a
    ''' normal (non-direct) print from whichever of these controls has focus.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, TextBox3.KeyUp, TextBox1.KeyUp, TextBox4.KeyUp, RadioButton1.KeyUp, TextBox2.KeyUp

        If e.KeyCode = Keys.F6 Then
            ' The flag must be set before print() runs, because print reads it to choose between
            ' direct and normal printing.
            print_mostagim = False
            print()


        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()

    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        ' Same path as F6: clear the direct-print flag, then print.
        print_mostagim = False

        print()
    End Sub

    ''' <summary>
    ''' Runs only when the voucher type in ComboBox7 is one of the two monthly kinds. The first four
    ''' characters of the fiscal-year start are used as the year. For example, a start of
    ''' "1402/01/01" with period 7 gives 1402/07/01 to 1402/07/30.
    ''' </summary>
    Private Sub ComboBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.TextChanged

        If Trim(ComboBox7.Text) = "سند ماهانه" Or Trim(ComboBox7.Text) = "سند ماهانه - قدیم" Then

            ' Expects at least one sal_mali row for the current fiscal year and organisation
            ' codes, because Rows(0) is read directly below.
            Dim dt As DataTable = objDbfunctions.FunQry("SELECT shoro FROM sal_mali where code='" & set_data.id_salmali & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            Dim sh As String = Trim(dt.Rows(0).Item(0).ToString)
            ' The text items are compared as strings first. The numeric cases compare the combo
            ' text against numbers, so "7" matches Case 7.
            Select Case Trim(ComboBox6.Text)
                Case "افتتاحیه"
                    RadioButton2.Checked = True
                    ' The opening period covers the whole fiscal year, from month 01 day 01 to the
                    ' last day of month 12.
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/01" & "/01"

                    ' The year end is month 12 day 30 when tabdil's result for that date passes
                    ' IsDate; otherwise it falls back to day 29.
                    If IsDate(tabdil(Trim(Mid(sh, 1, 4)) & "/12/30")) = True Then
                        TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/12" & "/30"

                    Else
                        TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/12" & "/29"


                    End If

                ' The closing period uses the same full-year range as the opening period.
                Case "اختتامیه"
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/01" & "/01"

                    If IsDate(tabdil(Trim(Mid(sh, 1, 4)) & "/12/30")) = True Then
                        TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/12" & "/30"

                    Else
                        TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/12" & "/29"


                    End If

                ' Months 1 to 6 end on day 31. Months 7 to 11 end on day 30. Month 12 uses the
                ' same day-30/day-29 check as the full-year periods.
                Case 1

                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/01" & "/01"
                    TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/01" & "/31"

                Case 2
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/02" & "/01"
                    TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/02" & "/31"

                Case 3
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/03" & "/01"
                    TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/03" & "/31"

                Case 4
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/04" & "/01"
                    TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/04" & "/31"

                Case 5
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/05" & "/01"
                    TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/05" & "/31"

                Case 6
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/06" & "/01"
                    TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/06" & "/31"

                Case 7
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/07" & "/01"
                    TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/07" & "/30"

                Case 8
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/08" & "/01"
                    TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/08" & "/30"

                Case 9
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/09" & "/01"
                    TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/09" & "/30"

                Case 10
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/10" & "/01"
                    TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/10" & "/30"

                Case 11
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/11" & "/01"
                    TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/11" & "/30"

                ' Month 12 starts on its first day, and its end day is chosen by the same
                ' tabdil/IsDate check used for the year end.
                Case 12
                    RadioButton2.Checked = True
                    TextBox3.Text = RTrim(Mid(sh, 1, 4)) & "/12" & "/01"

                    If IsDate(tabdil(Trim(Mid(sh, 1, 4)) & "/12/30")) = True Then
                        TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/12" & "/30"

                    Else
                        TextBox4.Text = RTrim(Mid(sh, 1, 4)) & "/12" & "/29"


                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Copies the start voucher number into the end number, so typing one number selects a single
    ''' voucher. The end box can still be edited afterwards.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        TextBox2.Text = TextBox1.Text
    End Sub

    ''' <summary>
    ''' Opens a help page chosen by NoeMali. Value 3 builds the path from buffer and
    ''' Form_Main_mali_a1.Helpe_Name; any other value uses a fixed path under buffer. An exception
    ''' from Process.Start is caught and ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            If set_narmafzar.NoeMali = 3 Then

                System.Diagnostics.Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page567.htm")

            Else

                Call System.Diagnostics.Process.Start(buffer & "\helpSh\Help_Shahrdari_files\Page3940.htm")


            End If
        Catch ex As Exception
        Finally
        End Try


    End Sub

    Private Sub GroupPanel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupPanel1.Click

    End Sub

    ''' <summary>
    ''' Direct printing is started only after the user confirms the question. Answering No leaves
    ''' print_mostagim unchanged and prints nothing.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اسناد مستقیم چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        print_mostagim = True
        print()

    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged

    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Rebuilds the period list. When ch1 is checked, an opening item comes first, then months 1 to
    ''' 12, then two more text items, the last being the closing period. When unchecked, only months
    ''' 1 to 12 are listed. Setting SelectedIndex to 0 changes the text, which runs
    ''' ComboBox6_TextChanged and refills the date boxes.
    ''' </summary>
    Private Sub ch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch1.CheckedChanged

        If ch1.Checked = True Then
            ComboBox6.Items.Clear()
            ComboBox6.Items.Add("افتتاحیه")
            ComboBox6.Items.Add(1)
            ComboBox6.Items.Add(2)
            ComboBox6.Items.Add(3)
            ComboBox6.Items.Add(4)
            ComboBox6.Items.Add(5)
            ComboBox6.Items.Add(6)
            ComboBox6.Items.Add(7)
            ComboBox6.Items.Add(8)
            ComboBox6.Items.Add(9)
            ComboBox6.Items.Add(10)
            ComboBox6.Items.Add(11)
            ComboBox6.Items.Add(12)
            ComboBox6.Items.Add("بستن حسابهای موقت")
            ComboBox6.Items.Add("اختتامیه")
            ComboBox6.SelectedIndex = 0
        Else
            ComboBox6.Items.Clear()
            ComboBox6.Items.Add(1)
            ComboBox6.Items.Add(2)
            ComboBox6.Items.Add(3)
            ComboBox6.Items.Add(4)
            ComboBox6.Items.Add(5)
            ComboBox6.Items.Add(6)
            ComboBox6.Items.Add(7)
            ComboBox6.Items.Add(8)
            ComboBox6.Items.Add(9)
            ComboBox6.Items.Add(10)
            ComboBox6.Items.Add(11)
            ComboBox6.Items.Add(12)
            ComboBox6.SelectedIndex = 0

        End If
    End Sub

    ''' <summary>
    ''' Previews the report built by print2 and does not use print_mostagim.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click


        print2()
    End Sub

    ''' <summary>
    ''' Builds and previews the voucher report. Vouchers are picked by number range when both number
    ''' boxes are filled, otherwise by date range. An error caught by the outer Try ends the method
    ''' with an error message and no report.
    ''' </summary>
    Private Sub print2()

        Try

            ' Stops without a message-free report when TestDastrasi refuses print access for
            ' accounting vouchers.
            If Not TestDastrasi("ثبت اسناد", "سند حسابداری", "چاپ") Then Exit Sub
            Dim mainRpt As DataSetSanad
            Dim newRptDoc As New sanad_kol_moein_tafsily_asli_vabaste_a4A
            Dim newAdapter As New SqlClient.SqlDataAdapter
            Dim emza1 As Byte() = Nothing
            Dim emza2 As Byte() = Nothing
            Dim emza3 As Byte() = Nothing
            ' Opens the shared connection used by the dehyari queries below. A failure to open is
            ' ignored here, and a later fill that needs it can then fail.
            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception
            End Try

            mainRpt = New DataSetSanad
            newAdapter.SelectCommand = New SqlClient.SqlCommand
            ' The main fill uses its own connection from ClsFunction.setcon(), not the shared one
            ' opened above.
            newAdapter.SelectCommand.Connection = ClsFunction.setcon()
            ' A very large timeout so that long stored-procedure runs are not cut off by the
            ' default limit.
            newAdapter.SelectCommand.CommandTimeout = 1000000000
            newAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

            ' Range by voucher number takes priority. Both boxes must hold non-blank text, or the
            ' date range in TextBox3/TextBox4 is used instead.
            If Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "" Then
                newAdapter.SelectCommand.CommandText = "chap_sanadDehAllS "
                newAdapter.SelectCommand.Parameters.AddWithValue("@sal", id_salmali)
                newAdapter.SelectCommand.Parameters.AddWithValue("@da", code_da)
                newAdapter.SelectCommand.Parameters.AddWithValue("@dy", code_dy)

                ' Val turns the box text into a number. Text that does not start with a digit
                ' gives 0.
                newAdapter.SelectCommand.Parameters.AddWithValue("@code_sAs", Val(TextBox1.Text))
                newAdapter.SelectCommand.Parameters.AddWithValue("@code_sTa", Val(TextBox2.Text))


            Else

                newAdapter.SelectCommand.CommandText = "chap_sanadDehAllD "
                newAdapter.SelectCommand.Parameters.AddWithValue("@sal", id_salmali)
                newAdapter.SelectCommand.Parameters.AddWithValue("@da", code_da)
                newAdapter.SelectCommand.Parameters.AddWithValue("@dy", code_dy)


                ' Dates are passed as trimmed text in the same year/month/day form that
                ' ComboBox6_TextChanged writes.
                newAdapter.SelectCommand.Parameters.AddWithValue("@date_sAs", Trim(TextBox3.Text))
                newAdapter.SelectCommand.Parameters.AddWithValue("@date_sTa", Trim(TextBox4.Text))

            End If
            Try
                ' A failed fill shows the error and ends the method.
                newAdapter.Fill(mainRpt.Tables("chap_sanad"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                newRptDoc.Close()
                newRptDoc.Dispose()
                Exit Sub
            End Try


            ' The dehyari table holds the header row for the report. Unless NoeMali is 3, the row
            ' is built from shercat in the system database, with fixed placeholder codes and blank
            ' contact fields, and only arm is taken from the table. Errors from either fill are
            ' ignored, which leaves the table empty.
            If Not NoeMali = 3 Then
                Dim sa_e As New SqlClient.SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id=@id  ", Fensaro.set_data.con_Sys)
                sa_e.SelectCommand.Parameters.AddWithValue("@id", CStr(id_shercat))

                Try
                    sa_e.Fill(mainRpt.Tables("dehyari"))
                Catch ex As Exception
                End Try
            Else
                ' With NoeMali 3, the header comes from the dehyari row that matches all five
                ' current organisation codes.
                Dim sa_e As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
                sa_e.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                sa_e.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                sa_e.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                sa_e.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                sa_e.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)

                Try
                    sa_e.Fill(mainRpt.Tables("dehyari"))
                Catch ex As Exception
                End Try
            End If

            Dim emza1_show As Integer = 0
            Dim emza2_show As Integer = 0
            Dim emza3_show As Integer = 0
            Dim shoro As String = ""
            Dim payan As String = ""
            Dim dt_dat As New DataTable
            ' The fiscal-year start and end bound the signature lookup. If no sal_mali row is
            ' found, both stay empty strings.
            dt_dat = objDbfunctions.FunQry("SELECT shoro,payan  from sal_mali  where code ='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

            If dt_dat.Rows.Count > 0 Then

                shoro = Trim(dt_dat.Rows(0).Item(0).ToString)
                payan = Trim(dt_dat.Rows(0).Item(1).ToString)

            End If

            ' The first signer is the newest amzakonadegan row (highest code) whose validity range
            ' covers the whole fiscal year for the current codes. Only the first row is used.
            dt_dat = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & shoro & "' and date_ta>='" & payan & "' and   amzakonade=N'اول'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If dt_dat.Rows.Count > 0 Then
                ' If the stored value cannot become a byte array, the exception is swallowed:
                ' emza1 stays Nothing and its show flag stays 0.
                Try
                    emza1 = dt_dat.Rows(0).Item(0)
                    emza1_show = 1
                Catch ex As Exception
                End Try
            End If
            ' The second signer is looked up the same way, with a different rank value.
            dt_dat = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & shoro & "' and date_ta>='" & payan & "' and amzakonade=N'دوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If dt_dat.Rows.Count > 0 Then
                Try
                    emza2 = dt_dat.Rows(0).Item(0)
                    emza2_show = 1
                Catch ex As Exception
                End Try
            End If

            ' The third signer is looked up the same way.
            dt_dat = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & shoro & "' and date_ta>='" & payan & "' and  amzakonade=N'سوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If dt_dat.Rows.Count > 0 Then
                Try
                    emza3 = dt_dat.Rows(0).Item(0)
                    emza3_show = 1
                Catch ex As Exception
                End Try
            End If



            ' Exactly one Emza row is added, holding all three images in order. A missing signer
            ' contributes Nothing.
            mainRpt.Tables("Emza").Rows.Add(New [Object]() {emza1, emza2, emza3})
            newRptDoc.SetDataSource(mainRpt)
            ' Checked after SetDataSource. An empty voucher result shows a "not found" message and
            ' releases the report without opening the viewer.
            If mainRpt.Tables("chap_sanad").Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "موردی یافت نشد", _
                                 "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                newRptDoc.Close()
                newRptDoc.Dispose()
                Exit Sub
            End If

            ' chap_samat is true only while seting configures the report, then it is reset for
            ' other callers.
            chap_samat = True
            seting(newRptDoc)
            chap_samat = False
            ' Each show parameter is 1 only when its signature image was found and assigned above.
            newRptDoc.SetParameterValue("showemza1", emza1_show)
            newRptDoc.SetParameterValue("showemza2", emza2_show)
            newRptDoc.SetParameterValue("showemza3", emza3_show)
            newRptDoc.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            newRptDoc.SetParameterValue("mab", "0")
            ' With NoeMali 3, the report header lists four organisation names, one per line;
            ' otherwise it is left blank.
            If NoeMali = 3 Then
                newRptDoc.SetParameterValue("moshakhasat", name_a & System.Environment.NewLine & name_sh & System.Environment.NewLine & name_b & System.Environment.NewLine & _
                                   name_da)
            Else
                newRptDoc.SetParameterValue("moshakhasat", "")
            End If
            newRptDoc.SetParameterValue("name_sh", set_data.name_shercat)
            ' The viewer is shown modally. Its source is cleared before the report is closed and
            ' disposed, so the viewer never holds a disposed document.
            Form_gozaresh.CrystalReportViewer1.ReportSource = newRptDoc
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            newRptDoc.Close()
            newRptDoc.Dispose()
        Catch ex As Exception
            ' Any other exception in building the report ends here with its message shown, and no
            ' report is displayed.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally

        End Try
    End Sub
End Class
