' Builds and shows a printable cheque: printNew reads one cheque row for the row selected in
' Form_Morore_Daste_Chek's grid and spells its amount and date in Persian words. It passes these
' as report parameters and then moves the report's text objects to positions computed from the
' public layout fields. Adad spells only the digits above the last three, and Three spells a value
' of up to three digits, so callers append "000" to the leading digits and join Three's words for
' the remainder. The dt field is filled by printNew and read by h_date, so h_date only works after
' the query has run. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_ChapChek1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' printNew detaches and disposes this viewer's previous report before assigning the new one.
    ''' </summary>
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer

    ''' <summary>
    ''' Layout values read by printNew through Val and scaled by 566.82572: v_ch sets the shared
    ''' left margin, each v_ field adds to an object's Left, and each h_ field sets its Top.
    ''' </summary>
    Public v_ch, v_mab_nagde, h_mab_nagde, v_mab_h, h_mab_h, v_date_h, h_date_h, v_date_a, h_date_a, v_vagh, h_vagh As Decimal

    ''' <summary>
    ''' Splits the number into three-digit groups and writes each non-zero group as Three's words
    ''' followed by its scale word, joining groups with " و ".
    ''' </summary>
    Public Shared Function Adad(ByVal Number As Double) As String
        If Number = 0 Then Adad = "صفر" : Exit Function
        Dim Norm() As Double
        ReDim Norm(4)
        Dim strNumber As String
        Dim L, j, K As Byte
        Dim Negative As Boolean
        ' Str gives a leading space for non-negative values, which Trim removes; a minus sign
        ' still counts toward L.
        strNumber = Trim(Str(Number))
        L = Len(strNumber)
        If L > 15 Then Adad = "بسيار بزرگ" : Exit Function
        ' Padding to 15 characters fixes where each three-character group sits, whatever the
        ' original length.
        For j = 1 To 15 - L
            strNumber = "0" & strNumber
        Next j
        ' K is the group count rounded up, for example L=4 gives Int(1.333+0.99)=2, capped at 4.
        K = Int(L / 3 + 0.99)
        If K > 4 Then K = 4
        ' j=1 reads characters 10-12 into Norm(4), and j=4 reads characters 1-3 into Norm(1);
        ' characters 13-15 are never read and Norm(0) stays zero, so the last three digits never
        ' appear in the result.
        For j = 1 To K
            Norm(4 - j + 1) = Val(Mid(strNumber, 3 * (4 - j) + 1, 3))
        Next j
        ' Despite its name, this flag records that a group has been written, so each later group
        ' is prefixed with " و ".
        Negative = False
        strNumber = ""
        For j = 0 To 4
            If Norm(j) <> 0 Then
                ' Norm(1) gets the trillion word, Norm(2) billion, Norm(3) million and Norm(4)
                ' thousand.
                Select Case j - 1
                    Case 0
                        strNumber = strNumber & Three(Norm(j)) & " تريليون"
                        Negative = True
                    Case 1
                        strNumber = strNumber & IIf(Negative, " و ", "") & Three(Norm(j)) & " ميليارد"
                        Negative = True
                    Case 2
                        strNumber = strNumber & IIf(Negative, " و ", "") & Three(Norm(j)) & " ميليون"
                        Negative = True
                    Case 3
                        strNumber = strNumber & IIf(Negative, " و ", "") & Three(Norm(j)) & " هزار"
                        Negative = True
                    Case 4
                        strNumber = strNumber & IIf(Negative, " و ", "") & Three(Norm(j))
                End Select
            End If
        Next j
        ' For example, 2500000 (L=7, K=3) gives Norm(3)=2 and Norm(4)=500, so the result is "دو
        ' ميليون و پانصد هزار".
        Adad = strNumber

    End Function

    ''' <summary>
    ''' Expects 0 to 999: hundreds, tens and units digits go into Norm(0..2), and each part is added
    ''' with a leading " و ".
    ''' </summary>
    Public Shared Function Three(ByVal Number As Integer) As String
        Dim j, k As Long
        Dim strWords As String = ""
        Dim Norm(2) As Byte
        ' A value of four or more digits would make the loop below index Norm below zero and
        ' throw.
        k = Len(Trim(Str(Number)))
        If Number = 0 Then
            Three = ""
            Exit Function
        End If
        If Number = 100 Then
            Three = "يكصد"
            Exit Function
        End If
        If k = 2 Then Norm(0) = 0
        If k = 1 Then Norm(0) = 0 : Norm(1) = 0
        ' Each digit character is converted to Byte from the right, so 215 gives Norm(0)=2,
        ' Norm(1)=1 and Norm(2)=5.
        For j = 1 To k
            Norm(2 - j + 1) = Mid(Trim(Str(Number)), k - j + 1, 1)
        Next j
        ' When there is no hundreds digit, Norm(0)-1 is -1 and no case matches, leaving strWords
        ' empty.
        Select Case Norm(0) - 1
            Case 0
                strWords = "يكصد"
            Case 1
                strWords = "دويست"
            Case 2
                strWords = "سيصد"
            Case 3
                strWords = "چهارصد"
            Case 4
                strWords = "پانصد"
            Case 5
                strWords = "ششصد"
            Case 6
                strWords = "هفتصد"
            Case 7
                strWords = "هشتصد"
            Case 8
                strWords = "نهصد"
        End Select

        ' A tens digit of 1 picks a teen word from the units digit; other tens digits add their
        ' tens word.
        Select Case Norm(1) - 1
            Case 0
                Select Case Norm(2)
                    Case 0
                        strWords = strWords & " و ده"
                    Case 1
                        strWords = strWords & " و يازده"
                    Case 2
                        strWords = strWords & " و دوازده"
                    Case 3
                        strWords = strWords & " و سيزده"
                    Case 4
                        strWords = strWords & " و چهارده"
                    Case 5
                        strWords = strWords & " و پانزده"
                    Case 6
                        strWords = strWords & " و شانزده"
                    Case 7
                        strWords = strWords & " و هفده"
                    Case 8
                        strWords = strWords & " و هجده"
                    Case 9
                        strWords = strWords & " و نوزده"
                End Select
            Case 1
                strWords = strWords & " و بيست"
            Case 2
                strWords = strWords & " و سي"
            Case 3
                strWords = strWords & " و چهل"
            Case 4
                strWords = strWords & " و پنجاه"
            Case 5
                strWords = strWords & " و شصت"
            Case 6
                strWords = strWords & " و هفتاد"
            Case 7
                strWords = strWords & " و هشتاد"
            Case 8
                strWords = strWords & " و نود"
        End Select

        ' For the teens the units digit is already part of the teen word, so it is skipped here.
        If Norm(1) <> 1 Then
            Select Case Norm(2) - 1
                Case 0
                    strWords = strWords & " و يك"
                Case 1
                    strWords = strWords & " و دو"
                Case 2
                    strWords = strWords & " و سه"
                Case 3
                    strWords = strWords & " و چهار"
                Case 4
                    strWords = strWords & " و پنج"
                Case 5
                    strWords = strWords & " و شش"
                Case 6
                    strWords = strWords & " و هفت"
                Case 7
                    strWords = strWords & " و هشت"
                Case 8
                    strWords = strWords & " و نه"
            End Select
        End If
        ' Below three digits there is no hundreds word, so the text starts with the three
        ' characters " و ", which Mid removes: 7 gives " و هفت", then "هفت"; 215 keeps "دويست و
        ' پانزده".
        strWords = IIf(k < 3, Mid(strWords, 4, Len(strWords) - 3), strWords)
        Three = strWords
    End Function


    ''' <summary>
    ''' These hold the year, day and month words and keep their values between calls.
    ''' </summary>
    Dim s1, s2, s3 As String
    ''' <summary>
    ''' Assigned by printNew's query; h_date reads row 0 of it, so calling h_date first fails on
    ''' Nothing.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' Reads column 1 by position: year from characters 1-4, month from 6-7 and day from 9-10.
    ''' </summary>
    Function h_date() As String
        Dim shomare_mah As Double
        Dim sal As String = Mid(Trim(dt.Rows(0).Item(1).ToString), 1, 4)
        Dim mah As String = Mid(Trim(dt.Rows(0).Item(1).ToString), 6, 2)
        Dim rooz As String = Mid(Trim(dt.Rows(0).Item(1).ToString), 9, 2)
        s2 = ""
        ' A four-character year such as "1402" gives Adad("1000") & " و " & Three("402"), that is
        ' "يك هزار و چهارصد و دو"; for "2000", Three of the remainder is empty and only Adad's
        ' words are used.
        If Len(Trim(sal)) > 3 Then
            If Trim(Three(Mid(Trim(sal), Len(Trim(sal)) - 2, 3))) = "" Then
                s1 = Adad(Mid(Trim(sal), 1, Len(Trim(sal)) - 3) & "000")
            Else
                s1 = Adad(Mid(Trim(sal), 1, Len(Trim(sal)) - 3) & "000") & " و " & Three(Mid(Trim(sal), Len(Trim(sal)) - 2, 3))
            End If
        Else
            s1 = Three(Trim(Val(sal)))
        End If

        s2 = Three(Trim(Val(rooz)))

        ' A month outside 1 to 12 leaves s3 with the previous call's name, or Nothing on the first
        ' call.
        shomare_mah = Val(mah)
        If shomare_mah = 1 Then
            s3 = "فروردین"
        ElseIf shomare_mah = 2 Then
            s3 = "اردیبهشت"
        ElseIf shomare_mah = 3 Then
            s3 = "خرداد"
        ElseIf shomare_mah = 4 Then
            s3 = "تیر"
        ElseIf shomare_mah = 5 Then
            s3 = "مرداد"
        ElseIf shomare_mah = 6 Then
            s3 = "شهریور"
        ElseIf shomare_mah = 7 Then
            s3 = "مهر"
        ElseIf shomare_mah = 8 Then
            s3 = "آبان"
        ElseIf shomare_mah = 9 Then
            s3 = "آذر"
        ElseIf shomare_mah = 10 Then
            s3 = "دی"
        ElseIf shomare_mah = 11 Then
            s3 = "بهمن"
        ElseIf shomare_mah = 12 Then
            s3 = "اسفند"


        End If
        ' Result order is day, month, year; for "1402/05/09" it starts "نه مرداد".
        Return s2 & " " + s3 + " " & s1
    End Function

    ''' <summary>
    ''' Replaces the viewer's report with a new chek_malatnew1 built from the selected cheque row.
    ''' </summary>
    Sub printNew()
        Try
            ' Disposes the previous report first; any error while doing so is ignored, so the new
            ' report is still built.
            Dim oldReport As ReportDocument = TryCast(CrystalReportViewer1.ReportSource, ReportDocument)
            CrystalReportViewer1.ReportSource = Nothing
            If oldReport IsNot Nothing Then
                oldReport.Close()
                oldReport.Dispose()
            End If
        Catch ex As Exception

        End Try
        Try
            ' Grid cells 8 to 13 and cell 2 go through Val, so non-numeric text becomes 0; text
            ' values have quotes doubled, and the last three columns always come back as empty
            ' strings.
            dt = objDbfunctions.FunQry("select mablagd as mab_bas,date_chd as dae_ch,babatd as vagh,'' as ShomareSheba,'' as Nazadebank,'' as sharh_articl from show_moror_dasta_chek  where salmali='" & Replace(set_data.id_salmali.ToString, "'", "''") & "' and code_gb=" & Val(Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(8).Value.ToString)) & "and code_kb=" & Val(Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(9).Value.ToString)) & " and code_mb=" & Val(Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(10).Value.ToString)) & " and code_tb=" & Val(Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(11).Value.ToString)) & " and code_t2b=" & Val(Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(12).Value.ToString)) & " and code_d=" & Val(Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(13).Value.ToString)) & " and sh_chek=" & Val(Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "  and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)

            Dim ss2, ss4, ss6 As String
            ' The amount in words uses the same split as the year in h_date: 2500000 has last
            ' three digits "000", so only Adad's words plus " ریال" are used.
            If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
                If Trim(Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) = "" Then
                    ss2 = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " ریال"
                Else
                    ss2 = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " و " & Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)) & " ریال"
                End If
            Else
                ss2 = Three(Trim(dt.Rows(0).Item(0).ToString)) & " ریال"
            End If
            ' Each parameter name passed below must exist in the report, or SetParameterValue
            ' throws into the Catch.
            Dim myreport As New chek_malatnew1
            myreport.SetParameterValue("date_a", Trim(dt.Rows(0).Item(1).ToString))
            ' Commas are removed before CDec; 2500000 is written as "2,500,000" followed by the
            ' literal "###".
            myreport.SetParameterValue("mab_a", Format(CDec(Replace(Trim(dt.Rows(0).Item(0).ToString), ",", "")), "###,###,###,###,###,###,###,###") & "###")
            myreport.SetParameterValue("date_h", h_date())


            myreport.SetParameterValue("mab_h", "###" & ss2)
            Dim vagh As String = ""
            ' By default vagh is column 2 followed by the literal "###".
            vagh = Trim(dt.Rows(0).Item(2).ToString) & "###"
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (Fensaro.set_data.name_shercatAsli = "بخشداری تبریز" Or Fensaro.set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or Fensaro.set_data.name_shercatAsli = "بخشداری باسمنج") Then
                Dim ir As String = ""
                If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then
                    ir = "IR"
                End If
                vagh = "خودتان جهت واریز بحساب شماره " + ir + Trim(dt.Rows(0).Item("ShomareSheba").ToString) + " بنام " + Trim(dt.Rows(0).Item(2).ToString) + " نزد بانک " + Trim(dt.Rows(0).Item("Nazadebank").ToString) + " انتقال بطریق حواله پایا بابت " + Trim(dt.Rows(0).Item("sharh_articl").ToString) + "###"
            End If

            myreport.SetParameterValue("vagh", vagh)
            ss2 = myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(0).Name
            ss4 = myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(1).Name
            ss6 = myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(2).Name

            Dim a1 As String = myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(3).Name
            Dim a2 As String = myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(4).Name

            Dim a4 As String = myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(5).Name


            ' For example, v_ch=17 gives Int(4*566.82572/2)=Int(1133.65)=1133, which is added to
            ' every object's Left below.
            Dim leftMargin As Integer = Int((21 - Val(v_ch)) * 566.82572 / 2)
            ' Objects are addressed by index in the first section, so their order in
            ' chek_malatnew1 decides which object each layout value moves.
            myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(3).Left = leftMargin

            myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(4).Left = leftMargin + Int(Val(v_mab_nagde) * 566.82572)
            myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(4).Top = Int(Val(h_mab_nagde) * 566.82572)
            ' Fixed offsets are subtracted after scaling: v_date_a=10 gives
            ' Int(5668.2572-2834)=2834 plus leftMargin, and Tops drop by 170.
            myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(5).Left = leftMargin + Int(Val(v_date_a) * 566.82572 - 2834)
            myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(5).Top = Int(Val(h_date_a) * 566.82572 - 170)
            myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(0).Left = leftMargin + Int(Val(v_mab_h) * 566.82572 - 7000)
            myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(0).Top = Int(Val(h_mab_h) * 566.82572 - 170)
            myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(1).Left = leftMargin + Int(Val(v_vagh) * 566.82572 - 7000)
            myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(1).Top = Int(Val(h_vagh) * 566.82572 - 170)

            myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(2).Left = leftMargin + Int(Val(v_date_h) * 566.82572 - 6000)
            myreport.ReportDefinition.Sections.Item(0).ReportObjects.Item(2).Top = Int(Val(h_date_h) * 566.82572 - 170)
            Dim aa As Integer = leftMargin + Int(Val(h_date_h) * 566.82572)


            ' Any exception above, including an empty result at dt.Rows(0), leaves the viewer
            ' empty and its message is shown to the user.
            CrystalReportViewer1.ReportSource = myreport
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
