' Date, amount and leave-balance helpers for dates kept as "yyyy/mm/dd" strings, where the code
' fixes month lengths at 31 days for months 1–6, 30 for months 7–11 and 29 for month 12. Date
' arithmetic converts the string with shamsi_to_miliadi.tabdil and DateValue, uses the .NET
' DateAdd and DateDiff, then rebuilds a string with MiladiToShamsi.tabdil. The validation
' functions show a PMsgBox error and return False. Data comes through objDbfunctions.FunQry and
' Exec_SP. The leave functions take ceiling and reserve values from the morakhasie_motabar
' procedure and subtract used leave summed from For_morakhasi_rafte_jadid, working in minutes
' through convert_to_Min. Option Compare Text makes every string comparison and string Select Case
' below use text comparison, including the ordering checks on date strings.
Option Compare Text

Partial Public Class DateFunction
    ''' <summary>
    ''' Splits the trimmed amount into its last three characters and the rest. For more than three
    ''' characters, Form_sanad_ha1a.Adad gets the leading part padded with "000" and
    ''' Form_sanad_ha1a.Three gets the tail. For example "1250500" sends "1250000" to Adad and "500"
    ''' to Three. The two are joined with " و " unless Three returns blank, as it would for a tail
    ''' such as "000". Shorter input goes to Three alone after Val, so non-numeric text becomes "0".
    ''' </summary>
    Public Shared Function mablaghorofi(ByVal mablag As String) As String
        Dim mablaghorofi_out As String = ""

        If Len(Trim(mablag)) > 3 Then
            ' Mid takes the three characters from position Len-2, which are always the last three
            ' once the length is greater than 3.
            If Trim(Form_sanad_ha1a.Three(Mid(Trim(mablag), Len(Trim(mablag)) - 2, 3))) = "" Then
                mablaghorofi_out = Form_sanad_ha1a.Adad(Mid(Trim(mablag), 1, Len(Trim(mablag)) - 3) & "000") & " ریال"
            Else

                mablaghorofi_out = Form_sanad_ha1a.Adad(Mid(Trim(mablag), 1, Len(Trim(mablag)) - 3) & "000") & " و " & Form_sanad_ha1a.Three(Mid(Trim(mablag), Len(Trim(mablag)) - 2, 3)) & " ریال"
            End If
        Else
            mablaghorofi_out = Form_sanad_ha1a.Three(Trim(Val(mablag))) & " ریال"
        End If

        mablaghorofi = mablaghorofi_out
    End Function

    ''' <summary>
    ''' Turns a month count into days by walking forward from the month in characters 6–7 of tarikh.
    ''' Each step adds that month's length and moves to the next month, with 12 wrapping to 1.
    ''' Example: "1402/06/15" with mounth 2 adds 31 for month 6, then 30 for month 7, so 61 days go
    ''' to DateAdd. A zero or negative count adds nothing, so the date only makes the round trip
    ''' through both conversions. Any exception is swallowed and "" is returned.
    ''' </summary>
    Public Shared Function ShamsiDateAdd(ByVal tarikh As String, ByVal mounth As Integer) As String
        Dim moteghayer As Integer = 0
        Dim rooz As Integer = 0
        Dim miladi_new As Date
        Dim ShamsiDateAdd_out As String = ""
        Try
            moteghayer = Val(Mid(Trim(tarikh), 6, 2))
            If mounth > 0 Then
                For i As Integer = 1 To mounth
                    Select Case moteghayer
                        Case 12
                            rooz = rooz + 29
                            moteghayer = 1
                        ' Case Is < 7 also catches month 0, which is what Val gives when
                        ' characters 6–7 are not numeric, so such input counts as a 31-day month.
                        Case Is < 7
                            rooz = rooz + 31
                            moteghayer = moteghayer + 1
                        Case Else
                            rooz = rooz + 30
                            moteghayer = moteghayer + 1
                    End Select
                Next
            End If
            ' The day total is applied to the converted Date, so rollover across months and years
            ' is left to DateAdd and the back-conversion rather than to the month walk.
            miladi_new = DateAdd(DateInterval.Day, rooz, DateValue(shamsi_to_miliadi.tabdil(tarikh)))

            ShamsiDateAdd_out = MiladiToShamsi.tabdil(miladi_new.Year, miladi_new.Month, miladi_new.Day)
        Catch ex As Exception

        End Try

        ShamsiDateAdd = ShamsiDateAdd_out
    End Function

    ''' <summary>
    ''' The loop leaves rooz equal to day when day is positive and 0 otherwise. One day is then
    ''' dropped when the offset exceeds the length of the starting month. Example: a date in month
    ''' 12 with day 40 moves 39 days, while day 29 moves exactly 29. As in ShamsiDateAdd, any
    ''' failure returns "".
    ''' </summary>
    Public Shared Function ShamsiDateAdd_day(ByVal tarikh As String, ByVal day As Integer) As String
        Dim moteghayer As Integer = 0
        Dim rooz As Integer = 0
        Dim miladi_new As Date
        Dim ShamsiDateAdd_out As String = ""
        Try
            moteghayer = Val(Mid(Trim(tarikh), 6, 2))
            If day > 0 Then
                For i As Integer = 1 To day

                    rooz = rooz + 1
                Next
            End If
            Select Case moteghayer
                Case 12
                    If rooz > 29 Then
                        rooz = rooz - 1
                    End If

                Case Is < 7
                    If rooz > 31 Then
                        rooz = rooz - 1
                    End If
                Case Else
                    If rooz > 30 Then
                        rooz = rooz - 1
                    End If

            End Select

            miladi_new = DateAdd(DateInterval.Day, rooz, DateValue(shamsi_to_miliadi.tabdil(tarikh)))

            ShamsiDateAdd_out = MiladiToShamsi.tabdil(miladi_new.Year, miladi_new.Month, miladi_new.Day)
        Catch ex As Exception

        End Try

        ShamsiDateAdd_day = ShamsiDateAdd_out
    End Function

    ''' <summary>
    ''' Returns tarikh1 minus tarikh2 in days, so the result is positive when tarikh1 is later.
    ''' Example: tarikh1 ten days after tarikh2 gives 10. A conversion error is swallowed and 0 is
    ''' returned, which cannot be told apart from equal dates.
    ''' </summary>
    Public Shared Function ShamsiDateSub(ByVal tarikh1 As String, ByVal tarikh2 As String) As Long
        Dim ShamsiDateSub_out As Long = 0
        Try
            ShamsiDateSub_out = DateDiff(DateInterval.Day, DateValue(shamsi_to_miliadi.tabdil(tarikh2)), DateValue(shamsi_to_miliadi.tabdil(tarikh1)))
        Catch ex As Exception

        End Try
        ShamsiDateSub = ShamsiDateSub_out
    End Function

    ''' <summary>
    ''' Maps 1–12 to the month name. Any other index falls through the Select and returns "".
    ''' set_shomare_mah maps the same names back to numbers.
    ''' </summary>
    Public Shared Function set_name_mah(ByVal index As Integer) As String
        Dim name_mah_out As String = ""
        Select Case index
            Case 1
                name_mah_out = "فروردین"
            Case 2
                name_mah_out = "اردیبهشت"
            Case 3
                name_mah_out = "خرداد"
            Case 4
                name_mah_out = "تیر"
            Case 5
                name_mah_out = "مرداد"
            Case 6
                name_mah_out = "شهریور"
            Case 7
                name_mah_out = "مهر"
            Case 8
                name_mah_out = "آبان"
            Case 9
                name_mah_out = "آذر"
            Case 10
                name_mah_out = "دی"
            Case 11
                name_mah_out = "بهمن"
            Case 12
                name_mah_out = "اسفند"

        End Select
        name_mah_out = name_mah_out
        Return (name_mah_out)

    End Function

    ''' <summary>
    ''' The date string is converted and assigned straight to a Date with no Try, so an
    ''' unconvertible string raises to the caller instead of returning "".
    ''' </summary>
    Public Shared Function dayeOfWeek_rooz(ByVal shamsi_date As String) As String
        Dim miladiDate As Date
        miladiDate = shamsi_to_miliadi.tabdil(Trim(shamsi_date))
        Dim date_to_day_out As String = ""
        ' DayOfWeek numbers Sunday as 0 through Saturday as 6, so Case 6 is the first day of the
        ' week listed here and Case 5 the last.
        Select Case Val(miladiDate.DayOfWeek)
            Case 6
                date_to_day_out = "شنبه"
            Case 0
                date_to_day_out = "یکشنبه"
            Case 1
                date_to_day_out = "دوشنبه"
            Case 2
                date_to_day_out = "سه شنبه"
            Case 3
                date_to_day_out = "چهار شنبه"
            Case 4
                date_to_day_out = "پنج شنبه"
            Case 5
                date_to_day_out = "جمعه"

        End Select
        dayeOfWeek_rooz = date_to_day_out
    End Function

    ''' <summary>
    ''' Reads the shoro column for the given code from p_sal_mali and returns its first four
    ''' characters as a number, which is the year in the yyyy/mm/dd layout. With no matching row the
    ''' function returns the Integer default of 0.
    ''' </summary>
    Public Shared Function sale_salmali(ByVal cod As Integer) As Integer

        Dim dt_p_sal_mali As New DataTable
        Dim sal_salmali_out As Integer

        dt_p_sal_mali = objDbfunctions.FunQry("select shoro from p_sal_mali where code='" & cod & "' ", ClsFunction.DataType.DataTable)
        If dt_p_sal_mali.Rows.Count > 0 Then
            sal_salmali_out = Val(Mid(Trim(dt_p_sal_mali.Rows(0)(0).ToString), 1, 4))
        End If


        sale_salmali = sal_salmali_out

    End Function

    ''' <summary>
    ''' True only when sal_mali has a row for the current set_data.id_salmali whose shoro..payan
    ''' range contains tarikh. The comparison is done on strings in SQL, so it orders correctly only
    ''' when every date is zero-padded to the same yyyy/mm/dd width.
    ''' </summary>
    Public Shared Function datein_salmali(ByVal tarikh As String) As Boolean
        Dim sal_mali() As String
        Dim datein_salmali_out As Boolean = True
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select shoro from sal_mali where shoro<='" & Replace(tarikh, "'", "''") & "' and payan>='" & Replace(tarikh, "'", "''") & "' AND code='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            datein_salmali_out = False
        End If
        datein_salmali = datein_salmali_out
    End Function

    ''' <summary>
    ''' Builds "sal/mm/dd" and zero-pads month and day to two characters. An empty rooz or "akharin"
    ''' means the last day of the month from rooz_count, so ("1402","12","") gives "1402/12/29" and
    ''' ("1402","7","1") gives "1402/07/01". The year is passed through unchanged.
    ''' </summary>
    Public Shared Function date_rooz(ByVal sal As String, ByVal mah As String, ByVal rooz As String) As String
        If rooz = "" Or rooz = "akharin" Then
            rooz = rooz_count(Val(mah)).ToString
        End If

        If mah.Length < 2 Then
            mah = "0" & mah
        End If
        If rooz.Length < 2 Then
            rooz = "0" & rooz
        End If
        date_rooz = sal & "/" & mah & "/" & rooz
    End Function

    ''' <summary>
    ''' Inverse of set_name_mah. A name that matches no case returns 0. Because of Option Compare
    ''' Text, the match uses text comparison rather than exact binary equality.
    ''' </summary>
    Public Shared Function set_shomare_mah(ByVal name_mah As String) As Integer
        Dim set_shomare_mah_out As Integer = 0
        Select Case name_mah
            Case "فروردین"
                set_shomare_mah_out = 1
            Case "اردیبهشت"
                set_shomare_mah_out = 2
            Case "خرداد"
                set_shomare_mah_out = 3
            Case "تیر"
                set_shomare_mah_out = 4
            Case "مرداد"
                set_shomare_mah_out = 5
            Case "شهریور"
                set_shomare_mah_out = 6
            Case "مهر"
                set_shomare_mah_out = 7
            Case "آبان"
                set_shomare_mah_out = 8
            Case "آذر"
                set_shomare_mah_out = 9
            Case "دی"
                set_shomare_mah_out = 10
            Case "بهمن"
                set_shomare_mah_out = 11
            Case "اسفند"
                set_shomare_mah_out = 12
        End Select
        set_shomare_mah = set_shomare_mah_out
    End Function

    ''' <summary>
    ''' First rejects a date that does not convert to a valid Date. It then reads sal_system and
    ''' mah_system from p_pishfarz and rejects dates in an earlier year, or in the same year with an
    ''' earlier month. Example: a system start of 1400/05 rejects "1400/03/10" but accepts
    ''' "1400/05/01". With no p_pishfarz row, only the validity check applies.
    ''' </summary>
    Public Shared Function controle_tarikh_system(ByRef tarikh As String, ByVal onvan As String) As Boolean
        If IsDate(shamsi_to_miliadi.tabdil(Trim(tarikh))) = False Then
            PMsgBox.ShowMessage(1, " لطفا تاریخ " & onvan & " را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            controle_tarikh_system = False
            Exit Function
        End If
        Dim dt As New DataTable
        controle_tarikh_system = True
        dt = objDbfunctions.FunQry("select sal_system,mah_system from p_pishfarz ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Val returns a number, so the Mid substrings it is compared with are converted to
            ' numbers and compared numerically rather than as text.
            If Val(dt.Rows(0)(0).ToString) > Val(Mid(tarikh, 1, 4)) Or (Val(dt.Rows(0)(0).ToString) = Mid(tarikh, 1, 4) And Val(dt.Rows(0)(1).ToString) > Mid(tarikh, 6, 2)) Then
                PMsgBox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند کوچکتر از تاریخ راه اندازی سیستم باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                controle_tarikh_system = False
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' After the validity check, compares tarikh as a string with today's date, built from
    ''' dRemoteDate through MiladiToShamsi.tabdil, using the operator named by sharte_delkhah. The
    ''' default "&gt;=now" rejects past dates. A string comparison matches calendar order only when
    ''' both sides share the zero-padded yyyy/mm/dd form. An unrecognised condition string skips the
    ''' date check and returns True.
    ''' </summary>
    Public Shared Function controle_tarikh_rooz(ByRef tarikh As String, ByVal onvan As String, Optional ByVal sharte_delkhah As String = ">=now") As Boolean
        controle_tarikh_rooz = True
        If IsDate(shamsi_to_miliadi.tabdil(Trim(tarikh))) = False Then
            PMsgBox.ShowMessage(1, " لطفا تاریخ " & onvan & " را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            controle_tarikh_rooz = False
            Exit Function
        End If
        '---------------------------
        Select Case sharte_delkhah
            Case "<now"
                If tarikh >= MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then
                    PMsgBox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند بزرگتر یا مساوی تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    controle_tarikh_rooz = False
                    Exit Function
                End If
            Case ">now"
                If tarikh <= MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then
                    PMsgBox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند کوچکتر یا مساوی تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    controle_tarikh_rooz = False
                    Exit Function
                End If
            Case "<=now"
                If tarikh > MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then
                    PMsgBox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند بزرگتر از تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    controle_tarikh_rooz = False
                    Exit Function
                End If

            Case ">=now"
                If tarikh < MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then
                    PMsgBox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند کوچکتر از تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    controle_tarikh_rooz = False
                    Exit Function
                End If
        End Select
    End Function

    ''' <summary>
    ''' Month-level overload. It builds "yyyy/mm" from sal and mah and compares it with the first
    ''' seven characters of today's date, so sal 1402 and mah 3 become "1402/03". There is no
    ''' validity check on sal or mah here. In the "&gt;=now" case alone, an empty onvan suppresses
    ''' the message while the function still returns False.
    ''' </summary>
    Public Shared Function controle_tarikh_rooz(ByRef sal As Integer, ByRef mah As Integer, ByVal onvan As String, Optional ByVal sharte_delkhah As String = ">=now") As Boolean
        controle_tarikh_rooz = True
        Dim tarikh As String = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
        tarikh = Trim(Mid(tarikh, 1, 7))
        Dim tarihk_mah As String = ""
        ' Zero-padding single-digit months keeps the string order equal to month order, so
        ' "1402/03" sorts before "1402/10".
        If mah < 10 Then
            tarihk_mah = sal.ToString & "/0" & mah.ToString
        Else
            tarihk_mah = sal.ToString & "/" & mah.ToString
        End If
        '---------------------------
        Select Case sharte_delkhah
            Case "<now"
                If tarihk_mah >= tarikh Then
                    PMsgBox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند بزرگتر یا مساوی تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    controle_tarikh_rooz = False
                    Exit Function
                End If
            Case ">now"
                If tarihk_mah <= tarikh Then
                    PMsgBox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند کوچکتر یا مساوی تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    controle_tarikh_rooz = False
                    Exit Function
                End If
            Case "<=now"
                If tarihk_mah > tarikh Then
                    PMsgBox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند بزرگتر از تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    controle_tarikh_rooz = False
                    Exit Function
                End If

            Case ">=now"
                If tarihk_mah < tarikh Then
                    If onvan <> "" Then
                        PMsgBox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند کوچکتر از تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If

                    controle_tarikh_rooz = False
                    Exit Function
                End If
        End Select
    End Function

    ''' <summary>
    ''' Total minutes for a days/hours/minutes triple: rooz*1440 + saat*60 + dagige. Example: 2, 3,
    ''' 15 gives 2880 + 180 + 15 = 3075.
    ''' </summary>
    Public Shared Function convert_to_Min(ByRef rooz As Integer, ByRef saat As Integer, ByRef dagige As Integer) As Integer
        Dim convert_to_Min_out As Integer = rooz * 24 * 60 + saat * 60 + dagige
        convert_to_Min = convert_to_Min_out
    End Function

    ''' <summary>
    ''' Runs the Persnel_motabar procedure for today's date and filters the returned rows in memory
    ''' on code_p. If no row matches, it shows an error and returns False. The procedure runs on
    ''' every call, whatever code_p is.
    ''' </summary>
    Public Shared Function test_personelmotabar(ByVal code_p As String) As Boolean
        test_personelmotabar = True
        Dim ta As New DataTable
        ta = objDbfunctions.Exec_SP(1, "Persnel_motabar", "@date_rooz", Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), "", 0, "", 0, "", "")
        ta.DefaultView.RowFilter = " code_p ='" & code_p & "'"
        If ta.DefaultView.Count < 1 Then
            test_personelmotabar = False
            PMsgBox.ShowMessage(1, "پرسنل فوق معتبر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Returns True and shows a message when the item named name_amel is referenced by any stored
    ''' calculation formula. It returns False when no formula refers to it or when the item itself
    ''' is not found.
    ''' </summary>
    Public Shared Function amel_in_mohasebat(ByRef name_amel As String, ByVal noe_amel As String) As Boolean

        Dim amel_in_mohaseba_out As Boolean = False

        Dim dt_Name_ebarat_mohasabati As DataTable
        Dim dt_parmeter_amel As New DataTable
        Dim etelaate_che_cheze As String = ""
        ' noe_amel is concatenated into both the table name and the column name. "karkard" reads
        ' p_av_karkard and name_karkard; any other value reads p_av_moarefi_<noe_amel> and
        ' name_<noe_amel>. Those objects must exist for the query to succeed.
        If noe_amel = "karkard" Then
            dt_parmeter_amel = objDbfunctions.FunQry("SELECT parameter FROM p_av_" & noe_amel & " WHERE name_" & noe_amel & " = N'" & Replace(name_amel, "'", "''") & "'", ClsFunction.DataType.DataTable)
        Else
            dt_parmeter_amel = objDbfunctions.FunQry("SELECT parameter FROM p_av_moarefi_" & noe_amel & " WHERE name_" & noe_amel & " = N'" & Replace(name_amel, "'", "''") & "'", ClsFunction.DataType.DataTable)
        End If

        Dim tedad_ba_amel_aval, i, tedad_ba_amel_Dovom, j, tedad_ba_amel_Sevom, k, tedad_ba_amel_charom, l, tedad_ba_amel_panjom, m, tedad_ba_amel_shesh, o As Integer


        If dt_parmeter_amel.Rows.Count < 1 Then

        Else

            '--------------------------------------------------------------
            dt_Name_ebarat_mohasabati = New DataTable
            ' Matches the item's parameter text anywhere inside ebarat_mohasabati or ebarat_sharti
            ' with LIKE '%…%'. A parameter that is a substring of a longer one therefore matches
            ' too. The same pattern repeats for the five tables below.
            dt_Name_ebarat_mohasabati = objDbfunctions.FunQry("SELECT name_mazaya FROM  p_avmazaya_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%') OR (ebarat_sharti LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%')", ClsFunction.DataType.DataTable)
            If dt_Name_ebarat_mohasabati.Rows.Count > 0 Then
                For tedad_ba_amel_aval = 0 To dt_Name_ebarat_mohasabati.Rows.Count - 1

                    ' Adds the " , " separator only after the first entry, so the joined list has
                    ' no leading comma. The same check guards every later table's entries, which
                    ' all append to the same string.
                    If Not etelaate_che_cheze = "" Then
                        etelaate_che_cheze = etelaate_che_cheze & " , "
                    End If
                    etelaate_che_cheze = etelaate_che_cheze & "محاسبات مزایای " & Trim(dt_Name_ebarat_mohasabati.Rows(tedad_ba_amel_aval)(0).ToString) & ""
                Next

            End If
            '--------------------------------------------------------------'--------------------------------------------------------------

            dt_Name_ebarat_mohasabati = objDbfunctions.FunQry("SELECT name_kosorat FROM  p_avkosorat_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%') OR (ebarat_sharti LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%')", ClsFunction.DataType.DataTable)
            If dt_Name_ebarat_mohasabati.Rows.Count > 0 Then
                For tedad_ba_amel_Dovom = 0 To dt_Name_ebarat_mohasabati.Rows.Count - 1
                    If Not etelaate_che_cheze = "" Then
                        etelaate_che_cheze = etelaate_che_cheze & " , "
                    End If
                    etelaate_che_cheze = etelaate_che_cheze & "محاسبات کسورات " & Trim(dt_Name_ebarat_mohasabati.Rows(tedad_ba_amel_Dovom)(0).ToString) & ""
                Next

            End If
            '--------------------------------------------------------------'--------------------------------------------------------------
            dt_Name_ebarat_mohasabati = objDbfunctions.FunQry("SELECT name_taahodat FROM  p_avtaahodat_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%') OR (ebarat_sharti LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%')", ClsFunction.DataType.DataTable)
            If dt_Name_ebarat_mohasabati.Rows.Count > 0 Then
                For tedad_ba_amel_Sevom = 0 To dt_Name_ebarat_mohasabati.Rows.Count - 1
                    If Not etelaate_che_cheze = "" Then
                        etelaate_che_cheze = etelaate_che_cheze & " , "
                    End If
                    etelaate_che_cheze = etelaate_che_cheze & "محاسبات تعهدات " & Trim(dt_Name_ebarat_mohasabati.Rows(tedad_ba_amel_Sevom)(0).ToString) & ""
                Next

            End If
            '--------------------------------------------------------------------------------------
            dt_Name_ebarat_mohasabati = objDbfunctions.FunQry("SELECT name_vam FROM  p_avvam_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%') OR (ebarat_sharti LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%')", ClsFunction.DataType.DataTable)
            If dt_Name_ebarat_mohasabati.Rows.Count > 0 Then
                For tedad_ba_amel_charom = 0 To dt_Name_ebarat_mohasabati.Rows.Count - 1
                    If Not etelaate_che_cheze = "" Then
                        etelaate_che_cheze = etelaate_che_cheze & " , "
                    End If
                    etelaate_che_cheze = etelaate_che_cheze & "محاسبات وام " & Trim(dt_Name_ebarat_mohasabati.Rows(tedad_ba_amel_charom)(0).ToString) & ""
                Next

            End If
            '--------------------------------------------------------------------------------------

            '--------------------------------------------------------------------------------------
            dt_Name_ebarat_mohasabati = objDbfunctions.FunQry("SELECT name_eydi FROM  p_avEydi_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%') OR (ebarat_sharti LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%')", ClsFunction.DataType.DataTable)
            If dt_Name_ebarat_mohasabati.Rows.Count > 0 Then
                For tedad_ba_amel_panjom = 0 To dt_Name_ebarat_mohasabati.Rows.Count - 1
                    If Not etelaate_che_cheze = "" Then
                        etelaate_che_cheze = etelaate_che_cheze & " , "
                    End If
                    etelaate_che_cheze = etelaate_che_cheze & "محاسبات عیدی " & Trim(dt_Name_ebarat_mohasabati.Rows(tedad_ba_amel_panjom)(0).ToString) & ""
                Next

            End If
            '--------------------------------------------------------------------------------------
            dt_Name_ebarat_mohasabati = objDbfunctions.FunQry("SELECT name_Sanavat FROM  p_avSanavat_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%') OR (ebarat_sharti LIKE N'%" & Trim(dt_parmeter_amel.Rows(0)(0).ToString) & "%')", ClsFunction.DataType.DataTable)
            If dt_Name_ebarat_mohasabati.Rows.Count > 0 Then
                For tedad_ba_amel_shesh = 0 To dt_Name_ebarat_mohasabati.Rows.Count - 1
                    If Not etelaate_che_cheze = "" Then
                        etelaate_che_cheze = etelaate_che_cheze & " , "
                    End If
                    etelaate_che_cheze = etelaate_che_cheze & "محاسبات سنوات " & Trim(dt_Name_ebarat_mohasabati.Rows(tedad_ba_amel_shesh)(0).ToString) & ""
                Next

            End If
            '--------------------------------------------------------------------------------------
            If Not etelaate_che_cheze = "" Then
                ' All six searches run before this check, so one message lists every formula that
                ' uses the item, each prefixed with its calculation category.
                PMsgBox.ShowMessage(1, "اطلاعات فوق در " & etelaate_che_cheze & " استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                amel_in_mohaseba_out = True
            Else
                amel_in_mohaseba_out = False
            End If
        End If

        amel_in_mohasebat = amel_in_mohaseba_out
    End Function
    ''' <summary>
    ''' Returns one year's remaining leave in minutes for one employment code, leave type and
    ''' person. The remaining value is the ceiling minus used leave. For past financial years it is
    ''' capped at the reserve amount. If morakhasie_motabar gives no row for the employment code and
    ''' leave type, the function exits early and returns 0.
    ''' </summary>
    Public Shared Function mande_salane(ByRef code_salmali As Integer, ByRef code_estekhdam_girande As Integer, ByRef code_morakhasi As Integer, ByRef code_p As String) As Integer
        Dim shoro, payan As String
        Dim dt As New DataTable
        Dim time_array(0, 3) As Double
        Dim jam As Integer = 0
        shoro = ""
        payan = ""

        ' Only the year is read. shoro and payan then span month 01 day 01 to month 12 day 29, the
        ' last day from rooz_count. With no row, both stay "" and Val of their year is 0.
        dt = objDbfunctions.FunQry("SELECT substring(shoro,1,4) as sal from p_sal_mali where code='" & code_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            shoro = Trim(date_rooz(Trim(dt.Rows(0)(0).ToString), "01", "01"))
            payan = Trim(date_rooz(Trim(dt.Rows(0)(0).ToString), "12", ""))
        End If
        '1-manda local
        '2-sagfe
        '3-zakhire 
        '4-beshe madrak konid

        If Val(Mid(shoro, 1, 4)) = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)) Then
            ' For the current year the procedure is asked for today's month; for any other year it
            ' is asked for month 12.
            dt = objDbfunctions.Exec_SP(2, "morakhasie_motabar", "@sal_rooz", Val(Mid(shoro, 1, 4)), "@mah_rooz", Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)), "", 0, "", "")
        Else
            dt = objDbfunctions.Exec_SP(2, "morakhasie_motabar", "@sal_rooz", Val(Mid(shoro, 1, 4)), "@mah_rooz", 12, "", 0, "", "")
        End If


        dt.DefaultView.RowFilter = " code_estekhdam='" & code_estekhdam_girande & "' and code_morakhasi='" & code_morakhasi & "' "

        Try
            ' Reading DefaultView(0) throws when the filter leaves no rows. That exception is the
            ' path to the early exit and the default 0.
            time_array(0, 0) = convert_to_Min(Val(dt.DefaultView(0).Item("sagfe_m_rooz").ToString), Val(dt.DefaultView(0).Item("sagfe_m_saat").ToString), Val(dt.DefaultView(0).Item("sagfe_m_dagige").ToString))
            time_array(0, 1) = convert_to_Min(Val(dt.DefaultView(0).Item("zakhire_m_rooz").ToString), Val(dt.DefaultView(0).Item("zakhire_m_saat").ToString), Val(dt.DefaultView(0).Item("zakhire_m_dagige").ToString))
        Catch ex As Exception
            Exit Function
        End Try

        '=====================
        dt = objDbfunctions.FunQry("select sum(Qi) from For_morakhasi_rafte_jadid('" & shoro & "','" & payan & "','" & code_salmali & "','" & code_estekhdam_girande & "') where code_p='" & Replace(code_p, "'", "''") & "' and code_morakhasi='" & code_morakhasi & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            time_array(0, 2) = Val(dt.Rows(0)(0).ToString)
        End If
        ' Example for a past year: ceiling 12000, used 3000 and reserve 7200 give 9000. That is
        ' more than 7200, so 7200 is returned. For the current or a later year, 9000 would be
        ' returned unchanged.
        If Val(Mid(shoro, 1, 4)) >= Val(Mid(Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), 1, 4)) Then
            time_array(0, 3) = time_array(0, 0) - time_array(0, 2)
        Else
            If (time_array(0, 0) - time_array(0, 2)) > time_array(0, 1) Then
                time_array(0, 3) = time_array(0, 1)
            Else
                time_array(0, 3) = time_array(0, 0) - time_array(0, 2)
            End If
        End If

        ' The Double result is implicitly converted to Integer when added to jam.
        jam = jam + time_array(0, 3)

        mande_salane = jam

    End Function

    ''' <summary>
    ''' Fixed month lengths: 31 for months up to 6, 30 for 7–11 and 29 for 12. Because Case Is &lt;=
    ''' 6 comes first, 0 and negative values also give 31, and values above 12 give 0.
    ''' </summary>
    Public Shared Function rooz_count(ByRef shomare_mah As Integer) As Integer
        Dim rooz_count_out As Integer
        Select Case shomare_mah
            Case Is <= 6
                rooz_count_out = 31
            Case Is <= 11
                rooz_count_out = 30
            Case 12
                rooz_count_out = 29
        End Select
        rooz_count = rooz_count_out
    End Function

    ''' <summary>
    ''' Month-by-month version of mande_salane over the financial year's months from p_sal_mali.
    ''' Each month is computed as in mande_salane and the results are summed. Months for which
    ''' morakhasie_motabar has no matching row are skipped, and their remainder is not counted.
    ''' </summary>
    Public Shared Function mande_mahane(ByRef code_salmali As Integer, ByRef code_estekhdam_girande As Integer, ByRef code_morakhasi As Integer, ByRef code_p As String) As Integer
        Dim shoro, payan As String
        Dim dt As New DataTable
        Dim time_array(,) As Double
        Dim avale_sal As Integer
        Dim akhare_sal As Integer
        Dim sal As Integer
        Dim i As Integer = 0
        Dim jam As Integer = 0
        dt = objDbfunctions.FunQry("SELECT substring(shoro,6,2) as avale_sal,substring(payan,6,2) as akhare_sal,substring(shoro,1,4) as sal from p_sal_mali where code='" & code_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            avale_sal = Val(dt.Rows(0)(0).ToString)
            akhare_sal = Val(dt.Rows(0)(1).ToString)
            sal = Val(dt.Rows(0)(2).ToString)
        End If

        ' One array row per month from avale_sal to akhare_sal. Example: months 1 to 12 give rows
        ' 0 to 11. With no p_sal_mali row, all three values stay 0 and the loop runs once for
        ' month 0.
        ReDim time_array(akhare_sal - avale_sal, 3)

        For j As Integer = avale_sal To akhare_sal
            ' All months are queried with the single year sal read from shoro.
            dt = objDbfunctions.Exec_SP(2, "morakhasie_motabar", "@sal_rooz", sal, "@mah_rooz", j, "", 0, "", "")

            dt.DefaultView.RowFilter = " code_estekhdam='" & code_estekhdam_girande & "' and code_morakhasi='" & code_morakhasi & "' "

            Try
                time_array(i, 0) = convert_to_Min(Val(dt.DefaultView(0).Item("sagfe_m_rooz").ToString), Val(dt.DefaultView(0).Item("sagfe_m_saat").ToString), Val(dt.DefaultView(0).Item("sagfe_m_dagige").ToString))
                time_array(i, 1) = convert_to_Min(Val(dt.DefaultView(0).Item("zakhire_m_rooz").ToString), Val(dt.DefaultView(0).Item("zakhire_m_saat").ToString), Val(dt.DefaultView(0).Item("zakhire_m_dagige").ToString))
            Catch ex As Exception
                ' i is not advanced on a skip, so the next month that does have data reuses the
                ' same array row. The row count covers every month, so indexing stays in bounds.
                Continue For

            End Try

            '=====================
            shoro = Trim(date_rooz(sal.ToString, j.ToString, "1"))
            payan = Trim(date_rooz(sal.ToString, j.ToString, ""))
            dt = objDbfunctions.FunQry("select sum(Qi) from For_morakhasi_rafte_jadid('" & shoro & "','" & payan & "','" & code_salmali & "','" & code_estekhdam_girande & "') where code_p='" & Replace(code_p, "'", "''") & "' and code_morakhasi='" & code_morakhasi & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                time_array(i, 2) = Val(dt.Rows(0)(0).ToString)
            End If
            ' The cap is waived only for months from today's month onward in the financial year
            ' stored in set_data.id_salmali. Every other month is limited to its reserve, with the
            ' same arithmetic as in mande_salane.
            If j >= Val(Mid(Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), 6, 2)) And code_salmali = Val(set_data.id_salmali.ToString) Then
                time_array(i, 3) = time_array(i, 0) - time_array(i, 2)
            Else
                If (time_array(i, 0) - time_array(i, 2)) > time_array(i, 1) Then
                    time_array(i, 3) = time_array(i, 1)
                Else
                    time_array(i, 3) = time_array(i, 0) - time_array(i, 2)
                End If

            End If

            jam = jam + time_array(i, 3)
            i = i + 1
        Next
        Return jam

    End Function
End Class
