' Lists the rows of the yaft_sanad_kol view that match the criteria entered on
' Form_search_sanad_kol_a, and prints the same selection as a report. data_show reads that form's
' controls, turns each filled criterion into a SQL fragment, and runs two queries on
' Form_voroda.con: one fills the grid and one returns the two amount totals. print reads the same
' controls again but writes Crystal Reports formula fragments into the form-level fields s to s10
' and hands the joined formula to an RPTasnad report shown in Form_gozaresh. The search form must
' still hold its values whenever either method runs, because nothing is copied when this form
' opens.
Imports System.Data.SqlClient
Public Class Form_yafte_sanad_kol_a
    Dim con As New System.Data.SqlClient.SqlConnection(Trim(Form_main.TextBox1.Text))
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Turns a Persian-calendar date typed as yyyy/mm/dd into a Gregorian short date string. Any
    ''' failure returns 0, which becomes the string "0". Callers only test the result with IsDate,
    ''' so a bad date simply drops the date filter.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String

        '...Checking Date Format ( 9999/99/99 )

        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then Return 0

        ' Anything the calendar rejects throws inside this Try, for example month 13 or day 32,
        ' and falls through to the Catch.
        Try

            '...Checking Date Length

            If ShamsiDate.Length <> 10 Then Return 0

            '...Convering Date To Chrstned Calender

            Dim persianCal As New System.Globalization.PersianCalendar
            ' The date is split by position: characters 0–3 are the year, 5–6 the month and 8–9
            ' the day. For "1399/01/15" that gives ToDateTime(1399, 1, 15, ...) at midnight.
            Dim miladiDate As Date = persianCal.ToDateTime(CInt(ShamsiDate.Substring(0, 4)), CInt(ShamsiDate.Substring(5, 2)), CInt(ShamsiDate.Substring(8, 2)), 0, 0, 0, 0, Globalization.PersianCalendar.PersianEra)

            ' ToShortDateString formats the Gregorian date in the current culture, so the text
            ' returned depends on the machine's regional settings.
            Return miladiDate.ToShortDateString

        Catch ex As Exception
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' These fields are written only by print, and s2 is always set to empty there. data_show
    ''' declares locals with the same names, which shadow these fields, so a query never changes
    ''' what print builds.
    ''' </summary>
    Dim s1 As String
    Dim s2 As String
    Dim s3 As String
    Dim s4 As String
    Dim s5 As String
    Dim s6 As String
    Dim s7 As String
    Dim s8 As String
    Dim s9 As String
    Dim s10 As String
    Dim s11 As String
    Dim s12 As String
    Dim s As String
    ''' <summary>
    ''' Builds a parameterised SELECT from the search form's criteria and binds the result to
    ''' DataGridView1. It also fills this form's TextBox5 and TextBox4 with the sums of mablag_bad
    ''' and mablag_bas over the same rows. Each criterion adds an " and ..." fragment only when its
    ''' inputs are filled, so an empty search returns the whole financial year.
    ''' </summary>
    Private Sub data_show()
        Dim s As String = ""
        ' The fourteen combo items map to fourteen noe_atf values, and item 0 adds no filter. Text
        ' that matches no item leaves s empty, so the type filter is dropped. print keeps the same
        ' item-to-value order, so the two must be changed together.
        Select Case Trim(Form_search_sanad_kol_a.ComboBox1.Text)
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(0))
                s = ""
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(1))
                s = " and noe_atf='خريد'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(2))
                s = " and noe_atf='بر خريد'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(3))
                s = " and noe_atf='فروش'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(4))
                s = " and noe_atf='بر فروش'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(5))
                s = " and noe_atf='ح.م.د'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(6))
                s = " and noe_atf='دريافت'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(7))
                s = " and noe_atf='پرداخت'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(8))
                s = " and noe_atf='نقد کردن چک'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(9))
                s = " and noe_atf='در جريان وصول'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(10))
                s = " and noe_atf='برگشت چک'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(11))
                s = " and noe_atf='وصول چک'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(12))
                s = " and noe_atf='وصول چک-خ'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(13))
                s = " and noe_atf='برگشت چک-خ'"
        End Select

        Dim s1 As String
        ' When all four bounds are filled, code and code2 together form a compound range from
        ' (TextBox6, TextBox7) to (TextBox13, TextBox12).
        If Trim(Form_search_sanad_kol_a.TextBox6.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox13.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox7.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox12.Text) <> "" Then
            If Trim(Form_search_sanad_kol_a.TextBox6.Text) = Trim(Form_search_sanad_kol_a.TextBox13.Text) Then
                ' When the start and end code are the same, both halves must hold for that code.
                ' For 10/5 to 10/20 this reads code=10 and code2>=5 and code2<=20.
                s1 = " and (( code= '" & Val(Form_search_sanad_kol_a.TextBox6.Text) & "' and code2 >= '" & Val(Form_search_sanad_kol_a.TextBox7.Text) & "') and ( code  =  '" & Val(Form_search_sanad_kol_a.TextBox13.Text) & "' and   code2 <= '" & Val(Form_search_sanad_kol_a.TextBox12.Text) & "') ) "
            Else
                ' When the codes differ, the range is the tail of the first code, the head of the
                ' last code, and every code strictly between them. For 10/5 to 12/3 that is
                ' (code=10 and code2>=5) or (code=12 and code2<=3) or code between 11 and 11.
                s1 = " and (( code= '" & Val(Form_search_sanad_kol_a.TextBox6.Text) & "' and code2 >= '" & Val(Form_search_sanad_kol_a.TextBox7.Text) & "') or ( code  =  '" & Val(Form_search_sanad_kol_a.TextBox13.Text) & "' and   code2 <= '" & Val(Form_search_sanad_kol_a.TextBox12.Text) & "') or(code between '" & Val(Form_search_sanad_kol_a.TextBox6.Text) + 1 & "' and '" & Val(Form_search_sanad_kol_a.TextBox13.Text) - 1 & "')) "
            End If
        Else
            ' With only one pair filled, the filter falls back to a plain range on code alone or
            ' on code2 alone.
            If Trim(Form_search_sanad_kol_a.TextBox6.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox13.Text) <> "" Then
                s1 = " and code between '" & Val(Form_search_sanad_kol_a.TextBox6.Text) & "' and '" & Val(Form_search_sanad_kol_a.TextBox13.Text) & "'"
            ElseIf Trim(Form_search_sanad_kol_a.TextBox7.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox12.Text) <> "" Then
                ' The code2<>0 clause keeps rows with a zero code2 out even when the range starts
                ' at 0.
                s1 = " and (code2 between '" & Val(Form_search_sanad_kol_a.TextBox7.Text) & "' and '" & Val(Form_search_sanad_kol_a.TextBox12.Text) & "' and code2<> 0 )"
            Else
                s1 = ""
            End If
        End If

        Dim s3 As String
        ' Thousands separators are removed before Val, so "1,500,000" reads as 1500000. The amount
        ' filter applies only when both bounds are nonzero. A row matches when either its
        ' mablag_bad or its mablag_bas lies in the range.
        If Val(Replace(Form_search_sanad_kol_a.TextBox5.Text, ",", "")) <> 0 And Val(Replace(Form_search_sanad_kol_a.TextBox4.Text, ",", "")) <> 0 Then
            s3 = "  and (( mablag_bad between " & Val(Replace(Form_search_sanad_kol_a.TextBox5.Text, ",", "")) & " and " & Val(Replace(Form_search_sanad_kol_a.TextBox4.Text, ",", "")) & " and mablag_bad <> 0 ) or  (mablag_bas between " & Val(Replace(Form_search_sanad_kol_a.TextBox5.Text, ",", "")) & " and " & Val(Replace(Form_search_sanad_kol_a.TextBox4.Text, ",", "")) & ")) "
        Else
            s3 = ""
        End If

        Dim s4 As String
        If Trim(Form_search_sanad_kol_a.TextBox2.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox19.Text) <> "" Then
            ' The fragments that use typed text refer to parameters, and the values are supplied
            ' further down. Numeric ranges are written into the SQL directly from Val results.
            s4 = " and sh_atf between @sh_atf1 and @sh_atf2 "
        Else
            s4 = ""
        End If
        Dim s5 As String
        If Trim(Form_search_sanad_kol_a.TextBox1.Text) <> "" Then
            s5 = " and sharh like @sharh"
        Else
            s5 = ""
        End If
        Dim s6 As String
        If Trim(Form_search_sanad_kol_a.TextBox16.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox15.Text) <> "" Then
            s6 = " and code_s between '" & Val(Form_search_sanad_kol_a.TextBox16.Text) & "' and '" & Val(Form_search_sanad_kol_a.TextBox15.Text) & "'"
        Else
            s6 = ""
        End If
        Dim s7 As String
        ' The date filter is added only when both ends convert through ShamsiToMiladi. The @date1
        ' and @date2 values are still the trimmed text as typed, not the converted dates.
        If (IsDate(ShamsiToMiladi(Form_search_sanad_kol_a.TextBox17.Text)) = True) And (IsDate(ShamsiToMiladi(Form_search_sanad_kol_a.TextBox3.Text)) = True) Then

            s7 = " and date between @date1 and @date2"
        Else
            s7 = ""
        End If
        Dim s8 As String
        If Trim(Form_search_sanad_kol_a.TextBox18.Text) <> "" Then
            s8 = " and sharh_artical like @sharh_artical"
        Else
            s8 = ""
        End If
        Dim s9 As String
        If Trim(Form_search_sanad_kol_a.ComboBox2.Text) = "پیش نویس" Then
            s9 = " and sabt <> 'true' and sabt_gati <> 'true' "
        ElseIf Trim(Form_search_sanad_kol_a.ComboBox2.Text) = "موقت" Then
            s9 = " and sabt = 'true' and sabt_gati <> 'true' "
        ElseIf Trim(Form_search_sanad_kol_a.ComboBox2.Text) = "قطعی" Then
            s9 = " and sabt = 'true' and sabt_gati = 'true' "
        Else
            s9 = ""
        End If
        Dim s10 As String
        ' Of the two ComboBox3 labels, the first keeps rows whose mablag_bas is 0 and the second
        ' keeps rows whose mablag_bad is 0.
        If Trim(Form_search_sanad_kol_a.ComboBox3.Text) = "بدهکار" Then
            s10 = " and mablag_bas = 0 "
        ElseIf Trim(Form_search_sanad_kol_a.ComboBox3.Text) = "بستانکار" Then
            s10 = " and mablag_bad = 0 "
        Else
            s10 = ""
        End If


        Dim cmd As New SqlDataAdapter
        Dim ds As New DataSet
        cmd.SelectCommand = New SqlCommand
        cmd.SelectCommand.Connection = Form_voroda.con
        ' All seven parameters are always added, but only those whose placeholder appears in the
        ' joined fragments take part in the query. codesalmali is appended to "" so that it is
        ' passed as text.
        cmd.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        cmd.SelectCommand.Parameters.AddWithValue("@sh_atf1", Trim(Form_search_sanad_kol_a.TextBox2.Text))
        cmd.SelectCommand.Parameters.AddWithValue("@sh_atf2", Trim(Form_search_sanad_kol_a.TextBox19.Text))
        cmd.SelectCommand.Parameters.AddWithValue("@sharh", "%" & Form_search_sanad_kol_a.TextBox1.Text & "%")
        cmd.SelectCommand.Parameters.AddWithValue("@date1", Trim(Form_search_sanad_kol_a.TextBox17.Text))
        cmd.SelectCommand.Parameters.AddWithValue("@date2", Trim(Form_search_sanad_kol_a.TextBox3.Text))
        cmd.SelectCommand.Parameters.AddWithValue("@sharh_artical", "%" & Form_search_sanad_kol_a.TextBox18.Text & "%")
        ' The fragments are joined in a fixed order after the salmali condition. Because each one
        ' starts with " and", any subset joins into valid SQL.
        cmd.SelectCommand.CommandText = "SELECT * FROM yaft_sanad_kol where salmali=@salmali" & s & s1 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & " order by code_s"
        cmd.SelectCommand.CommandType = CommandType.Text
        cmd.Fill(ds, "yaft_sanad_kol")
        ' The same adapter, parameters and filter text produce a second table holding one row with
        ' the two column sums. Those sums are empty when no row matches.
        cmd.SelectCommand.CommandText = "SELECT sum(mablag_bad),sum(mablag_bas) FROM yaft_sanad_kol where salmali=@salmali" & s & s1 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & " "
        cmd.SelectCommand.CommandType = CommandType.Text
        cmd.Fill(ds, "yaft_sanad_kol1")


        ' Automatic columns are turned off so the grid keeps its designer columns, and each one is
        ' bound by position below. Reordering the designer columns means updating these indexes
        ' too.
        DataGridView1.AutoGenerateColumns = False
        Dim l As New DataView(ds.Tables("yaft_sanad_kol"))
        ' The view adds r as a second sort key after the SQL's code_s order.
        l.Sort = "code_s,r"
        DataGridView1.DataSource = l
        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date"
        DataGridView1.Columns(2).DataPropertyName = "r"
        DataGridView1.Columns(3).DataPropertyName = "code_hasab"
        DataGridView1.Columns(4).DataPropertyName = "name2"
        DataGridView1.Columns(5).DataPropertyName = "sharh"
        DataGridView1.Columns(6).DataPropertyName = "sharh_artical"
        DataGridView1.Columns(7).DataPropertyName = "mablag_bad"
        DataGridView1.Columns(8).DataPropertyName = "mablag_bas"
        DataGridView1.Columns(9).DataPropertyName = "sh_atf"
        DataGridView1.Columns(10).DataPropertyName = "noe_atf"
        '--------------------------------------
        If ds.Tables("yaft_sanad_kol1").Rows.Count > 0 Then
            ' Val turns an empty sum into 0. Writing to these text boxes triggers their
            ' TextChanged handlers, which add thousands separators.
            TextBox5.Text = Val(ds.Tables("yaft_sanad_kol1").Rows(0).Item(0).ToString)
            TextBox4.Text = Val(ds.Tables("yaft_sanad_kol1").Rows(0).Item(1).ToString)

        End If
        '--------------------------------------
        Dim i As Integer
        Try
            ' Column 11 is not bound to data. For each result row, it gets one of the three status
            ' labels, chosen from columns 12 and 13 of the same row. Any exception stops the
            ' labelling silently, leaving the remaining rows without a label.
            For i = 0 To ds.Tables("yaft_sanad_kol").Rows.Count - 1
                If ds.Tables("yaft_sanad_kol").Rows(i)(12) = True And ds.Tables("yaft_sanad_kol").Rows(i)(13) = True Then
                    DataGridView1.Rows(i).Cells(11).Value = "قطعی"
                ElseIf ds.Tables("yaft_sanad_kol").Rows(i)(12) = True And ds.Tables("yaft_sanad_kol").Rows(i)(13) <> True Then
                    DataGridView1.Rows(i).Cells(11).Value = "موقت"
                ElseIf ds.Tables("yaft_sanad_kol").Rows(i)(12) <> True And ds.Tables("yaft_sanad_kol").Rows(i)(13) <> True Then
                    DataGridView1.Rows(i).Cells(11).Value = "پیش نویس"
                Else
                End If
            Next i
        Catch ex As Exception

        End Try


        ds = Nothing

        Dim dataView15 As New DataGridViewCellStyle
        dataView15.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dataView14 As New DataGridViewCellStyle
        ' Only the alternating back colour is applied to the grid.
        dataView14.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dataView14
        Dim dataView16 As New DataGridViewCellStyle

    End Sub

    ''' <summary>
    ''' The totals are cleared before the query runs, so a search that returns no sum row does not
    ''' show figures from an earlier search.
    ''' </summary>
    Private Sub Form_yafte_sanad_kol_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox4.Clear()
        TextBox5.Clear()
        data_show()

    End Sub

    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        ' Clicking a header runs the whole query again. This rebinds the grid and rewrites the
        ' column 11 labels.
        data_show()
    End Sub

    Private Sub نمایشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشToolStripMenuItem.Click
        ' The detail form is opened modally, with the code_s of the current row from column 0. The
        ' Visible check avoids calling ShowDialog on a form that is already showing, which would
        ' throw.
        If Form_sanada.Visible = False And DataGridView1.Rows.Count > 0 Then
            Form_sanada.TextBox1.Text = DataGridView1.CurrentRow.Cells(0).Value
            Form_sanada.ShowDialog()

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the search criteria as a Crystal Reports record selection formula, stores the
    ''' pieces in the form-level fields, and shows the report modally. Ranges use the formula's "in
    ''' a to b" form, and text matches use like with * wildcards. Values are written straight into
    ''' the formula instead of being passed as parameters.
    ''' </summary>
    Sub print()
        Select Case Trim(Form_search_sanad_kol_a.ComboBox1.Text)
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(0))
                Me.s = ""
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(1))
                Me.s = " and {sanad.noe_atf}='خريد'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(2))
                Me.s = " and {sanad.noe_atf}='بر خريد'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(3))
                Me.s = " and {sanad.noe_atf}='فروش'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(4))
                Me.s = " and {sanad.noe_atf}='بر فروش'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(5))
                Me.s = " and {sanad.noe_atf}='ح.م.د'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(6))
                Me.s = " and {sanad.noe_atf}='دريافت'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(7))
                Me.s = " and {sanad.noe_atf}='پرداخت'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(8))
                Me.s = " and {sanad.noe_atf}='نقد کردن چک'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(9))
                Me.s = " and {sanad.noe_atf}='در جريان وصول'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(10))
                Me.s = " and {sanad.noe_atf}='برگشت چک'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(11))
                Me.s = " and {sanad.noe_atf}='وصول چک'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(12))
                Me.s = " and {sanad.noe_atf}='وصول چک-خ'"
            Case Trim(Form_search_sanad_kol_a.ComboBox1.Items(13))
                Me.s = " and {sanad.noe_atf}='برگشت چک-خ'"
        End Select

        If Trim(Form_search_sanad_kol_a.TextBox6.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox13.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox7.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox12.Text) <> "" Then
            If Trim(Form_search_sanad_kol_a.TextBox6.Text) = Trim(Form_search_sanad_kol_a.TextBox13.Text) Then
                Me.s1 = " and (( {sanad.code}= " & Val(Form_search_sanad_kol_a.TextBox6.Text) & " and {sanad.code2} >= " & Val(Form_search_sanad_kol_a.TextBox7.Text) & ") and ( {sanad.code}  = " & Val(Form_search_sanad_kol_a.TextBox13.Text) & " and   {sanad.code2} <=" & Val(Form_search_sanad_kol_a.TextBox12.Text) & ") ) "
            Else
                ' The compound code range here follows the same three-part shape as in data_show,
                ' with "in x to y" in place of between. For 10/5 to 12/3 the middle part is code
                ' in 11 to 11.
                Me.s1 = " and (( {sanad.code}= " & Val(Form_search_sanad_kol_a.TextBox6.Text) & " and {sanad.code2} >=" & Val(Form_search_sanad_kol_a.TextBox7.Text) & ") or ( {sanad.code}  = " & Val(Form_search_sanad_kol_a.TextBox13.Text) & " and   {sanad.code2} <=" & Val(Form_search_sanad_kol_a.TextBox12.Text) & ") or({sanad.code} in " & Val(Form_search_sanad_kol_a.TextBox6.Text) + 1 & " to " & Val(Form_search_sanad_kol_a.TextBox13.Text) - 1 & ")) "
            End If
        Else
            If Trim(Form_search_sanad_kol_a.TextBox6.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox13.Text) <> "" Then
                Me.s1 = " and {sanad.code} in " & Val(Form_search_sanad_kol_a.TextBox6.Text) & " to " & Val(Form_search_sanad_kol_a.TextBox13.Text) & ""
            ElseIf Trim(Form_search_sanad_kol_a.TextBox7.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox12.Text) <> "" Then
                Me.s1 = " and ({sanad.code2} in " & Val(Form_search_sanad_kol_a.TextBox7.Text) & " to  " & Val(Form_search_sanad_kol_a.TextBox12.Text) & " and  {sanad.code2}<> 0 )"
            Else
                Me.s1 = ""
            End If
        End If

        Me.s2 = ""

        If Val(Replace(Form_search_sanad_kol_a.TextBox5.Text, ",", "")) <> 0 And Val(Replace(Form_search_sanad_kol_a.TextBox4.Text, ",", "")) <> 0 Then
            Me.s3 = "  and (( {sanad.mablag_bad} in " & Val(Replace(Form_search_sanad_kol_a.TextBox5.Text, ",", "")) & " to " & Val(Replace(Form_search_sanad_kol_a.TextBox4.Text, ",", "")) & " and {sanad.mablag_bad} <> 0 ) or  ({sanad.mablag_bas} in " & Val(Replace(Form_search_sanad_kol_a.TextBox5.Text, ",", "")) & " to " & Val(Replace(Form_search_sanad_kol_a.TextBox4.Text, ",", "")) & "))    "
        Else
            Me.s3 = ""
        End If

        If Trim(Form_search_sanad_kol_a.TextBox2.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox19.Text) <> "" Then
            ' Both sh_atf bounds are written into the formula unchanged: they are not trimmed and
            ' not passed through Val.
            Me.s4 = " and {sanad.sh_atf} in " & Form_search_sanad_kol_a.TextBox2.Text & " to " & Form_search_sanad_kol_a.TextBox19.Text & ""
        Else
            Me.s4 = ""
        End If
        If Trim(Form_search_sanad_kol_a.TextBox1.Text) <> "" Then
            ' Single quotes in the typed text are doubled so they cannot end the quoted pattern
            ' early. The * on both sides makes this a contains match.
            Me.s5 = " and {sanad.sharh} like '*" & Replace(Form_search_sanad_kol_a.TextBox1.Text, "'", "''") & "*'"
        Else
            Me.s5 = ""
        End If

        If Trim(Form_search_sanad_kol_a.TextBox16.Text) <> "" And Trim(Form_search_sanad_kol_a.TextBox15.Text) <> "" Then
            Me.s6 = " and {sanad.code_s} in " & Val(Form_search_sanad_kol_a.TextBox16.Text) & " to " & Val(Form_search_sanad_kol_a.TextBox15.Text) & ""
        Else
            Me.s6 = ""
        End If

        If (IsDate(ShamsiToMiladi(Form_search_sanad_kol_a.TextBox17.Text)) = True) And (IsDate(ShamsiToMiladi(Form_search_sanad_kol_a.TextBox3.Text)) = True) Then
            ' As in data_show, the date range is compared using the text as typed once both ends
            ' have passed the ShamsiToMiladi check.
            Me.s7 = " and {sanad.date} in '" & Trim(Form_search_sanad_kol_a.TextBox17.Text) & "' to '" & Trim(Form_search_sanad_kol_a.TextBox3.Text) & "'"
        Else
            Me.s7 = ""
        End If

        If Trim(Form_search_sanad_kol_a.TextBox18.Text) <> "" Then
            Me.s8 = " and {sanad.sharh_artical} like '*" & Replace(Form_search_sanad_kol_a.TextBox18.Text, "'", "''") & "*'"
        Else
            Me.s8 = ""
        End If

        If Trim(Form_search_sanad_kol_a.ComboBox2.Text) = "پیش نویس" Then
            Me.s9 = " and {sanad.sabt} <> true and {sanad.sabt_gati} <> true "
        ElseIf Trim(Form_search_sanad_kol_a.ComboBox2.Text) = "موقت" Then
            Me.s9 = " and {sanad.sabt} = true and {sanad.sabt_gati} <> true "
        ElseIf Trim(Form_search_sanad_kol_a.ComboBox2.Text) = "قطعی" Then
            Me.s9 = " and {sanad.sabt} = true and {sanad.sabt_gati} = true "
        Else
            Me.s9 = ""
        End If

        If Trim(Form_search_sanad_kol_a.ComboBox3.Text) = "بدهکار" Then
            Me.s10 = " and {sanad.mablag_bas} = 0 "
        ElseIf Trim(Form_search_sanad_kol_a.ComboBox3.Text) = "بستانکار" Then
            Me.s10 = " and {sanad.mablag_bad} = 0 "
        Else
            Me.s10 = ""
        End If

        Dim report_res As New RPTasnad
        seting(report_res, "", "", "", "")
        ' The salmali condition comes first so that every later fragment, each starting with "
        ' and", joins onto it. s2 is always empty at this point.
        report_res.RecordSelectionFormula = "{sanad.salmali}=" & codesalmali & "" & Me.s & Me.s1 & Me.s2 & Me.s3 & Me.s4 & Me.s5 & Me.s6 & Me.s7 & Me.s8 & Me.s9 & Me.s10
        ' ShowDialog blocks until the viewer closes. Only then is the report detached from the
        ' viewer, closed and disposed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = report_res
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        report_res.Close()
        report_res.Dispose()
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    '---------------------------------------
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' The text is reformatted on every change: separators are removed, the digits are read
        ' with Val, and separators are added back. Typing "12345" becomes "12,345". A value of 0
        ' formats to an empty string under this # pattern.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,###")
        ' Putting the caret at the end keeps typing going on after the reformatted text.
        TextBox5.SelectionStart = Len(TextBox5.Text)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub
    ''' <summary>
    ''' One handler serves the grid, both total boxes and the navigator, so pressing F6 in any of
    ''' them prints the current criteria.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, TextBox4.KeyUp, TextBox5.KeyUp, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F6 Then
            Me.print()
        End If
    End Sub
End Class
