' Converts a rial amount into Persian words and prints a report for the record shown on the form.
' Three turns one value from 0 to 999 into words. Adad joins the thousand, million, billion and
' trillion groups of a larger number. print and prints both build the amount-in-words from
' TextBox4 and write it into the mab table. They then look up signer names valid on TextBox2's
' date, set the report parameters and a Crystal Reports selection formula, and show the report
' modally in Form_gozaresh. The toolbar print button runs print.
Imports System.Data.SqlClient
Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renders only the thousands-and-above part of Number, because the loop below never reads the
    ''' last three digits; callers pass the amount with its last three digits replaced by "000". For
    ''' example, 1234000 becomes Three(1) plus the million word, then " و ", then Three(234) plus
    ''' the thousand word.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String
        ' Zero is answered at once; for any other value, a result made only of zero groups would
        ' be an empty string.
        If Number = 0 Then Adad = "صفر" : Exit Function
        Dim Counter, A, B, ii, cc, jj As Byte
        Dim HundOneString As String
        Dim ThreeNum(4) As Double
        Dim Ch As Boolean = False
        Dim FullString As String = ""

        ' Str puts a leading space before positive numbers, so Trim is needed before the length A
        ' is taken as the digit count.
        HundOneString = Trim(Str(Number))
        A = Len(HundOneString)

        ' More than 15 characters cannot fit the five 3-digit groups, so a fixed text is returned
        ' instead of words.
        If A > 15 Then

            Return "بسيار بزرگ"

        Else
            ' Left-pads to exactly 15 characters so that each group sits at a fixed position: 1-3
            ' trillions, 4-6 billions, 7-9 millions, 10-12 thousands, 13-15 units.
            For Counter = 1 To 15 - A
                HundOneString = "0" & HundOneString
            Next
            ' Reads up to four groups, moving up from the thousands at position 10, so that
            ' ThreeNum(4)=thousands, 3=millions, 2=billions and 1=trillions; ThreeNum(0) stays 0.
            ' For A=7, Int(7/3+0.99)=3 groups are read, and the extra high group is just padding
            ' zeros.
            For B = 1 To Math.Min(Int(A / 3 + 0.99), 4)

                ThreeNum(4 - B + 1) = Val(Mid(HundOneString, 3 * (4 - B) + 1, 3))
            Next


            ' Walks from the highest group down, and B-1 picks the scale word; the B=0 slot
            ' matches no Case. Zero groups are skipped, so no scale word appears for them.
            For B = 0 To 4

                If ThreeNum(B) <> 0 Then

                    Select Case B - 1

                        Case 0
                            FullString = FullString & Three(CInt(ThreeNum(B))) & " تريليون"
                            ' Ch records that something has already been written, so later groups
                            ' are prefixed with " و "; the trillion branch needs no check because
                            ' it is always first.
                            Ch = True

                        Case 1

                            FullString = FullString & IIf(Ch, " و ", "") & Three(CInt(ThreeNum(B))) & " ميليارد"

                            Ch = True

                        Case 2

                            FullString = FullString & IIf(Ch, " و ", "") & Three(CInt(ThreeNum(B))) & " ميليون"

                            Ch = True

                        Case 3

                            FullString = FullString & IIf(Ch, " و ", "") & Three(CInt(ThreeNum(B))) & " هزار"

                            Ch = True

                        Case 4

                            FullString = FullString & IIf(Ch, " و ", "") & Three(CInt(ThreeNum(B)))

                    End Select

                End If

            Next

            Return FullString
        End If
    End Function

    ''' <summary>
    ''' Builds words for 0 to 999 from separate hundreds, tens and units digits. Every tens or units
    ''' piece starts with the 3-character joiner " و ", and that joiner is removed later when there
    ''' is no hundreds word.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim Counter, A, B As Long
        Dim Stri As String = ""
        Dim ThreeDigit(2) As Byte
        ' A is the digit count and decides how many digits are copied, and whether the leading
        ' joiner must be stripped at the end.
        A = Len(Trim(Str(Number)))

        If Number = 0 Then Return ""
        If Number = 100 Then Return "يكصد"
        If A = 2 Then ThreeDigit(0) = 0
        If A = 1 Then ThreeDigit(0) = 0 : ThreeDigit(1) = 0

        ' Copies digits right to left, so ThreeDigit(2) is units, (1) is tens and (0) is hundreds;
        ' positions beyond A stay 0. For example, 45 gives 0, 4, 5.
        For B = 1 To A
            ThreeDigit(2 - B + 1) = Mid(Trim(Str(Number)), A - B + 1, 1)
        Next

        Select Case ThreeDigit(0)
            Case 1
                Stri = "يكصد"
            Case 2
                Stri = "دويست"
            Case 3
                Stri = "سيصد"
            Case 4
                Stri = "چهارصد"
            Case 5
                Stri = "پانصد"
            Case 6
                Stri = "ششصد"
            Case 7
                Stri = "هفتصد"
            Case 8
                Stri = "هشتصد"
            Case 9
                Stri = "نهصد"
        End Select

        ' A tens digit of 1 picks a single word for 10 to 19 from the units digit, so the units
        ' step below is skipped for it.
        Select Case ThreeDigit(1)
            Case 1
                Select Case ThreeDigit(2)

                    Case 0
                        Stri = Stri & " و ده"
                    Case 1
                        Stri = Stri & " و يازده"
                    Case 2
                        Stri = Stri & " و دوازده"
                    Case 3
                        Stri = Stri & " و سيزده"
                    Case 4
                        Stri = Stri & " و چهارده"
                    Case 5
                        Stri = Stri & " و پانزده"
                    Case 6
                        Stri = Stri & " و شانزده"
                    Case 7
                        Stri = Stri & " و هفده"
                    Case 8
                        Stri = Stri & " و هجده"
                    Case 9
                        Stri = Stri & " و نوزده"
                End Select
            Case 2
                Stri = Stri & " و بيست"
            Case 3
                Stri = Stri & " و سي"
            Case 4
                Stri = Stri & " و چهل"
            Case 5
                Stri = Stri & " و پنجاه"
            Case 6
                Stri = Stri & " و شصت"
            Case 7
                Stri = Stri & " و هفتاد"
            Case 8
                Stri = Stri & " و هشتاد"
            Case 9
                Stri = Stri & " و نود"
        End Select

        If ThreeDigit(1) <> 1 Then
            Select Case ThreeDigit(2)
                Case 1
                    Stri = Stri & " و يك"
                Case 2
                    Stri = Stri & " و دو"
                Case 3
                    Stri = Stri & " و سه"
                Case 4
                    Stri = Stri & " و چهار"
                Case 5
                    Stri = Stri & " و پنج"
                Case 6
                    Stri = Stri & " و شش"
                Case 7
                    Stri = Stri & " و هفت"
                Case 8
                    Stri = Stri & " و هشت"
                Case 9
                    Stri = Stri & " و نه"
            End Select
        End If

        ' With fewer than three digits there is no hundreds word, so Mid from position 4 drops the
        ' leading " و ". For example, 45 gives " و چهل و پنج", which becomes "چهل و پنج".
        Stri = IIf(A < 3, Mid(Stri, 4, Len(Stri) - 3), Stri)

        Return Stri
    End Function

    ''' <summary>
    ''' Same flow as print but for the gabz_a_r_amvals report. It has no record check and no Try,
    ''' and it also passes TadadAshar, TadadMablagVahed and name4.
    ''' </summary>
    Private Sub prints()

        ' Only amounts of up to 15 characters get words; longer input stores an empty mab.
        If Len(Trim(TextBox4.Text)) < 16 Then
            Dim mab As String
            ' Splits the amount: the part before the last three digits, padded with "000", goes to
            ' Adad, and the last three digits go to Three. For example, "1234567" becomes
            ' Adad("1234000") & " و " & Three(567) & " ریال".
            If Len(Trim(TextBox4.Text)) > 3 Then
                ' If the last three digits are all zero, Three returns "", so the joiner is left
                ' out, as in "5000", which gives only Adad's words.
                If Trim(Me.Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                    mab = Me.Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " ریال"
                Else
                    mab = Me.Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " و " & Me.Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) & " ریال"
                End If
            Else
                ' Amounts of three digits or fewer need only Three; Val makes an empty box 0,
                ' which yields an empty word part.
                mab = Me.Three(Trim(Val(TextBox4.Text))) & " ریال"
            End If
            Dim qacc = New System.Data.SqlClient.SqlCommand
            qacc.Connection = Form_voroda.con
            ' The UPDATE has no WHERE clause, so every row of mab receives the same text.
            ' ExecuteNonQuery needs Form_voroda.con to be open already.
            qacc.CommandText = " update mab set mab=@mab "
            qacc.CommandType = CommandType.Text
            qacc.Parameters.AddWithValue("@mab", mab)
            qacc.ExecuteNonQuery()
        Else
            Dim qacc = New System.Data.SqlClient.SqlCommand
            qacc.Connection = Form_voroda.con
            qacc.CommandText = " update mab set mab=@mab "
            qacc.CommandType = CommandType.Text
            qacc.Parameters.AddWithValue("@mab", "")
            qacc.ExecuteNonQuery()
        End If
        Dim rep As New gabz_a_r_amvals
        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim s3 As String = ""
        Dim n1 As String = ""
        Dim n2 As String = ""
        Dim n3 As String = ""
        Dim n4 As String = ""
        Dim dt As New DataTable
        ' Single quotes are doubled because the date is spliced into SQL string literals below.
        Dim Date1 As String = Replace(TextBox2.Text, "'", "''")
        ' Each of the four lookups takes the first row whose date_as..date_ta range contains the
        ' form's date for one amzakonade value, with all code columns '0'. When there is no match,
        ' that title and name stay empty.
        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & Date1 & "' and date_ta>='" & Date1 & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            s1 = Trim(dt.Rows(0).Item(0).ToString)
            n1 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & Date1 & "' and date_ta>='" & Date1 & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            s2 = Trim(dt.Rows(0).Item(0).ToString)
            n2 = Trim(dt.Rows(0).Item(1).ToString)
        End If


        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & Date1 & "' and date_ta>='" & Date1 & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            s3 = Trim(dt.Rows(0).Item(0).ToString)
            n3 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        ' Only the name column is used for this role.
        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & Date1 & "' and date_ta>='" & Date1 & "' and amzakonade=N'کارپرداز'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            n4 = Trim(dt.Rows(0).Item(1).ToString)
        End If
        rep.SetParameterValue("samat1", s1)
        rep.SetParameterValue("name1", n1)
        rep.SetParameterValue("samat2", s2)
        rep.SetParameterValue("name2", n2)
        rep.SetParameterValue("samat3", s3)
        rep.SetParameterValue("name3", n3)

        rep.SetParameterValue("TadadAshar", TadadAshar)
        rep.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
        rep.SetParameterValue("name4", n4)

        rep_set.seting(rep, "", "", "", "")
        Dim sala As String = ""
        Dim dtsala As New DataTable
        ' Collects every sal_mali code for the current Classfrm.code_dy; the code_dy<>'' test
        ' means an empty code_dy matches no row.
        dtsala = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Replace(Classfrm.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dtsala.Rows.Count > 0 Then
            For i As Integer = 0 To dtsala.Rows.Count - 1
                If i = 0 Then
                    ' Builds an OR chain in Crystal formula syntax. For example, codes 3 and 5
                    ' give " and ( {SoratjalaseTahvil.salmali}=3 or {SoratjalaseTahvil.salmali}=5
                    ' )", and no rows gives no year filter at all.
                    sala = " {SoratjalaseTahvil.salmali}=" & Val(dtsala.Rows(i)(0).ToString) & "  "
                Else
                    sala = sala & " or  {SoratjalaseTahvil.salmali}=" & Val(dtsala.Rows(i)(0).ToString) & "  "
                End If
            Next
            sala = " and (" & sala & " )"
        End If

        ' Val turns TextBox1 and TextBox7 into numeric literals, so non-numeric text becomes 0 in
        ' the formula rather than breaking its syntax.
        rep.RecordSelectionFormula = "{SoratjalaseTahvil.noe}='b'  and {SoratjalaseTahvil.code_g}=" & Val(TextBox1.Text) & " and {SoratjalaseTahvil.code_a}=" & Val(TextBox7.Text) & sala
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        ' ShowDialog blocks until the viewer form is closed.
        Form_gozaresh.ShowDialog()
    End Sub
    ''' <summary>
    ''' Main print path: it checks that the record exists, stores the amount-in-words, sets the
    ''' signer parameters, filters the soratjalasetahvil report and shows it. Any exception along
    ''' the way ends in an error message box.
    ''' </summary>
    Private Sub print()
        Try

            ' TextBox10 below 1 means the record has not been saved, so a message is shown and
            ' nothing is written or printed.
            If Val(TextBox10.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "برگه شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Same amount-in-words logic and mab update as in prints.
            If Len(Trim(TextBox4.Text)) < 16 Then
                Dim mab As String
                If Len(Trim(TextBox4.Text)) > 3 Then
                    If Trim(Me.Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) = "" Then
                        mab = Me.Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " ریال"
                    Else
                        mab = Me.Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " و " & Me.Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) & " ریال"
                    End If
                Else
                    mab = Me.Three(Trim(Val(TextBox4.Text))) & " ریال"
                End If
                Dim qacc = New System.Data.SqlClient.SqlCommand
                qacc.Connection = Form_voroda.con
                qacc.CommandText = " update mab set mab=@mab "
                qacc.CommandType = CommandType.Text
                qacc.Parameters.AddWithValue("@mab", mab)
                qacc.ExecuteNonQuery()
            Else
                Dim qacc = New System.Data.SqlClient.SqlCommand
                qacc.Connection = Form_voroda.con
                qacc.CommandText = " update mab set mab=@mab "
                qacc.CommandType = CommandType.Text
                qacc.Parameters.AddWithValue("@mab", "")
                qacc.ExecuteNonQuery()
            End If
            ' This report's formulas refer to the SoratjalaseTahvil1 table, so sala and the
            ' selection formula below use that name instead of SoratjalaseTahvil.
            Dim rep As New soratjalasetahvil
            Dim s1 As String = ""
            Dim s2 As String = ""
            Dim s3 As String = ""
            Dim n1 As String = ""
            Dim n2 As String = ""
            Dim n3 As String = ""
            Dim n4 As String = ""
            Dim dt As New DataTable
            Dim Date1 As String = Replace(TextBox2.Text, "'", "''")
            dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & Date1 & "' and date_ta>='" & Date1 & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                s1 = Trim(dt.Rows(0).Item(0).ToString)
                n1 = Trim(dt.Rows(0).Item(1).ToString)
            End If

            dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & Date1 & "' and date_ta>='" & Date1 & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                s2 = Trim(dt.Rows(0).Item(0).ToString)
                n2 = Trim(dt.Rows(0).Item(1).ToString)
            End If


            dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & Date1 & "' and date_ta>='" & Date1 & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                s3 = Trim(dt.Rows(0).Item(0).ToString)
                n3 = Trim(dt.Rows(0).Item(1).ToString)
            End If

            dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & Date1 & "' and date_ta>='" & Date1 & "' and amzakonade=N'کارپرداز'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                n4 = Trim(dt.Rows(0).Item(1).ToString)
            End If
            rep.SetParameterValue("samat1", s1)
            rep.SetParameterValue("name1", n1)
            rep.SetParameterValue("samat2", s2)
            rep.SetParameterValue("name2", n2)
            rep.SetParameterValue("samat3", s3)
            rep.SetParameterValue("name3", n3)

            rep_set.seting(rep, "", "", "", "")
            Dim sala As String = ""
            Dim dtsala As New DataTable
            dtsala = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Replace(Classfrm.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
            If dtsala.Rows.Count > 0 Then
                For i As Integer = 0 To dtsala.Rows.Count - 1
                    If i = 0 Then
                        sala = " {SoratjalaseTahvil1.salmali}=" & Val(dtsala.Rows(i)(0).ToString) & "  "
                    Else
                        sala = sala & " or  {SoratjalaseTahvil1.salmali}=" & Val(dtsala.Rows(i)(0).ToString) & "  "
                    End If
                Next
                sala = " and (" & sala & " )"
            End If

            rep.RecordSelectionFormula = "{SoratjalaseTahvil1.noe}='b'  and {SoratjalaseTahvil1.code_g}=" & Val(TextBox1.Text) & " and {SoratjalaseTahvil1.code_a}=" & Val(TextBox7.Text) & sala
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' The toolbar print button always goes through the guarded print routine.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub
End Class
