' Builds a grouped summary of mablag_bad and mablag_bas sums from yaft_sanad_kol for rows whose
' salmali equals codesalmali, filtered by criteria read from controls on Form_taraza. The selected
' tab of Form_taraza.TabControl1 picks the grouping: set_db_4_kol groups by code, and
' set_db_4_moein groups by code_hasab, name2, code and code2. Both builders write SQL fragments
' into the shared fields s and st1 to st10 and leave the result in dtab_g. setgirdkol_4 and
' setgirdmoin_4 run a builder, bind the grid, split each row's balance into two columns and total
' the visible rows into four text boxes. print4 reruns a builder, refills table taraz_a from
' dtab_g and shows the taraz_4 report, so a builder must always run just before dtab_g is read.
Imports System.Globalization
Imports System.Data.SqlClient

Public Class Form_showTaraz4a
    Dim s0 As String
    Dim s As String
    ''' <summary>
    ''' The st fields are reused between the two builders with different meanings: st5 to st10 hold
    ''' WHERE parts in one builder and HAVING parts in the other. Any branch that assigns nothing
    ''' keeps the value from the previous run.
    ''' </summary>
    Dim st1, st8 As String
    Dim st2, st10 As String
    Dim st3, st9 As String
    Dim st4 As String
    Dim st5 As String
    Dim st6 As String
    Dim st7 As String
    Dim i, j As Integer
    ''' <summary>
    ''' sum5 to sum8 are running totals of grid columns 4, 5, 8 and 9 over visible rows. They are
    ''' Long, so each step rounds the Double returned by Val.
    ''' </summary>
    Dim sumbad, sumbas As Long
    Dim sum1, sum2, sum3, sum4, sum5, sum6, sum7, sum8 As Long
    ''' <summary>
    ''' Holds the last query result. Its column positions are read by index in print4, so the select
    ''' lists in both builders must keep their order.
    ''' </summary>
    Dim dtab_g As New DataTable
    ''' <summary>
    ''' Returns "0" for any input that is not exactly ten characters, is not numeric once the
    ''' slashes are removed, or throws during conversion. Callers test the result with IsDate, so
    ''' "0" means the date is invalid. For "1399/01/15", characters 0-3, 5-6 and 8-9 give year 1399,
    ''' month 1 and day 15. PersianCalendar turns these into a Gregorian DateTime, which is returned
    ''' in the current culture's short date format.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        Dim dtMilady As Date
        Dim dtp As PersianCalendar
        Dim e As Exception
        Select Case IsNumeric(ShamsiDate.Replace("/", ""))
            Case Is = False
                Return "0"
        End Select
        Try
            Select Case ShamsiDate.Length
                Case Is <> 10
                    Return "0"
                Case Else
                    dtp = New PersianCalendar
                    dtMilady = dtp.ToDateTime(CInt(ShamsiDate.Substring(0, 4)), CInt(ShamsiDate.Substring(5, 2)), CInt(ShamsiDate.Substring(8, 2)), 0, 0, 0, 0, PersianCalendar.PersianEra)
                    Return dtMilady.ToShortDateString
            End Select
        Catch e
            Return "0"
        End Try
    End Function
    ''' <summary>
    ''' Builds the filter for the code_hasab/code/code2 grouping and stores the grouped rows in
    ''' dtab_g. Every input comes from Form_taraza controls on the tab that shows this grouping.
    ''' </summary>
    Private Sub set_db_4_moein()
        '.+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim so As String = Trim(Form_taraza.ComboBox23.Text)
        ' The combo text selects one of four filters on the sabt and sabt_gati flags, and the last
        ' choice adds no filter. Text that matches none of the four leaves s as it was.
        Select Case so
            Case Is = "اسناد موقت"
                s = "and sabt='True' and sabt_gati='false'"
            Case Is = "اسناد پيش نويس"
                s = " and sabt='false' and sabt_gati='false'"
            Case Is = "اسناد دايم"
                s = " and sabt='true' and sabt_gati='true'"
            Case Is = "كليه اسناد"
                s = ""
        End Select
        '.++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If Form_taraza.TextBox59.Text <> "" Then
            st1 = " and code_s >='" + Replace(Form_taraza.TextBox59.Text, "'", "''") + "'"
        Else
            st1 = ""
        End If
        If Form_taraza.TextBox54.Text <> "" Then
            st2 = " and code_s <= '" + Replace(Form_taraza.TextBox54.Text, "'", "''") + "'"
        Else
            st2 = ""
        End If
        ' The date is only checked through conversion. The SQL compares the column against the
        ' original Shamsi text, so the stored date and the text box must share the same yyyy/mm/dd
        ' form for the comparison to work.
        If IsDate(ShamsiToMiladi(Form_taraza.TextBox60.Text)) Then
            st3 = " and date >= '" + Replace(Form_taraza.TextBox60.Text, "'", "''") + "' "
        Else
            st3 = ""
        End If
        If IsDate(ShamsiToMiladi(Form_taraza.TextBox52.Text)) Then
            st4 = " and  date <= '" + Replace(Form_taraza.TextBox52.Text, "'", "''") + "'"
        Else
            st4 = ""
        End If
        '........................................................................................
        If Trim(Form_taraza.TextBox58.Text) <> "" And _
        Trim(Form_taraza.TextBox56.Text) <> "" And _
    Trim(Form_taraza.TextBox65.Text) <> "" And _
Trim(Form_taraza.TextBox63.Text) <> "" Then

            ' When both codes are equal, both conditions apply to that one code. For 10/3 to 10/7
            ' this gives code 10 with code2 from 3 through 7.
            If Trim(Form_taraza.TextBox58.Text) = Trim(Form_taraza.TextBox56.Text) Then
                st5 = " and (( code= '" + CStr(Val(Form_taraza.TextBox58.Text)) + "' and code2 >= '" + CStr(Val(Form_taraza.TextBox65.Text)) + "') and ( code  =  '" + CStr(Val(Form_taraza.TextBox56.Text)) + "' and   code2 <= '" + CStr(Val(Form_taraza.TextBox63.Text)) + "') ) "

            Else

                ' When the codes differ, the range covers three parts: the tail of the start code,
                ' the head of the end code and every whole code between them. For 10/3 to 12/2
                ' this gives code 10 with code2>=3, code 12 with code2<=2, or code between 11 and
                ' 11. Because + binds tighter than &, the +1 and -1 are numeric.
                st5 = " and (( code= '" + CStr(Val(Form_taraza.TextBox58.Text)) + "' and code2 >= '" + CStr(Val(Form_taraza.TextBox65.Text)) + "') or ( code  =  '" + CStr(Val(Form_taraza.TextBox56.Text)) + "' and   code2 <= '" + CStr(Val(Form_taraza.TextBox63.Text)) + "') or(code between '" & Val(Form_taraza.TextBox58.Text) + 1 & "' and '" & Val(Form_taraza.TextBox56.Text) - 1 & "')) "

            End If
        Else
            ' With only the two code boxes filled, the range is on code alone. With only the two
            ' code2 boxes filled, the range is on code2 and excludes code2 = 0.
            If Trim(Form_taraza.TextBox58.Text) <> "" And _
             Trim(Form_taraza.TextBox56.Text) <> "" Then

                st5 = " and code between '" & Val(Form_taraza.TextBox58.Text) & "' and '" & Val(Form_taraza.TextBox56.Text) & "'"

            Else

                If Trim(Form_taraza.TextBox65.Text) <> "" And _
                                  Trim(Form_taraza.TextBox63.Text) <> "" Then

                    st5 = " and (code2 between '" & Val(Form_taraza.TextBox65.Text) & "' and '" & Val(Form_taraza.TextBox63.Text) & "' and code2<> 0 )"

                Else
                    st5 = ""

                End If

            End If

        End If
        '.......................................................................................
        Dim s_h As String
        ' The three ComboBox25 items, by position, choose a non-zero balance, a zero balance or no
        ' balance filter. These strings are appended after the HAVING clause because they test
        ' aggregated sums.
        s_h = Trim(Form_taraza.ComboBox25.Text)
        Select Case s_h
            Case Trim(Form_taraza.ComboBox25.Items(0))
                st6 = " and sum(mablag_bad)-sum(mablag_bas)<> 0 "
            Case Trim(Form_taraza.ComboBox25.Items(1))
                st6 = " and sum(mablag_bad)-sum(mablag_bas)= 0 "
            Case Trim(Form_taraza.ComboBox25.Items(2))
                st6 = "  "
        End Select
        '.......................................................................................
        Dim s_ga As String
        ' The three ComboBox24 items, by position, choose no filter, groups with a positive
        ' mablag_bad total, or groups with a positive mablag_bas total.
        s_ga = Trim(Form_taraza.ComboBox24.Text)
        Select Case s_ga
            Case Trim(Form_taraza.ComboBox24.Items(0))
                st7 = " "
            Case Trim(Form_taraza.ComboBox24.Items(1))
                st7 = " and sum(mablag_bad)>0 "
            Case Trim(Form_taraza.ComboBox24.Items(2))
                st7 = " and sum(mablag_bas)>0 "
        End Select
        '...........................................................................................
        Dim s_mo As String
        ' The three ComboBox26 items, by position, choose no filter, a positive balance or a
        ' negative balance.
        s_mo = Trim(Form_taraza.ComboBox26.Text)
        Select Case s_mo
            Case Trim(Form_taraza.ComboBox26.Items(0))
                st8 = "  "
            Case Trim(Form_taraza.ComboBox26.Items(1))
                st8 = " and sum(mablag_bad)-sum(mablag_bas)>0 "
            Case Trim(Form_taraza.ComboBox26.Items(2))
                st8 = " and sum(mablag_bad)-sum(mablag_bas)<0 "
        End Select
        ' Both bounds are needed for the range to apply. Commas are stripped before Val, so
        ' "1,000" becomes 1000, and the bounds apply to the absolute balance, so balances of -500
        ' and 500 both match 100 to 1000.
        If Trim(Form_taraza.TextBox67.Text) <> "" And Trim(Form_taraza.TextBox66.Text) <> "" Then
            st9 = "  and abs(sum(mablag_bad)-sum(mablag_bas)) between " & _
            Val(Replace(Trim(Form_taraza.TextBox67.Text), ",", "")) & " and " & Val(Replace(Trim(Form_taraza.TextBox66.Text), ",", "")) & " "
        Else
            st9 = ""
        End If
        ' The result columns, by index, are 0 code_hasab, 1 s_bad, 2 s_bas, 3 sum, 4 name2, 5 code
        ' and 6 code2. print4 reads them in this order.
        dtab_g = objDbfunctions.FunQry("select code_hasab,sum(mablag_bad) as s_bad,sum(mablag_bas) as s_bas,sum(mablag_bad)-sum(mablag_bas) as sum ,name2,code,code2 from yaft_sanad_kol where salmali='" & codesalmali & "' " & s & st1 & st2 & st3 & st4 & st5 & " GROUP BY code_hasab,name2,code,code2 having code_hasab>0 " & st6 & st7 & st8 & st9 & " order by code,code2", ClsFunction.DataType.DataTable)


    End Sub

    ''' <summary>
    ''' Reloads the code_hasab grouping into the grid. Only columns 0, 1, 4 and 5 are bound. Columns
    ''' 8 and 9 are filled by hand here, and any other designer columns stay empty.
    ''' </summary>
    Private Sub setgirdmoin_4()
        '.+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        set_db_4_moein()
        '.............................................................................................
        DataGridView1.DataSource = Nothing
        ' Turning off auto-generation keeps the designer's column layout, so the bindings below
        ' work by column position.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab_g
        DataGridView1.Columns(0).DataPropertyName = "code_hasab"
        DataGridView1.Columns(1).DataPropertyName = "name2"
        DataGridView1.Columns(4).DataPropertyName = "s_bad"
        DataGridView1.Columns(5).DataPropertyName = "s_bas"
        '................................................................................................
        If DataGridView1.Rows.Count > 0 Then
            For i = 0 To DataGridView1.Rows.Count - 1
                ' A positive balance goes to column 8 and column 9 gets 0; otherwise column 9 gets
                ' its absolute value. For s_bad 500 and s_bas 200, column 8 is 300. For 200 and
                ' 500, column 9 is 300. For equal sums, both are 0.
                If Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 Then
                    DataGridView1.Rows(i).Cells(8).Value = Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                    DataGridView1.Rows(i).Cells(9).Value = 0
                Else
                    DataGridView1.Rows(i).Cells(8).Value = 0
                    DataGridView1.Rows(i).Cells(9).Value = Math.Abs(Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString))
                End If
            Next
            '......................................................................................      
            sum5 = 0
            ' Only visible rows are counted, so hidden rows do not enter the totals. Each
            ' assignment to a text box below raises its TextChanged handler, which adds digit
            ' grouping.
            For i = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Visible = True Then
                    sum5 = CLng(Val(DataGridView1.Rows(i).Cells(4).Value.ToString) + sum5)
                End If
            Next
            TextBox12.Text = CStr(sum5)
            sum6 = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Visible = True Then
                    sum6 = CLng(Val(DataGridView1.Rows(i).Cells(5).Value.ToString) + sum6)
                End If
            Next
            TextBox13.Text = CStr(sum6)
            sum7 = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Visible = True Then
                    sum7 = CLng(Val(DataGridView1.Rows(i).Cells(8).Value.ToString) + sum7)
                End If
            Next
            TextBox14.Text = CStr(sum7)
            sum8 = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Visible = True Then
                    sum8 = CLng(Val(DataGridView1.Rows(i).Cells(9).Value.ToString) + sum8)
                End If
            Next
            TextBox6.Text = CStr(sum8)
        End If
    End Sub
    ''' <summary>
    ''' Builds the filter for the grouping by code and name and stores the rows in dtab_g. The
    ''' status, code_s and date filters follow the same rules as set_db_4_moein but read this tab's
    ''' controls.
    ''' </summary>
    Private Sub set_db_4_kol()
        Dim vazeat_sanad As String = Trim(Form_taraza.ComboBox32.Text)
        Select Case vazeat_sanad
            Case Is = "اسناد موقت"
                s = "and sabt='True' and sabt_gati='false'"
            Case Is = "اسناد پيش نويس"
                s = " and sabt='false' and sabt_gati='false'"
            Case Is = "اسناد دايم"
                s = " and sabt='true' and sabt_gati='true'"
            Case Is = "كليه اسناد"
                s = ""
        End Select
        '.++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '.++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If Form_taraza.TextBox51.Text <> "" Then
            st1 = " and code_s >='" + Replace(Form_taraza.TextBox51.Text, "'", "''") + "'"
        Else
            ' An empty box leaves the empty text itself in the fragment, so nothing is added to
            ' the query.
            st1 = Form_taraza.TextBox51.Text
        End If
        If Form_taraza.TextBox1.Text <> "" Then
            st2 = " and code_s <= '" + Replace(Form_taraza.TextBox1.Text, "'", "''") + "'"
        Else
            st2 = Form_taraza.TextBox1.Text
        End If
        If IsDate(ShamsiToMiladi(Form_taraza.TextBox53.Text)) Then
            st3 = " and date >= '" + Replace(Form_taraza.TextBox53.Text, "'", "''") + "' "
        Else
            st3 = ""
        End If
        If IsDate(ShamsiToMiladi(Form_taraza.TextBox2.Text)) Then
            st4 = " and  date <= '" + Replace(Form_taraza.TextBox2.Text, "'", "''") + "'"
        Else
            st4 = ""
        End If

        '...................................................................................................
        If Form_taraza.TextBox49.Text <> "" Then
            ' Here st5 and st6 bound code directly as text, with quotes doubled, rather than
            ' through Val.
            st5 = " and code >= '" + Replace(Form_taraza.TextBox49.Text, "'", "''") + "' "
        Else
            st5 = ""
        End If
        If Form_taraza.TextBox4.Text <> "" Then
            st6 = " and  code <='" + Replace(Form_taraza.TextBox4.Text, "'", "''") + "'"
        Else
            st6 = ""
        End If
        '.....................................................................................................
        Dim s_h As String
        ' st7 to st10 are the HAVING parts for this grouping. They are chosen by combo item
        ' position in the same way as in set_db_4_moein.
        s_h = Trim(Form_taraza.ComboBox29.Text)
        Select Case s_h
            Case Trim(Form_taraza.ComboBox29.Items(0))
                st7 = " and sum(mablag_bad)-sum(mablag_bas)<> 0 "
            Case Trim(Form_taraza.ComboBox29.Items(1))
                st7 = " and sum(mablag_bad)-sum(mablag_bas)= 0 "
            Case Trim(Form_taraza.ComboBox29.Items(2))
                st7 = "  "
        End Select
        '.......................................................................................
        Dim s_ga As String
        s_ga = Trim(Form_taraza.ComboBox30.Text)
        Select Case s_ga
            Case Trim(Form_taraza.ComboBox24.Items(0))
                st8 = " "
            Case Trim(Form_taraza.ComboBox30.Items(1))
                st8 = " and sum(mablag_bad)>0 "
            Case Trim(Form_taraza.ComboBox30.Items(2))
                st8 = " and sum(mablag_bas)>0 "
        End Select
        '...........................................................................................
        Dim s_mo As String
        s_mo = Trim(Form_taraza.ComboBox2.Text)
        Select Case s_mo
            Case Trim(Form_taraza.ComboBox2.Items(0))
                st9 = "  "
            Case Trim(Form_taraza.ComboBox2.Items(1))
                st9 = " and sum(mablag_bad)-sum(mablag_bas)>0 "
            Case Trim(Form_taraza.ComboBox2.Items(2))
                st9 = " and sum(mablag_bad)-sum(mablag_bas)<0 "
        End Select
        If Trim(Form_taraza.TextBox61.Text) <> "" And Trim(Form_taraza.TextBox46.Text) <> "" Then
            st10 = "  and abs(sum(mablag_bad)-sum(mablag_bas)) between " & _
            Val(Replace(Trim(Form_taraza.TextBox61.Text), ",", "")) & " and " & Val(Replace(Trim(Form_taraza.TextBox46.Text), ",", "")) & " "
        Else
            st10 = ""
        End If
        ' The result columns, by index, are 0 code, 1 s_bad, 2 s_bas, 3 sum and 4 name. print4
        ' uses index 0 as both code_g and code_h for this grouping.
        dtab_g = objDbfunctions.FunQry("select code,sum(mablag_bad) as s_bad,sum(mablag_bas) as s_bas,sum(mablag_bad)-sum(mablag_bas) as sum ,name from yaft_sanad_kol where salmali='" & codesalmali & "' " & s & st1 & st2 & st3 & st4 & st5 & st6 & " GROUP BY code,name having code > 0 " & st6 & st7 & st8 & st9 & st10 & "  order by code", ClsFunction.DataType.DataTable)
    End Sub
   
    ''' <summary>
    ''' Same binding, balance split and totals as setgirdmoin_4, but column 0 is bound to code and
    ''' column 1 to name.
    ''' </summary>
    Private Sub setgirdkol_4()
        '.+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        set_db_4_kol()
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab_g
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        DataGridView1.Columns(4).DataPropertyName = "s_bad"
        DataGridView1.Columns(5).DataPropertyName = "s_bas"
        '....................................................................................
        If DataGridView1.Rows.Count > 0 Then
            For i = 0 To DataGridView1.Rows.Count - 1
                If Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 Then
                    DataGridView1.Rows(i).Cells(8).Value = Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                    DataGridView1.Rows(i).Cells(9).Value = 0
                Else
                    DataGridView1.Rows(i).Cells(8).Value = 0
                    DataGridView1.Rows(i).Cells(9).Value = Math.Abs(Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString))
                End If
            Next
            '......................................................................................
            sum5 = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Visible = True Then
                    sum5 = CLng(Val(DataGridView1.Rows(i).Cells(4).Value.ToString) + sum5)
                End If
            Next
            TextBox12.Text = CStr(sum5)
            sum6 = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Visible = True Then
                    sum6 = CLng(Val(DataGridView1.Rows(i).Cells(5).Value.ToString) + sum6)
                End If
            Next
            TextBox13.Text = CStr(sum6)
            sum7 = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Visible = True Then
                    sum7 = CLng(Val(DataGridView1.Rows(i).Cells(8).Value.ToString) + sum7)
                End If
            Next
            TextBox14.Text = CStr(sum7)
            sum8 = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Visible = True Then
                    sum8 = CLng(Val(DataGridView1.Rows(i).Cells(9).Value.ToString) + sum8)
                End If
            Next
            TextBox6.Text = CStr(sum8)
        End If
    End Sub
    ''' <summary>
    ''' Clears the grid and the totals, sets alternating row shading, and then loads the grid for
    ''' the tab currently selected on Form_taraza.
    ''' </summary>
    Private Sub Form_showTaraz4_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DataGridView1.DataSource = Nothing
        TextBox6.Text = ""
        TextBox14.Text = ""
        TextBox13.Text = ""
        TextBox12.Text = ""
        Dim s As New DataGridViewCellStyle
        s.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = s
        bar()
    End Sub
    ''' <summary>
    ''' Chooses the grouping by tab name. TabItem1 means the code grouping and any other tab means
    ''' the code_hasab grouping.
    ''' </summary>
    Private Sub bar()
        If Form_taraza.TabControl1.SelectedTab.Name = "TabItem1" Then
            setgirdkol_4()
        Else
            setgirdmoin_4()
        End If
    End Sub
    ''' <summary>
    ''' Focus entering any of these boxes is moved to the grid, so the total boxes cannot be typed
    ''' into through focus.
    ''' </summary>
    Private Sub TextBox5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.Enter, TextBox12.Enter, TextBox4.Enter, TextBox2.Enter, TextBox7.Enter, TextBox14.Enter, TextBox6.Enter
        Me.ActiveControl = DataGridView1
    End Sub
    Private Sub TextBox12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        ' Strips existing commas, reads the number and writes it back with digit grouping, so
        ' 1234567 becomes 1,234,567. The write raises TextChanged again, but the second pass
        ' produces the same string.
        TextBox12.Text = Format(Val(Replace(TextBox12.Text, ",", "")), "###,###,###,###,#.##")
    End Sub
    Private Sub TextBox13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        TextBox13.Text = Format(Val(Replace(TextBox13.Text, ",", "")), "###,###,###,###,#.##")
    End Sub
    Private Sub TextBox14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged
        TextBox14.Text = Format(Val(Replace(TextBox14.Text, ",", "")), "###,###,###,###,#.##")
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        TextBox6.Text = Format(Val(Replace(TextBox6.Text, ",", "")), "###,###,###,###,#.##")
    End Sub
    ''' <summary>
    ''' Rebuilds dtab_g for the current tab without touching the grid. It then empties taraz_a,
    ''' inserts one row per result row and opens the report. Note that this method tests for
    ''' TabItem2, while bar tests for TabItem1.
    ''' </summary>
    Public Sub print4()
        If Form_taraza.TabControl1.SelectedTab.Name = "TabItem2" Then
            Call set_db_4_moein()
        Else
            Call set_db_4_kol()
        End If
        ' taraz_a is cleared before each print, so it holds only the rows of the latest run.
        objDbfunctions.FunQry("delete from taraz_a", ClsFunction.DataType.DataTable)

        If dtab_g.Rows.Count > 0 Then
            For i = 0 To dtab_g.Rows.Count - 1
                ' Each row gets its own parameterized command on Form_voroda.con, and the values
                ' go in as parameters rather than as SQL text.
                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = "insert into taraz_a(code_g,code_m,code_h,name_h,mab_bad_a,mab_bas_a,mab_bad_g,mab_bas_g,mab_bad_j,mab_bas_j,mab_bad_m,mab_bas_m)values(@code_g,@code_m,@code_h,@name_h,@mab_bad_a,@mab_bas_a,@mab_bad_g,@mab_bas_g,@mab_bad_j,@mab_bas_j,@mab_bad_m,@mab_bas_m)"
                ' In the code_hasab grouping, code_g and code_m come from code and code2 at
                ' indexes 5 and 6. In the code grouping, code_g is the code at index 0 and code_m
                ' is 0.
                If Form_taraza.TabControl1.SelectedTab.Name = "TabItem2" Then
                    cmd.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i).Item(5).ToString))
                    cmd.Parameters.AddWithValue("@code_m", Val(dtab_g.Rows(i).Item(6).ToString))
                Else
                    cmd.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i).Item(0).ToString))
                    cmd.Parameters.AddWithValue("@code_m", 0)
                End If
                cmd.Parameters.AddWithValue("@code_h", Val(dtab_g.Rows(i).Item(0).ToString))
                cmd.Parameters.AddWithValue("@name_h", Trim(dtab_g.Rows(i).Item(4).ToString))
                ' The _a and _j amount columns are always written as 0, and the _g columns receive
                ' the two sums at indexes 1 and 2.
                cmd.Parameters.AddWithValue("@mab_bad_a", 0)
                cmd.Parameters.AddWithValue("@mab_bas_a", 0)
                cmd.Parameters.AddWithValue("@mab_bad_g", Val(dtab_g.Rows(i).Item(1).ToString))
                cmd.Parameters.AddWithValue("@mab_bas_g", Val(dtab_g.Rows(i).Item(2).ToString))
                cmd.Parameters.AddWithValue("@mab_bad_j", 0)
                cmd.Parameters.AddWithValue("@mab_bas_j", 0)
                ' The balance at index 3 is split by sign into the _m columns, the same way the
                ' grid splits it into columns 8 and 9. A balance of -300 gives mab_bad_m 0 and
                ' mab_bas_m 300.
                If Val(dtab_g.Rows(i).Item(3).ToString) > 0 Then
                    cmd.Parameters.AddWithValue("@mab_bad_m", Val(dtab_g.Rows(i).Item(3).ToString))
                    cmd.Parameters.AddWithValue("@mab_bas_m", 0)
                Else
                    cmd.Parameters.AddWithValue("@mab_bad_m", 0)
                    cmd.Parameters.AddWithValue("@mab_bas_m", Math.Abs(Val(dtab_g.Rows(i).Item(3).ToString)))
                End If

                cmd.ExecuteNonQuery()
            Next
        End If
        ' The report receives the code_s and date ranges from the same tab's boxes that filtered
        ' the query. Through Val, an empty code box becomes 0.
        Dim CrTaraz4 As New taraz_4
        rep_set.seting(CrTaraz4, "", "", "", "")
        If Form_taraza.TabControl1.SelectedTab.Name = "TabItem2" Then
            CrTaraz4.SetParameterValue("mincode_s", Val(Form_taraza.TextBox59.Text))
            CrTaraz4.SetParameterValue("maxcode_s", Val(Form_taraza.TextBox54.Text))
            CrTaraz4.SetParameterValue("mindate", Trim(Form_taraza.TextBox60.Text))
            CrTaraz4.SetParameterValue("maxdate", Trim(Form_taraza.TextBox52.Text))
        Else
            CrTaraz4.SetParameterValue("mincode_s", Val(Form_taraza.TextBox51.Text))
            CrTaraz4.SetParameterValue("maxcode_s", Val(Form_taraza.TextBox1.Text))
            CrTaraz4.SetParameterValue("mindate", Trim(Form_taraza.TextBox53.Text))
            CrTaraz4.SetParameterValue("maxdate", Trim(Form_taraza.TextBox2.Text))
        End If

        Form_gozaresh.CrystalReportViewer1.ReportSource = CrTaraz4
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>
    ''' A single or double click on any column header reruns the full query and rebuilds the grid
    ''' and its totals.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseDoubleClick, DataGridView1.ColumnHeaderMouseClick
        If Form_taraza.TabControl1.SelectedTab.Name = "TabItem1" Then
            setgirdkol_4()
        Else
            setgirdmoin_4()
        End If
    End Sub

    Private Sub دفترحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دفترحسابToolStripMenuItem.Click
        ' With no rows there is no current row, so the handler returns early.
        If DataGridView1.Rows.Count < 1 Then Exit Sub
        ' In the code_hasab grouping, the selected row's code goes to TextBox49 with dafatr 1, set
        ' after form_show1. In the other grouping, it goes to TextBox28 with dafatr 2, set before
        ' form_show1. An empty code shows an error message instead of opening the form.
        If Form_taraza.TabControl1.SelectedTab.Name = "TabItem2" Then
            If Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) <> "" Then
                Form_dafaterhesbdari_a.form_show1()
                Form_dafaterhesbdari_a.TextBox49.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_dafaterhesbdari_a.dafatr = 1
                Form_dafaterhesbdari_a.ShowDialog()
            Else
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Else
            If Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) <> "" Then
                Form_dafaterhesbdari_a.dafatr = 2
                Form_dafaterhesbdari_a.form_show1()
                Form_dafaterhesbdari_a.TextBox28.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_dafaterhesbdari_a.ShowDialog()
            Else
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Call print4()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the grid using the current criteria on Form_taraza.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        bar()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, TextBox7.KeyUp, TextBox14.KeyUp, TextBox13.KeyUp, TextBox12.KeyUp, TextBox2.KeyUp, BindingNavigator1.KeyUp, ButtonX1.KeyUp, TextBox6.KeyUp, TextBox4.KeyUp
        ' F6 pressed on the grid, the navigator, the button or these boxes starts the same print
        ' path as the toolbar button.
        If e.KeyCode = Keys.F6 Then
            Call print4()
        End If
    End Sub
End Class
