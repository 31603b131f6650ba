' Date, leave-balance and number-to-words helpers for a program that keeps dates as yyyy/mm/dd
' strings in the Persian calendar, reading the year from characters 1–4 and the month from
' characters 6–7. Date arithmetic and weekday lookups send a date through shamsi_to_miliadi.tabdil
' into a .NET Date and back through MiladiToShamsi.tabdil. The validation methods instead compare
' the strings directly, so they rely on zero-padded fields for string order to match date order.
' The leave methods combine p_sal_mali, the morakhasie_motabar procedure and
' For_morakhasi_rafte_jadid, using date_rooz, rooz_count and convert_to_Min for period bounds and
' minute totals. Adad, Three and tabdel_harf spell amounts in Persian words, and SelectDistinct
' with three private helpers builds a distinct projection of a DataTable.
Imports Bravara

Public Class DateFunction

    ''' <summary>
    ''' Left-pads a one-digit month so it fills the mm slot, e.g. "7" gives "07" while "10" and "07"
    ''' are returned unchanged. Val turns "" or non-numeric text into 0, which gives "00".
    ''' </summary>
    Public Shared Function set_mah(ByVal mah As String) As String
        Dim s_mah As String
        s_mah = mah

        If Val(mah) < 10 Then
            s_mah = "0" & Val(mah)
        End If

        Return s_mah
    End Function

    ''' <summary>
    ''' Adds whole months by summing the length of each month passed, starting from the month in
    ''' tarikh: months 1–6 add 31 days, 7–11 add 30, and 12 adds 29 and wraps to month 1. For
    ''' example, 1402/06/15 plus 2 months adds 31 + 30 = 61 days. A zero or negative count adds
    ''' nothing and returns the same date re-rendered. Any failure returns "".
    ''' </summary>
    Public Shared Function ShamsiDateAdd(ByVal tarikh As String, ByVal mounth As Integer) As String

        Dim sharr As String = ""

        Dim shomare_day As Integer = 0

        Dim dNewdate As Date
        Dim shomare_mah As Integer
        Try
            shomare_day = 0
            ' Assumes the yyyy/mm/dd layout, because the month is read from characters 6–7 after
            ' trimming.
            shomare_mah = Val(Mid(Trim(tarikh), 6, 2))

            If mounth > 0 Then
                For f As Integer = 1 To mounth

                    Select Case shomare_mah
                        Case 12
                            shomare_day += 29
                            shomare_mah = 1
                        Case Is < 7
                            shomare_day += 31
                            shomare_mah += 1
                        Case Else
                            shomare_day += 30
                            shomare_mah += 1
                    End Select
                Next
            End If

            ' The day total is applied to the Date that DateValue parses from the
            ' shamsi_to_miliadi.tabdil result. A string it cannot parse lands in the Catch, so the
            ' method returns "".
            dNewdate = DateAdd(Microsoft.VisualBasic.DateInterval.Day, shomare_day, DateValue(shamsi_to_miliadi.tabdil(tarikh)))
            sharr = MiladiToShamsi.tabdil(dNewdate.Year, dNewdate.Month, dNewdate.Day)
        Catch ex As Exception

        End Try

        Return sharr
    End Function

    ''' <summary>
    ''' Adds a number of days. The count is lowered by one when it exceeds the length of the
    ''' starting month (29 for month 12, 31 for 1–6, 30 otherwise). For example, 45 days from
    ''' 1402/08/10 adds 44, while 20 days adds 20. A zero or negative count adds nothing. Any
    ''' failure returns "".
    ''' </summary>
    Public Shared Function ShamsiDateAdd_day(ByVal tarikh As String, ByVal day As Integer) As String

        Dim sharr As String = ""

        Dim shomare_day As Integer = 0

        Dim dNewdate As Date
        Dim shomare_mah As Integer
        Try
            shomare_day = 0
            shomare_mah = Val(Mid(Trim(tarikh), 6, 2))

            If day > 0 Then
                For f As Integer = 1 To day
                    shomare_day += 1
                Next
            End If

            Select Case shomare_mah
                Case 12
                    If shomare_day > 29 Then
                        shomare_day -= 1
                    End If
                Case Is < 7
                    If shomare_day > 31 Then
                        shomare_day -= 1
                    End If
                Case Else
                    If shomare_day > 30 Then
                        shomare_day -= 1
                    End If
            End Select

            dNewdate = DateAdd(Microsoft.VisualBasic.DateInterval.Day, shomare_day, DateValue(shamsi_to_miliadi.tabdil(tarikh)))
            sharr = MiladiToShamsi.tabdil(dNewdate.Year, dNewdate.Month, dNewdate.Day)

        Catch ex As Exception

        End Try

        Return sharr
    End Function

    ''' <summary>
    ''' Returns tarikh1 minus tarikh2 in days, so the result is positive when tarikh1 is later. It
    ''' returns 0 both for equal dates and when either date fails to convert.
    ''' </summary>
    Public Shared Function ShamsiDateSub(ByVal tarikh1 As String, ByVal tarikh2 As String) As Long

        Dim diffrence As Long = 0

        Try
            diffrence = DateDiff(DateInterval.Day, DateValue(fensaro.shamsi_to_miliadi.tabdil(tarikh2)), DateValue(fensaro.shamsi_to_miliadi.tabdil(tarikh1)))

        Catch ex As Exception

        End Try

        Return diffrence
    End Function

    ''' <summary>
    ''' Maps a month number to its Persian name. Val normalises the input, so "07", "7" and " 7" all
    ''' match. Anything outside 1–12, including "0", "7.5" or text, returns "".
    ''' </summary>
    Public Shared Function set_name_mah(ByVal index As String) As String
        Dim name_mah As String = ""
        index = Val(index).ToString()

        Select Case index
            Case "1"
                name_mah = "فروردین"
            Case "2"
                name_mah = "اردیبهشت"
            Case "3"
                name_mah = "خرداد"
            Case "4"
                name_mah = "تیر"
            Case "5"
                name_mah = "مرداد"
            Case "6"
                name_mah = "شهریور"
            Case "7"
                name_mah = "مهر"
            Case "8"
                name_mah = "آبان"
            Case "9"
                name_mah = "آذر"
            Case "10"
                name_mah = "دی"
            Case "11"
                name_mah = "بهمن"
            Case "12"
                name_mah = "اسفند"
        End Select
        name_mah = (name_mah)
        Return name_mah
    End Function

    ''' <summary>
    ''' Reverse lookup that returns the month number as a string. The Integer literals convert
    ''' implicitly to String. An exact name match is required, and an unknown name gives "0".
    ''' </summary>
    Public Shared Function set_name_mahindex(ByVal index As String) As String
        Dim name_mah_index As String = "0"

        Select Case index
            Case "فروردین"
                name_mah_index = 1
            Case "اردیبهشت"
                name_mah_index = 2
            Case "خرداد"
                name_mah_index = 3
            Case "تیر"
                name_mah_index = 4
            Case "مرداد"
                name_mah_index = 5
            Case "شهریور"
                name_mah_index = 6
            Case "مهر"
                name_mah_index = 7
            Case "آبان"
                name_mah_index = 8
            Case "آذر"
                name_mah_index = 9
            Case "دی"
                name_mah_index = 10
            Case "بهمن"
                name_mah_index = 11
            Case "اسفند"
                name_mah_index = 12
        End Select

        name_mah_index = (name_mah_index)
        Return name_mah_index
    End Function

    ''' <summary>
    ''' The weekday names are keyed by .NET DayOfWeek (Sunday = 0 … Saturday = 6), listed from
    ''' Saturday. CDate is not guarded, so a date that will not convert raises an exception to the
    ''' caller.
    ''' </summary>
    Public Shared Function dayeOfWeek_rooz(ByVal shamsi_date As String) As String
        Dim miladi_date As Date = CDate(fensaro.shamsi_to_miliadi.tabdil(Trim(shamsi_date)))
        Dim name_rooz As String = ""
        Select Case Val(miladi_date.DayOfWeek)
            Case 6
                name_rooz = "شنبه"
            Case 0
                name_rooz = "یکشنبه"
            Case 1
                name_rooz = "دوشنبه"
            Case 2
                name_rooz = "سه شنبه"
            Case 3
                name_rooz = "چهار شنبه"
            Case 4
                name_rooz = "پنج شنبه"
            Case 5
                name_rooz = "جمعه"
        End Select
        Return name_rooz
    End Function

    ''' <summary>
    ''' Returns the leading four characters of the fiscal year's shoro value as an integer, or 0
    ''' when no row has the given code.
    ''' </summary>
    Public Shared Function sale_salmali(ByVal cod As Integer) As Integer
        Dim year As Integer
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select shoro from p_sal_mali where code='" & cod & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            year = Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4))
        End If

        Return year
    End Function

    ''' <summary>
    ''' Builds a padded yyyy/mm/dd string. An empty rooz or "akharin" means the last day of the
    ''' month, e.g. ("1402", "7", "") gives "1402/07/30" and ("1402", "1", "1") gives "1402/01/01".
    ''' </summary>
    Public Shared Function date_rooz(ByVal sal As String, ByVal mah As String, ByVal rooz As String) As String
        If rooz = "" Or rooz = "akharin" Then
            Dim y As Integer = Val(mah)
            Dim roozx As Integer
            ' For month 12 the length depends on whether sal/12/30 converts to a valid date. It is
            ' 30 if so and 29 otherwise, including when the conversion throws. This uses the
            ' caller's year, whereas rooz_count checks the current fiscal year.
            If y = 12 Then
                roozx = 29
                Try
                    If IsDate(shamsi_to_miliadi.tabdil(Trim(sal) & "/12/30")) Then
                        roozx = 30
                    End If
                Catch ex As Exception

                End Try
            Else
                roozx = rooz_count(y)
            End If
            rooz = roozx.ToString
        End If
        ' Padding is by length only, so "07" stays as it is and "7" becomes "07".
        If mah.Length < 2 Then
            mah = "0" + mah
        End If
        If rooz.Length < 2 Then
            rooz = "0" + rooz
        End If
        Return sal + "/" + mah + "/" + rooz

    End Function

    ''' <summary>
    ''' Same name-to-number mapping as set_name_mahindex, but it returns an Integer, with 0 for an
    ''' unknown name.
    ''' </summary>
    Public Shared Function set_shomare_mah(ByVal name_mah As String) As Integer
        Dim index As Integer = 0

        Select Case name_mah
            Case "فروردین"
                index = 1

            Case "اردیبهشت"
                index = 2

            Case "خرداد"
                index = 3

            Case "تیر"
                index = 4

            Case "مرداد"
                index = 5

            Case "شهریور"
                index = 6

            Case "مهر"
                index = 7

            Case "آبان"
                index = 8

            Case "آذر"
                index = 9

            Case "دی"
                index = 10

            Case "بهمن"
                index = 11

            Case "اسفند"
                index = 12

        End Select
        index = index
        Return index
    End Function

    Public Shared Function tarikh_system() As String
        Dim shamsi_date As String = set_data.date_system
        shamsi_date = shamsi_date
        Return shamsi_date

    End Function

    ''' <summary>
    ''' Passes only when tarikh converts to a valid date and is not earlier than
    ''' set_data.date_system. Each failure shows an error message. Return Nothing on a Boolean
    ''' yields False, so both failure paths return False.
    ''' </summary>
    Public Shared Function controle_tarikh_system(ByRef tarikh As String, Optional ByVal onvan As String = "") As Boolean
        If Not IsDate(fensaro.shamsi_to_miliadi.tabdil(Trim(tarikh))) Then
            Pmsgbox.ShowMessage(1, " لطفا تاریخ " & onvan & " را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return Nothing
        End If
        Dim dt As New DataTable
        '----------------------------------------sharte system
        Dim check As Boolean = True
        ' This is a plain string comparison, so both values must be zero-padded yyyy/mm/dd for the
        ' order to be chronological.
        If set_data.date_system > Trim(tarikh) Then
            Pmsgbox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند کوچکتر از تاریخ راه اندازی سیستم باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' sharte_delkhah picks the rule against today's date, built from dRemoteDate through
    ''' MiladiToShamsi.tabdil. An unrecognised rule string performs no comparison and returns True.
    ''' An invalid date fails before any rule is checked.
    ''' </summary>
    Public Shared Function controle_tarikh_rooz(ByRef tarikh As String, ByVal onvan As String, Optional ByVal sharte_delkhah As String = ">=now") As Boolean
        Dim check As Boolean = True
        If Not IsDate(fensaro.shamsi_to_miliadi.tabdil(Trim(tarikh))) Then
            Pmsgbox.ShowMessage(1, " لطفا تاریخ " & onvan & " را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If

        Select Case sharte_delkhah
            Case "<now"
                ' All four rules compare strings, so tarikh must be zero-padded yyyy/mm/dd for the
                ' comparison to follow date order.
                If tarikh >= fensaro.MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then
                    Pmsgbox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند بزرگتر یا مساوی تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    check = False
                End If
            Case ">now"
                If tarikh <= fensaro.MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then
                    Pmsgbox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند کوچکتر یا مساوی تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    check = False
                End If
            Case "<=now"
                If tarikh > fensaro.MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then
                    Pmsgbox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند بزرگتر از تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    check = False
                End If
            Case ">=now"
                If tarikh < fensaro.MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then
                    Pmsgbox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند کوچکتر از تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    check = False
                End If
        End Select

        Return check

    End Function
    ''' <summary>
    ''' Year-and-month version of the check. The value is built as "yyyy/mm" and compared with the
    ''' first seven characters of today's date, e.g. sal 1402 and mah 5 give "1402/05". Only the
    ''' "&gt;=now" rule stays silent when onvan is empty; the other rules always show their message.
    ''' </summary>
    Public Shared Function controle_tarikh_rooz(ByRef sal As Integer, ByRef mah As Integer, ByVal onvan As String, Optional ByVal sharte_delkhah As String = ">=now") As Boolean
        Dim check As Boolean = True
        Dim tarikh_rooz As String = fensaro.MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
        tarikh_rooz = Trim(Mid(tarikh_rooz, 1, 7))
        Dim tarikh As String = ""
        If mah < 10 Then

            tarikh = sal.ToString + "/0" + mah.ToString

        Else
            tarikh = sal.ToString + "/" + mah.ToString
        End If

        Select Case sharte_delkhah
            Case "<now"

                If tarikh >= tarikh_rooz Then
                    Pmsgbox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند بزرگتر یا مساوی تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    check = False
                End If
            Case ">now"
                If tarikh <= tarikh_rooz Then
                    Pmsgbox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند کوچکتر یا مساوی تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    check = False
                End If
            Case "<=now"
                If tarikh > tarikh_rooz Then
                    Pmsgbox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند بزرگتر از تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    check = False
                End If
            Case ">=now"
                If tarikh < tarikh_rooz Then
                    If onvan <> "" Then
                        Pmsgbox.ShowMessage(1, "تاریخ " & onvan & " نمی تواند کوچکتر از تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If

                    check = False
                End If
        End Select

        Return check

    End Function

    ''' <summary>
    ''' Converts days, hours and minutes to total minutes, e.g. 1 day, 2 hours and 30 minutes give
    ''' 1440 + 120 + 30 = 1590.
    ''' </summary>
    Public Shared Function convert_to_Min(ByRef rooz As Integer, ByRef saat As Integer, ByRef dagige As Integer) As Integer
        Dim min As Integer = (rooz * 24 * 60) + (saat * 60) + dagige
        min = min
        Return min
    End Function

    ''' <summary>
    ''' Asks the Persnel_motabar procedure for the personnel valid on today's date and keeps only
    ''' rows with this code_p. No match shows an error and returns False.
    ''' </summary>
    Public Shared Function test_personelmotabar(ByVal code_p As String) As Boolean
        Dim check As Boolean = True

        Dim dt_p As New DataTable
        dt_p = objDbfunctions.Exec_SP(1, "Persnel_motabar", "@date_rooz", Trim(fensaro.MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), "", 0, "", 0, "", "")
        ' Single quotes are doubled so a quote inside the code cannot end the RowFilter string
        ' literal.
        dt_p.DefaultView.RowFilter = " code_p ='" & Replace(code_p, "'", "''") & "'"
        If dt_p.DefaultView.Count < 1 Then
            check = False
            Pmsgbox.ShowMessage(1, "پرسنل فوق معتبر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

        Return check

    End Function

    ''' <summary>
    ''' Reports whether the item named name_amel is referenced by any calculation. It looks up the
    ''' item's parameter, then searches six calculation tables for that parameter as a substring of
    ''' either expression column.
    ''' </summary>
    Public Shared Function amel_in_mohasebat(ByRef name_amel As String, ByVal noe_amel As String, Optional ByVal paygam As Boolean = True) As Boolean
        Dim check As Boolean = False

        Dim dt, dt_name_amel As DataTable

        Dim i As Integer
        Dim str_amel As String = ""

        dt_name_amel = New DataTable
        ' "karkard" reads p_av_karkard. Any other noe_amel is spliced into both the table name
        ' p_av_moarefi_<noe_amel> and the column name name_<noe_amel>.
        If noe_amel = "karkard" Then
            dt_name_amel = objDbfunctions.FunQry("SELECT parameter FROM dbo.p_av_" & noe_amel & " WHERE name_" & noe_amel & " = N'" & Replace(name_amel, "'", "''") & "'", ClsFunction.DataType.DataTable)
        Else
            dt_name_amel = objDbfunctions.FunQry("SELECT parameter FROM dbo.p_av_moarefi_" & noe_amel & " WHERE name_" & noe_amel & " = N'" & Replace(name_amel, "'", "''") & "'", ClsFunction.DataType.DataTable)
        End If
        ' Exit Function returns the function's default value, False, so an unknown name counts as
        ' not in use.
        If dt_name_amel.Rows.Count < 1 Then
            Exit Function
        End If
        ' The parameter is trimmed and its quotes doubled before being placed inside each LIKE
        ' pattern.
        Dim parameter_amel As String = Replace(Trim(dt_name_amel.Rows(0).Item(0).ToString), "'", "''")
        dt = New DataTable
        '-- محاسبات >> مزایا
        dt = objDbfunctions.FunQry("SELECT name_mazaya FROM  p_avmazaya_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & parameter_amel & "%') OR (ebarat_sharti LIKE N'%" & parameter_amel & "%')", ClsFunction.DataType.DataTable)
        ' Each of the six blocks appends labelled names to str_amel, adding " , " only when the
        ' list is not empty, so the message reads as one comma-separated list.
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If str_amel <> "" Then
                    str_amel += " , "
                End If

                str_amel += ("محاسبات مزایای " & Trim(dt.Rows(i).Item(0).ToString) & "")
            Next
        End If
        '-- محاسبات >> کسورات
        dt = objDbfunctions.FunQry("SELECT name_kosorat FROM  p_avkosorat_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & parameter_amel & "%') OR (ebarat_sharti LIKE N'%" & parameter_amel & "%')", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If str_amel <> "" Then
                    str_amel += " , "
                End If
                str_amel += ("محاسبات کسورات " & Trim(dt.Rows(i).Item(0).ToString) & "")

            Next
        End If

        '-- محاسبات >> تعهدات
        dt = objDbfunctions.FunQry("SELECT name_taahodat FROM  p_avtaahodat_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & parameter_amel & "%') OR (ebarat_sharti LIKE N'%" & parameter_amel & "%')", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If str_amel <> "" Then
                    str_amel += " , "
                End If
                str_amel += ("محاسبات تعهدات " & Trim(dt.Rows(i).Item(0).ToString) & "")

            Next
        End If
        '-- محاسبات >> وام
        dt = objDbfunctions.FunQry("SELECT name_vam FROM  p_avvam_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & parameter_amel & "%') OR (ebarat_sharti LIKE N'%" & parameter_amel & "%')", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If str_amel <> "" Then
                    str_amel += " , "
                End If
                str_amel += ("محاسبات وام " & Trim(dt.Rows(i).Item(0).ToString) & "")

            Next
        End If

        '-- محاسبات >> عیدی
        dt = objDbfunctions.FunQry("SELECT name_eydi FROM  p_avEydi_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & parameter_amel & "%') OR (ebarat_sharti LIKE N'%" & parameter_amel & "%')", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If str_amel <> "" Then
                    str_amel += " , "
                End If
                str_amel += ("محاسبات عیدی " & Trim(dt.Rows(i).Item(0).ToString) & "")

            Next
        End If

        '-- محاسبات >> سنوات
        dt = objDbfunctions.FunQry("SELECT name_Sanavat FROM  p_avSanavat_mohasebat WHERE  (ebarat_mohasabati LIKE N'%" & parameter_amel & "%') OR (ebarat_sharti LIKE N'%" & parameter_amel & "%')", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If str_amel <> "" Then
                    str_amel += " , "
                End If
                str_amel += ("محاسبات سنوات " & Trim(dt.Rows(i).Item(0).ToString) & "")

            Next
        End If

        ' A non-empty list means the item is in use. The method returns True and shows the list
        ' only when paygam is True.
        If str_amel <> "" Then

            If (paygam = True) Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق در " & str_amel & " استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

            check = True
        Else
            check = False
        End If

        Return check

    End Function

    ''' <summary>
    ''' Returns the remaining yearly leave in minutes for one person, employment and leave type. It
    ''' combines a cap and a reserve taken from morakhasie_motabar with the leave already used
    ''' across the fiscal year. A missing morakhasie_motabar row gives 0.
    ''' </summary>
    Public Shared Function mande_salane(ByRef code_salmali As Integer, ByRef code_estekhdam_girande As Integer, ByRef code_morakhasi As Integer, ByRef code_p As String) As Integer
        Dim mande As Integer
        Dim dt As New DataTable
        Dim shoro As String = ""
        Dim payan As String = ""
        dt = objDbfunctions.FunQry("SELECT substring(shoro,1,4) as sal from p_sal_mali where code='" & code_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' The period runs from the first day of the fiscal year's start year to the last day
            ' of month 12, as filled in by date_rooz. With no fiscal-year row, both bounds stay
            ' "".
            shoro = Trim(date_rooz(Trim(dt.Rows(0).Item(0).ToString), "01", "01"))
            payan = Trim(date_rooz(Trim(dt.Rows(0).Item(0).ToString), "12", ""))
        End If
        Dim Array_index As New Integer
        ' The single row of Array_mah holds four minute values: column 0 the cap (sagfe), 1 the
        ' reserve ceiling (zakhire), 2 the minutes used, and 3 the remainder.
        Dim Array_mah(0, 3) As Double ' 0=> baray morakhasie salane kole, 1=> saghf m_s_m, 2=> mizane morakhasie estefade shode,3=>mande
        '    سال مالي جاري است ، ماه جاري محاسبه شود يا تا آخر سال  
        If Val(Mid(shoro, 1, 4)) = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)) Then
            '---------------------------- morakhasi motabar
            dt = objDbfunctions.Exec_SP(2, "morakhasie_motabar", "@sal_rooz", Val(Mid(shoro, 1, 4)), "@mah_rooz", Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)), "", 0, "", "")
            dt.DefaultView.RowFilter = " code_estekhdam='" & code_estekhdam_girande & "' and code_morakhasi='" & code_morakhasi & "' "
        Else
            dt = objDbfunctions.Exec_SP(2, "morakhasie_motabar", "@sal_rooz", Val(Mid(shoro, 1, 4)), "@mah_rooz", 12, "", 0, "", "")
            dt.DefaultView.RowFilter = " code_estekhdam='" & code_estekhdam_girande & "' and code_morakhasi='" & code_morakhasi & "' "
        End If

        Try
            ' DefaultView(0) throws when the filter matches no row. The Catch then exits,
            ' returning the default 0.
            Array_mah(Array_index, 0) = convert_to_Min(Val(dt.DefaultView(0)("sagfe_m_rooz").ToString), Val(dt.DefaultView(0)("sagfe_m_saat").ToString), Val(dt.DefaultView(0)("sagfe_m_dagige").ToString))
            Array_mah(Array_index, 1) = convert_to_Min(Val(dt.DefaultView(0)("zakhire_m_rooz").ToString), Val(dt.DefaultView(0)("zakhire_m_saat").ToString), Val(dt.DefaultView(0)("zakhire_m_dagige").ToString))

        Catch ex As Exception
            Exit Function
        End Try
        ' محاسبه مانده ازکارکردهای قبل
        dt = objDbfunctions.FunQry("select sum(Qi) from For_morakhasi_rafte_jadid('" & shoro & "','" & payan & "','" & code_salmali & "','" & code_estekhdam_girande & "') where code_p='" & Replace(code_p, "'", "''") & "' and code_morakhasi='" & code_morakhasi & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Array_mah(0, 2) = Val(dt.Rows(0).Item(0).ToString)
        End If

        ' For the current or a later year, the remainder is cap minus used. For a past year it is
        ' limited to the reserve. For example, a cap of 43200, 30000 used and a reserve of 9000
        ' give min(13200, 9000) = 9000.
        If Val(Mid(shoro, 1, 4)) >= Val(Mid(Trim(fensaro.MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), 1, 4)) Then
            Array_mah(0, 3) = Array_mah(0, 0) - Array_mah(0, 2)
        ElseIf (Array_mah(0, 0) - Array_mah(0, 2)) > (Array_mah(0, 1)) Then
            Array_mah(0, 3) = (Array_mah(0, 1))
        Else
            Array_mah(0, 3) = (Array_mah(0, 0) - Array_mah(0, 2))
        End If



        mande += (Array_mah(0, 3))
        Return mande
    End Function

    ''' <summary>
    ''' Month lengths: 31 for any value up to 6 (including 0 or negatives) and 30 for 7–11. For 12
    ''' the length is 29, or 30 when yyyy/12/30 converts to a valid date, where yyyy is taken from
    ''' the payan of the fiscal year in set_data.id_salmali. A value above 12 matches no case and
    ''' returns 0.
    ''' </summary>
    Public Shared Function rooz_count(ByRef shomare_mah As Integer) As Integer
        Select Case shomare_mah
            Case Is <= 6
                rooz_count = 31
            Case Is <= 11
                rooz_count = 30
            Case 12
                rooz_count = 29

                Try
                    Dim dts As New DataTable
                    dts = objDbfunctions.FunQry("select payan from p_sal_mali where code='" & set_data.id_salmali.ToString & "'", ClsFunction.DataType.DataTable)

                    If IsDate(shamsi_to_miliadi.tabdil(Trim(Mid(dts.Rows(0).Item(0).ToString.Trim, 1, 4)) & "/12/30")) Then
                        rooz_count = 30
                    End If
                Catch ex As Exception

                End Try

        End Select

        Return rooz_count

    End Function

    ''' <summary>
    ''' Month-by-month version of mande_salane. For each month from the fiscal year's start month to
    ''' its end month, it takes that month's cap and reserve, subtracts the leave used in that
    ''' month, and adds up the remainders in minutes.
    ''' </summary>
    Public Shared Function mande_mahane(ByRef code_salmali As Integer, ByRef code_estekhdam_girande As Integer, ByRef code_morakhasi As Integer, ByRef code_p As String, ByRef sh_hokm As String) As Integer

        Dim mande As Integer

        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT substring(shoro,6,2) as avale_sal,substring(payan,6,2) as akhare_sal,substring(shoro,1,4) as sal from p_sal_mali where code='" & code_salmali & "' ", ClsFunction.DataType.DataTable)
        Dim shoro As Integer
        Dim payan As Integer
        Dim year As Integer
        If dt.Rows.Count > 0 Then
            shoro = Val(dt.Rows(0).Item(0).ToString)
            payan = Val(dt.Rows(0).Item(1).ToString)
            year = Val(dt.Rows(0).Item(2).ToString)
        End If
        dt = objDbfunctions.FunQry("SELECT DISTINCT date_estakhdam  FROM p_Ev_Ahkam_Moshakhasat WHERE sh_hokm = N'" & Replace(sh_hokm, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' If the employment date for sh_hokm falls in the same year and a later month,
            ' counting starts from that month. For example, start month 1 and employment
            ' 1402/04/10 in year 1402 give start month 4.
            If shoro < Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 6, 2)) And year = Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4)) Then
                shoro = Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 6, 2))
            End If
        End If
        Dim Array_index As New Integer
        ' Array_mah has one row per month from shoro to payan. The columns follow the mande_salane
        ' layout: cap, reserve, used, remainder.
        Dim Array_mah(payan - shoro, 3) As Double ' 0=> baray morakhasie maahane kole, 1=> saghf m_R_m, 2=> mizane morakhasie estefade shode,3=>mande

        For i As Integer = shoro To payan
            dt = objDbfunctions.Exec_SP(2, "morakhasie_motabar", "@sal_rooz", year, "@mah_rooz", i, "", 0, "", "")
            dt.DefaultView.RowFilter = " code_estekhdam='" & code_estekhdam_girande & "' and code_morakhasi='" & code_morakhasi & "' "

            Try
                Array_mah(Array_index, 0) = convert_to_Min(Val(dt.DefaultView(0)("sagfe_m_rooz").ToString), Val(dt.DefaultView(0)("sagfe_m_saat").ToString), Val(dt.DefaultView(0)("sagfe_m_dagige").ToString))
                Array_mah(Array_index, 1) = convert_to_Min(Val(dt.DefaultView(0)("zakhire_m_rooz").ToString), Val(dt.DefaultView(0)("zakhire_m_saat").ToString), Val(dt.DefaultView(0)("zakhire_m_dagige").ToString))

            Catch ex As Exception
                ' A month without a morakhasie_motabar row is skipped without advancing
                ' Array_index. Its row is then overwritten by the next month, so the sum counts
                ' only months that have data.
                Continue For
            End Try

            Dim shoro_m As String
            Dim payan_m As String
            ' The month bounds come from date_rooz, e.g. year 1402 and month 7 give 1402/07/01 to
            ' 1402/07/30.
            shoro_m = Trim(date_rooz(year.ToString, i.ToString, "1"))
            payan_m = Trim(date_rooz(year.ToString, i.ToString, ""))
            ' محاسبه مانده ازکارکردهای قبل
            dt = objDbfunctions.FunQry("select sum(Qi) from For_morakhasi_rafte_jadid('" & shoro_m & "','" & payan_m & "','" & code_salmali & "','" & code_estekhdam_girande & "') where code_p='" & Replace(code_p, "'", "''") & "' and code_morakhasi='" & code_morakhasi & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Array_mah(Array_index, 2) = Val(dt.Rows(0).Item(0).ToString)
            End If

            ' The current and later months of the fiscal year held in salmali keep the full cap
            ' minus used. Earlier months, and every month of any other fiscal year, are limited to
            ' the reserve ceiling.
            If i >= Val(Mid(Trim(fensaro.MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), 6, 2)) And code_salmali = salmali Then
                Array_mah(Array_index, 3) = Array_mah(Array_index, 0) - Array_mah(Array_index, 2)
            ElseIf (Array_mah(Array_index, 0) - Array_mah(Array_index, 2)) > (Array_mah(Array_index, 1)) Then
                Array_mah(Array_index, 3) = (Array_mah(Array_index, 1))
            Else
                Array_mah(Array_index, 3) = (Array_mah(Array_index, 0) - Array_mah(Array_index, 2))
            End If
            mande += (Array_mah(Array_index, 3))

            Array_index += 1
        Next

        Return mande

    End Function

    ''' <summary>
    ''' Spells a number in Persian words, three digits at a time, with labels from trillion down to
    ''' thousand. The last three digits are never read. For example, 1234567 is padded to
    ''' "000000001234567", and only "001" (million) and "234" (thousand) are used. tabdel_harf
    ''' spells the final group separately.
    ''' </summary>
    Public Shared Function Adad(ByVal Number As Double) As String
        Dim Ok As Boolean
        Dim i As Byte
        Dim namak(4) As Double
        Dim srt As String
        Dim Len_Number As Byte
        Dim Tedad_Namak As Byte
        If Number = 0 Then
            Adad = "صفر"
            Exit Function
        End If

        srt = Trim(Str(Number))
        Len_Number = Len(srt)
        ' Str gives the digits, plus a sign for negatives. More than 15 characters returns the
        ' "very large" text.
        If Len_Number > 15 Then
            Adad = "بسيار بزرگ"
            Exit Function
        End If
        For i = 1 To 15 - Len_Number    'To get the string of Trillions in 15-digit format like "000xxx000xxx000xxx000xxx000xxx"
            srt = "0" & srt
        Next
        Try
            ' Tedad_Namak is the character count divided by three and rounded up, e.g. 7 gives 3
            ' groups. Each pass reads the three characters ending three places earlier than the
            ' group's own end. For lengths 13–15 a fifth pass starts Mid below 1, which throws.
            ' The Catch absorbs it after namak(1) to namak(4) are filled.
            Tedad_Namak = Int(Len_Number / 3 + 0.99)
            For i = 1 To Tedad_Namak
                namak(4 - i + 1) = Val(Mid(srt, 3 * (4 - i) + 1, 3))
            Next

        Catch Err As Exception

        End Try
        Ok = False
        srt = ""
        ' namak(1) to namak(4) are labelled trillion, billion, million and thousand. Ok adds the
        ' joining " و " before each non-zero group after the first one.
        For i = 0 To 4
            If namak(i) <> 0 Then
                Select Case i - 1
                    Case 0
                        srt = srt & Three(namak(i)) & " تريليون"
                        Ok = True
                    Case 1
                        srt = srt & IIf(Ok, " و ", "") & Three(namak(i)) & " ميليارد"
                        Ok = True
                    Case 2
                        srt = srt & IIf(Ok, " و ", "") & Three(namak(i)) & " ميليون"
                        Ok = True
                    Case 3
                        srt = srt & IIf(Ok, " و ", "") & Three(namak(i)) & " هزار"
                        Ok = True
                    Case 4
                        srt = srt & IIf(Ok, " و ", "") & Three(namak(i))
                End Select
            End If
        Next i
        Adad = srt
    End Function
    ''' <summary>
    ''' Spells 0–999 in Persian words. 0 gives "" and 100 gives its own word. The other parts are
    ''' built as hundreds, then tens, then units, each joined with " و ".
    ''' </summary>
    Public Shared Function Three(ByVal Number As Integer) As String

        Dim srt As String = ""
        Dim i As Long
        Dim num(2) As Byte
        Dim Len_Number As Long
        Len_Number = Len(Trim(Str(Number)))
        If Number = 0 Then Three = "" : Exit Function
        If Number = 100 Then Three = "يكصد" : Exit Function
        If Len_Number = 2 Then num(0) = 0
        If Len_Number = 1 Then num(0) = 0 : num(1) = 0
        For i = 1 To Len_Number
            ' The digits are stored right-aligned: num(2) holds units, num(1) tens and num(0)
            ' hundreds. Unused leading slots stay 0.
            num(2 - i + 1) = Mid(Trim(Str(Number)), Len_Number - i + 1, 1)
        Next i
        Select Case num(0) - 1
            Case 0
                srt = "يكصد"
            Case 1
                srt = "دويست"
            Case 2
                srt = "سيصد"
            Case 3
                srt = "چهارصد"
            Case 4
                srt = "پانصد"
            Case 5
                srt = "ششصد"
            Case 6
                srt = "هفتصد"
            Case 7
                srt = "هشتصد"
            Case 8
                srt = "نهصد"
        End Select
        ' A tens digit of 1 picks a word for 10–19 from the units digit. The check on the next
        ' step then skips the separate units word.
        Select Case num(1) - 1
            Case 0
                Select Case num(2)
                    Case 0
                        srt = (srt & " و ده")
                    Case 1
                        srt = (srt & " و يازده")
                    Case 2
                        srt = (srt & " و دوازده")
                    Case 3
                        srt = (srt & " و سيزده")
                    Case 4
                        srt = (srt & " و چهارده")
                    Case 5
                        srt = (srt & " و پانزده")
                    Case 6
                        srt = (srt & " و شانزده")
                    Case 7
                        srt = (srt & " و هفده")
                    Case 8
                        srt = (srt & " و هجده")
                    Case 9
                        srt = (srt & " و نوزده")
                End Select
            Case 1
                srt = (srt & " و بيست")
            Case 2
                srt = (srt & " و سي")
            Case 3
                srt = (srt & " و چهل")
            Case 4
                srt = (srt & " و پنجاه")
            Case 5
                srt = (srt & " و شصت")
            Case 6
                srt = (srt & " و هفتاد")
            Case 7
                srt = (srt & " و هشتاد")
            Case 8
                srt = (srt & " و نود")
        End Select
        If num(1) <> 1 Then
            Select Case num(2) - 1
                Case 0
                    srt = (srt & " و يك")
                Case 1
                    srt = (srt & " و دو")
                Case 2
                    srt = (srt & " و سه")
                Case 3
                    srt = (srt & " و چهار")
                Case 4
                    srt = (srt & " و پنج")
                Case 5
                    srt = (srt & " و شش")
                Case 6
                    srt = (srt & " و هفت")
                Case 7
                    srt = (srt & " و هشت")
                Case 8
                    srt = (srt & " و نه")
            End Select
        End If
        ' With no hundreds, the text starts with " و ", and Mid from character 4 removes it. For
        ' example, 45 becomes "چهل و پنج".
        srt = IIf(Len_Number < 3, Mid(srt, 4, Len(srt) - 3), srt)
        Three = srt
    End Function

    ''' <summary>
    ''' Spells a rial amount. The whole number is grouped with commas, e.g. 1234567 becomes
    ''' "1,234,567". Adad is given the text before the last group plus "000" ("1,234,000"), and
    ''' Three spells the last group (567). The two are joined with " و ", which is dropped when the
    ''' last group is zero.
    ''' </summary>
    Public Shared Function tabdel_harf(ByVal number As Double) As String
        Dim REad As String = ""

        Dim num_str As String = Format(CDec(Replace(number, ",", "")), "###,###,###,###,###,###,###,###")
        ' Format with only # placeholders gives "" for zero, so "0" is substituted. That case then
        ' returns the zero word with no currency suffix.
        If num_str = "" Then
            num_str = 0
        End If
        If Len(num_str) > 3 Then
            If Trim(Three(CInt(Mid(num_str, Len(num_str) - 2, 3)))) = "" Then
                REad = (Adad(Mid(num_str, 1, Len(num_str) - 3) + "000") + " ریال")
            Else
                REad = (Adad(Mid(num_str, 1, Len(num_str) - 3) + "000") + " و " + Three(CInt(Mid(num_str, Len(num_str) - 2, 3))) + " ریال")
            End If
        Else
            REad = Three(num_str) + " ریال"
            If num_str = 0 Then
                REad = "صفر"
            End If
        End If

        Return REad

    End Function
    ''' <summary>
    ''' Returns a new table with one row per distinct combination of the listed fields, keeping
    ''' their column types. Sorting makes equal combinations adjacent, so comparing each row with
    ''' the previously kept row is enough. Empty FieldNames throws, and a field missing from
    ''' SourceTable makes the column lookup fail.
    ''' </summary>
    Public Shared Function SelectDistinct(ByVal SourceTable As DataTable, ByVal ParamArray FieldNames() As String) As DataTable

        If FieldNames Is Nothing OrElse FieldNames.Length = 0 Then Throw New ArgumentNullException("FieldNames")

        Dim lastValues(FieldNames.Length - 1) As Object
        Dim newTable As New DataTable

        For Each fieldName As String In FieldNames
            newTable.Columns.Add(fieldName, SourceTable.Columns(fieldName).DataType)
        Next

        ' An empty filter selects every row. The joined names form an ascending sort expression
        ' such as "a, b".
        For Each Row As DataRow In SourceTable.Select("", String.Join(", ", FieldNames))
            If Not fieldValuesAreEqual(lastValues, Row, FieldNames) Then
                newTable.Rows.Add(createRowClone(Row, newTable.NewRow, FieldNames))

                setLastValues(lastValues, Row, FieldNames)
            End If
        Next

        Return newTable

    End Function
    ''' <summary>
    ''' Returns False while lastValues is still empty (the first row) or when any field differs from
    ''' the last kept row. Two DBNull values compare equal, so null combinations collapse into one
    ''' row.
    ''' </summary>
    Private Shared Function fieldValuesAreEqual(ByVal lastValues() As Object, ByVal currentRow As DataRow, ByVal fieldNames() As String) As Boolean

        Dim areEqual As Boolean = True

        For i As Integer = 0 To fieldNames.Length - 1

            If lastValues(i) Is Nothing OrElse Not lastValues(i).Equals(currentRow(fieldNames(i))) Then
                areEqual = False
                Exit For
            End If

        Next

        Return areEqual

    End Function
    ''' <summary>
    ''' Copies only the listed fields into newRow, which the caller creates with NewRow on the
    ''' target table so the columns match.
    ''' </summary>
    Private Shared Function createRowClone(ByVal sourceRow As DataRow, ByVal newRow As DataRow, ByVal fieldNames() As String) As DataRow

        For Each field As String In fieldNames
            newRow(field) = sourceRow(field)
        Next

        Return newRow

    End Function

    ''' <summary>
    ''' Arrays are reference types, so filling lastValues here updates the caller's array even
    ''' though it is passed ByVal.
    ''' </summary>
    Private Shared Sub setLastValues(ByVal lastValues() As Object, ByVal sourceRow As DataRow, ByVal fieldNames() As String)

        For i As Integer = 0 To fieldNames.Length - 1
            lastValues(i) = sourceRow(fieldNames(i))
        Next

    End Sub
End Class
