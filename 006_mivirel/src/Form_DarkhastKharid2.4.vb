' Prints a purchase-request form. The amount in text box t10 is spelled out in Persian words and
' stored in the mab table. One of three Crystal Reports is then filled with parameters and shown
' in the shared Form_gozaresh viewer. The toolbar button calls print, which sends an exact
' company-name match to printPelrotra and otherwise runs its own copy of the same steps. Both
' paths fall back to prints when the software-type setting is not 1 and the company name lacks the
' municipality word. Three spells the last three digits and Adad the higher part, and in every
' path the mab update runs before the report is shown.
Imports System.Data.SqlClient
Partial Public Class Form_DarkhastKharid2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spells out 0 to 999 in Persian words joined by " و ". Digits are read from the decimal text
    ''' of Number and right-aligned into digits, so hundreds, tens and units land in slots 0, 1 and
    ''' 2 whatever the length. Zero returns an empty string, which callers test to decide whether
    ''' the joiner is needed.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim digits(2) As Byte
        Dim Count As Long
        Dim st As String = ""
        Dim num_len As Long
        ' Str$ puts a leading space before a non-negative number, so Trim is needed for the length
        ' to count digits only; 45 gives 2.
        num_len = Len(Trim(Str$(Number)))
        If Number = 0 Then
            Return ("")
        ElseIf Number = 100 Then
            Return ("يكصد")
        Else
            ' Slots to the left of the number's digits are zeroed so they match no Case below; a
            ' new Byte array already holds zeros.
            If num_len = 2 Then digits(0) = 0
            If num_len = 1 Then digits(0) = 0 : digits(1) = 0
            ' Count 1 copies the last character into digits(2), Count 2 the one before into
            ' digits(1), and so on; for 45, digits becomes 0, 4, 5. Each one-character string is
            ' converted to Byte implicitly.
            For Count = 1 To num_len
                digits(2 - Count + 1) = Mid(Trim$(Str$(Number)), (num_len - Count) + 1, 1)
            Next
            Select Case digits(0)
                Case 1 : st = "يكصد"
                Case 2 : st = "دويست"
                Case 3 : st = "سيصد"
                Case 4 : st = "چهارصد"
                Case 5 : st = "پانصد"
                Case 6 : st = "ششصد"
                Case 7 : st = "هفتصد"
                Case 8 : st = "هشتصد"
                Case 9 : st = "نهصد"
            End Select
            Select Case digits(1)
                ' A tens digit of 1 means a teen word chosen by the units digit, so the separate
                ' units step below is skipped for it.
                Case 1
                    Select Case digits(2)
                        Case 0 : st = st & " و ده"
                        Case 1 : st = st & " و يازده"
                        Case 2 : st = st & " و دوازده"
                        Case 3 : st = st & " و سيزده"
                        Case 4 : st = st & " و چهارده"
                        Case 5 : st = st & " و پانزده"
                        Case 6 : st = st & " و شانزده"
                        Case 7 : st = st & " و هفده"
                        Case 8 : st = st & " و هجده"
                        Case 9 : st = st & " و نوزده"
                    End Select
                Case 2 : st = st & " و بيست"
                Case 3 : st = st & " و سي"
                Case 4 : st = st & " و چهل"
                Case 5 : st = st & " و پنجاه"
                Case 6 : st = st & " و شصت"
                Case 7 : st = st & " و هفتاد"
                Case 8 : st = st & " و هشتاد"
                Case 9 : st = st & " و نود"
            End Select
            ' Units are added only when no teen word used them; a units digit of 0 adds nothing,
            ' so 30 ends with just the tens word.
            If digits(1) <> 1 Then
                Select Case digits(2)
                    Case 1 : st = st & " و يك"
                    Case 2 : st = st & " و دو"
                    Case 3 : st = st & " و سه"
                    Case 4 : st = st & " و چهار"
                    Case 5 : st = st & " و پنج"
                    Case 6 : st = st & " و شش"
                    Case 7 : st = st & " و هفت"
                    Case 8 : st = st & " و هشت"
                    Case 9 : st = st & " و نه"
                End Select
            End If
            ' Every part after the hundreds is appended with a leading " و ", so without a
            ' hundreds word the text starts with that joiner and its three characters are cut.
            ' Tracing 45: " و چهل و پنج" becomes "چهل و پنج".
            st = IIf(num_len < 3, Mid(st, 4, Len(st) - 3), st)
            Return (st)
        End If
    End Function
    ''' <summary>
    ''' Plain report path: stores the amount in words, then shows DarkhastKharidS with requester,
    ''' usage and the two count fields, but no signatory names.
    ''' </summary>
    Private Sub prints()
        ' Amounts whose trimmed text is 16 characters or longer get no words; the Else branch
        ' stores an empty string instead.
        If Len(Trim(t10.Text)) < 16 Then
            Dim mab_horof As String
            ' The text is split into its last three characters and the rest. For 1250500 the rest,
            ' 1250, is padded to 1250000 for Adad, and Three gets "500"; the string is converted
            ' to Integer, so "050" becomes 50.
            If Len(Trim(t10.Text)) > 3 Then
                ' When the last three digits are 000, Three returns an empty string, so the " و "
                ' joiner is left out and the words end straight with the currency.
                If Trim(Three(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3))) = "" Then
                    mab_horof = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) & "000") & " " & "ریال"
                Else

                    mab_horof = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) & "000") & " و " & Three(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3)) & " " & "ریال"
                End If
            Else
                ' For 3 characters or fewer the whole amount goes to Three. Val returns 0 for
                ' empty or non-numeric text, so mab_horof is then just " ریال".
                mab_horof = Three(Trim(Val(t10.Text))) & " " & "ریال"
            End If

            ' The update has no WHERE clause, so every row of mab gets the same text. It runs on
            ' the shared connection, which must already be open because ExecuteNonQuery does not
            ' open it.
            Dim cmd As New SqlCommand()
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " update mab set mab=@mab "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mab", mab_horof)

            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand()
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " update mab set mab=@mab "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mab", "")

            cmd.ExecuteNonQuery()
        End If
        Dim rep_tarakonesh As New DarkhastKharidS()
        rep_set.seting(rep_tarakonesh, "", "", "", "")
        rep_tarakonesh.SetParameterValue("Darkhatkonande", t4.Text.Trim)
        rep_tarakonesh.SetParameterValue("Masraf", t6.Text.Trim)
        rep_tarakonesh.SetParameterValue("TadadAshar", TadadAshar)
        rep_tarakonesh.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
        ' Limits the report to the current fiscal-year code and the request number in t1; Val
        ' turns empty or non-numeric text into 0.
        rep_tarakonesh.RecordSelectionFormula = " {Darkhastkharid.salmali}=" & codesalmali & " and {Darkhastkharid.code_g}=" & Val(t1.Text)
        ' ShowDialog blocks until the viewer closes. The source is cleared afterwards so the
        ' reused viewer form stops referring to the report before it is closed and disposed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_tarakonesh
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rep_tarakonesh.Close()
        rep_tarakonesh.Dispose()
    End Sub
    ''' <summary>
    ''' Signed layout DarkhastKharidPelrotra: it uses the same amount-to-words step as prints and
    ''' also looks up four signatory names for the date in t2.
    ''' </summary>
    Private Sub printPelrotra()
        ' The Catch ends the print and shows the error message on any failure, including errors
        ' raised inside prints.
        Try
            ' A value below 1 in TextBox10 (Val gives 0 for empty text) means the form has not
            ' been saved. A message then names the number in t1, and nothing is written or
            ' printed.
            If Val(TextBox10.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "برگه شماره " & t1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
            ' Not binds more loosely than =, so this reads (NoeMali is not 1) And (the company
            ' name lacks the word). Only when both hold does the plain prints layout replace this
            ' one; And evaluates both sides.
            If Not Fensaro.set_narmafzar.NoeMali = 1 And InStr(Fensaro.set_data.name_shercat, "شهرداری") < 1 Then
                prints()
                Exit Sub
            End If

            ' From here to the SQL update, the amount handling is the same as in prints, including
            ' the 16-character limit and the 000 case.
            If Len(Trim(t10.Text)) < 16 Then

                Dim mab_horof As String

                If Len(Trim(t10.Text)) > 3 Then

                    If Trim(Three(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3))) = "" Then

                        mab_horof = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) & "000") & " " & "ریال"
                    Else

                        mab_horof = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) & "000") & " و " & Three(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3)) & " " & "ریال"

                    End If
                Else
                    mab_horof = Three(Trim(Val(t10.Text))) & " " & "ریال"
                End If
                Dim cmd As New SqlCommand()
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update mab set mab=@mab "
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@mab", mab_horof)

                cmd.ExecuteNonQuery()

            Else

                Dim cmd As New SqlCommand()
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update mab set mab=@mab "
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@mab", "")

                cmd.ExecuteNonQuery()
            End If

            Dim rep_tarakonesh As New DarkhastKharidPelrotra()
            rep_set.seting(rep_tarakonesh, "", "", "", "")
            Dim karpardaz As String = ""
            Dim shahrdar As String = ""
            Dim anbardar As String = ""
            Dim masolmali As String = ""

            Dim da As String = ""
            ' Single quotes are doubled because the date text is placed inside SQL string literals
            ' in the four queries below.
            da = t2.Text.Replace("'", "''")
            Dim dtr As DataTable = New DataTable()
            ' Each query looks for the signatory of one role whose date_as to date_ta range covers
            ' the date and whose code columns are all '0'. Only column 1 (name) of the first row
            ' is used, and when nothing matches the name stays empty.
            dtr = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & da & "' and date_ta>='" & da & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If dtr.Rows.Count > 0 Then
                anbardar = Trim(dtr.Rows(0)(1).ToString)
            End If
            dtr = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & da & "' and date_ta>='" & da & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If dtr.Rows.Count > 0 Then
                masolmali = Trim(dtr.Rows(0)(1).ToString)
            End If

            dtr = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & da & "' and date_ta>='" & da & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If dtr.Rows.Count > 0 Then
                shahrdar = Trim(dtr.Rows(0)(1).ToString)
            End If
            dtr = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & da & "' and date_ta>='" & da & "' and amzakonade=N'کارپرداز'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If dtr.Rows.Count > 0 Then
                karpardaz = Trim(dtr.Rows(0)(1).ToString)
            End If
            ' The names are passed as report parameters; where no signatory matched, the report
            ' receives an empty string.
            rep_tarakonesh.SetParameterValue("anbardar", anbardar)
            rep_tarakonesh.SetParameterValue("masolmali", masolmali)
            rep_tarakonesh.SetParameterValue("shahrdar", shahrdar)
            rep_tarakonesh.SetParameterValue("karpardaz", karpardaz)
            rep_tarakonesh.SetParameterValue("Darkhatkonande", t4.Text.Trim)
            rep_tarakonesh.SetParameterValue("Masraf", t6.Text.Trim)
            rep_tarakonesh.SetParameterValue("TadadAshar", TadadAshar)
            rep_tarakonesh.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
            rep_tarakonesh.RecordSelectionFormula = " {Darkhastkharid.salmali}=" & codesalmali & " and {Darkhastkharid.code_g}=" & Val(t1.Text)
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep_tarakonesh
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep_tarakonesh.Close()
            rep_tarakonesh.Dispose()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' Chooses a layout. Only an exact match of the company name goes to printPelrotra; other
    ''' municipalities use DarkhastKharid below.
    ''' </summary>
    Private Sub print()
        ' The Else branch has its own Try/Catch, like printPelrotra, so errors in either layout
        ' end in an error message box instead of leaving the handler.
        If Fensaro.set_data.name_shercat = "شهرداری اسکو" Then
            printPelrotra()
        Else
            Try

                If Val(TextBox10.Text) < 1 Then
                    Pmsgbox.ShowMessage(1, "برگه شماره " & t1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' Same test as in printPelrotra. Otherwise this path repeats those steps with the
                ' DarkhastKharid report.
                If Not Fensaro.set_narmafzar.NoeMali = 1 And InStr(Fensaro.set_data.name_shercat, "شهرداری") < 1 Then
                    prints()
                    Exit Sub
                End If

                If Len(Trim(t10.Text)) < 16 Then

                    Dim mab_horof As String

                    If Len(Trim(t10.Text)) > 3 Then

                        If Trim(Three(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3))) = "" Then

                            mab_horof = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) & "000") & " " & "ریال"
                        Else

                            mab_horof = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) & "000") & " و " & Three(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3)) & " " & "ریال"

                        End If
                    Else
                        mab_horof = Three(Trim(Val(t10.Text))) & " " & "ریال"
                    End If
                    Dim cmd As New SqlCommand()
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " update mab set mab=@mab "
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@mab", mab_horof)

                    cmd.ExecuteNonQuery()

                Else

                    Dim cmd As New SqlCommand()
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " update mab set mab=@mab "
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@mab", "")

                    cmd.ExecuteNonQuery()
                End If

                ' Only the report class differs from printPelrotra: DarkhastKharid receives the
                ' same signatory parameters, count fields and record filter.
                Dim rep_tarakonesh As New DarkhastKharid()
                rep_set.seting(rep_tarakonesh, "", "", "", "")
                Dim karpardaz As String = ""
                Dim shahrdar As String = ""
                Dim anbardar As String = ""
                Dim masolmali As String = ""

                Dim da As String = ""
                da = t2.Text.Replace("'", "''")
                Dim dtr As DataTable = New DataTable()
                dtr = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & da & "' and date_ta>='" & da & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
                If dtr.Rows.Count > 0 Then
                    anbardar = Trim(dtr.Rows(0)(1).ToString)
                End If
                dtr = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & da & "' and date_ta>='" & da & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
                If dtr.Rows.Count > 0 Then
                    masolmali = Trim(dtr.Rows(0)(1).ToString)
                End If

                dtr = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & da & "' and date_ta>='" & da & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
                If dtr.Rows.Count > 0 Then
                    shahrdar = Trim(dtr.Rows(0)(1).ToString)
                End If
                dtr = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & da & "' and date_ta>='" & da & "' and amzakonade=N'کارپرداز'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
                If dtr.Rows.Count > 0 Then
                    karpardaz = Trim(dtr.Rows(0)(1).ToString)
                End If
                rep_tarakonesh.SetParameterValue("anbardar", anbardar)
                rep_tarakonesh.SetParameterValue("masolmali", masolmali)
                rep_tarakonesh.SetParameterValue("shahrdar", shahrdar)
                rep_tarakonesh.SetParameterValue("karpardaz", karpardaz)
                rep_tarakonesh.SetParameterValue("Darkhatkonande", t4.Text.Trim)
                rep_tarakonesh.SetParameterValue("Masraf", t6.Text.Trim)
                rep_tarakonesh.SetParameterValue("TadadAshar", TadadAshar)
                rep_tarakonesh.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
                rep_tarakonesh.RecordSelectionFormula = " {Darkhastkharid.salmali}=" & codesalmali & " and {Darkhastkharid.code_g}=" & Val(t1.Text)
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep_tarakonesh
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                rep_tarakonesh.Close()
                rep_tarakonesh.Dispose()

            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Despite its name, this handles the toolbar print button; all printing from this form starts
    ''' in print.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        print()

    End Sub


End Class
