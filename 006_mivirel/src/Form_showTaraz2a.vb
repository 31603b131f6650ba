''' <summary>
''' Shows per-account debit and credit totals in a grid, using filters read from Form_taraza, and
''' can print the same figures as a report. The Form_taraza tab decides the grouping: TabItem1 runs
''' set_db_4_kol and setgirdkol_2 (grouped by code and name), and any other tab runs set_db_4_moein
''' and setgirdmoin_2 (grouped by code_hasab within code and code2). Each set_db method turns
''' control values into SQL fragment strings kept in the shared fields s and st1 to st10, then
''' stores the query result in dtab_g. The setgird methods and print2 read dtab_g only after calling
''' a set_db method. print2 empties taraz_a, refills it from dtab_g and then opens the taraz_2
''' report over it.
''' </summary>
Public Class Form_showTaraz2a

    ''' <summary>
    ''' Filter fragments shared by both query builders. Each builder reassigns every fragment it
    ''' concatenates. The exception is a Select Case whose combo text matches no Case: that fragment
    ''' keeps the value from the previous call.
    ''' </summary>
    Dim s0, s, st1, st8, st2, st10, st3, st9, st4, st5, st6, st7 As String
    Dim i, j As Integer
    Dim sumbad, sumbas As Long

    ''' <summary>
    ''' Accepts only a 10-character value whose characters are all digits once the slashes are
    ''' removed. Characters 0-3 are read as the Persian year, 5-6 as the month and 8-9 as the day.
    ''' The date is converted with PersianCalendar and returned as a Gregorian short date string in
    ''' the current culture. Every rejected or failing input returns 0, which becomes the string
    ''' "0".
    ''' </summary>
    Public Function ShamsiToMiladi(ShamsiDate As String) As String
        ' The digit check runs on the text without slashes, but the length check below runs on the
        ' original text, so the separators must be present for the length to reach 10.
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            Return 0
        Else
            Try
                If Not ShamsiDate.Length = 10 Then
                    Return 0
                End If
                Dim pc As New System.Globalization.PersianCalendar
                ' An out-of-range year, month or day makes ToDateTime throw, and the Catch turns
                ' that into the 0 result.
                Dim dt As DateTime = pc.ToDateTime(CInt(ShamsiDate.Substring(0, 4)), CInt(ShamsiDate.Substring(5, 2)), CInt(ShamsiDate.Substring(8, 2)), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
                Return dt.ToShortDateString()
            Catch ex As Exception
                Return 0
            End Try
        End If
    End Function

    ''' <summary>
    ''' Builds the account-group query. Status, voucher-number, date and code fragments go into the
    ''' WHERE clause. After GROUP BY code,name and "having code &gt; 0", the balance fragments st7
    ''' to st10 are appended (st6 is also appended again there). Result columns are code, s_bad,
    ''' s_bas, sum, name, in that order.
    ''' </summary>
    Private Sub set_db_4_kol()


        ' Chooses the voucher status filter from the sabt and sabt_gati flags by matching the
        ' combo text against four fixed labels. The last label adds no filter.
        Select Case Trim(Form_taraza.ComboBox32.Text)
            Case "اسناد موقت"
                s = "and sabt='True' and sabt_gati='false'"
            Case "اسناد پيش نويس"
                s = " and sabt='false' and sabt_gati='false'"
            Case "اسناد دايم"
                s = " and sabt='true' and sabt_gati='true'"
            Case "كليه اسناد"
                s = ""
        End Select

        ' Quotes in the typed value are doubled so it stays inside the SQL literal. An empty box
        ' yields an empty fragment, so that bound is dropped.
        If Not Form_taraza.TextBox51.Text = "" Then
            st1 = " and code_s >='" & Replace(Form_taraza.TextBox51.Text, "'", "''") & "'"
        Else
            st1 = Form_taraza.TextBox51.Text
        End If

        If Not Form_taraza.TextBox1.Text = "" Then
            st2 = " and code_s <= '" & Replace(Form_taraza.TextBox1.Text, "'", "''") & "'"
        Else
            st2 = Form_taraza.TextBox1.Text
        End If
        ' The Shamsi conversion only validates the input. The query compares against the original
        ' typed text, not the converted date.
        If IsDate(ShamsiToMiladi(Form_taraza.TextBox53.Text)) Then
            st3 = " and date >= '" & Form_taraza.TextBox53.Text & "' "
        Else
            st3 = ""
        End If
        If IsDate(ShamsiToMiladi(Form_taraza.TextBox2.Text)) Then
            st4 = " and  date <= '" & Form_taraza.TextBox2.Text & "'"
        Else
            st4 = ""
        End If
        If Not Form_taraza.TextBox49.Text = "" Then
            st5 = " and code >= '" & Replace(Form_taraza.TextBox49.Text, "'", "''") & "' "
        Else
            st5 = ""
        End If
        If Not Form_taraza.TextBox4.Text = "" Then
            st6 = " and  code <='" & Replace(Form_taraza.TextBox4.Text, "'", "''") & "'"
        Else
            st6 = ""
        End If

        ' Chosen by the position of the selected item in the combo list: index 0 keeps non-zero
        ' balances, index 1 keeps zero balances, index 2 adds nothing. These go after GROUP BY
        ' because they use sum().
        Select Case Trim(Form_taraza.ComboBox29.Text)
            Case Trim(Form_taraza.ComboBox29.Items(0))
                st7 = " and sum(mablag_bad)-sum(mablag_bas)<> 0 "
            Case Trim(Form_taraza.ComboBox29.Items(1))
                st7 = " and sum(mablag_bad)-sum(mablag_bas)= 0 "
            Case Trim(Form_taraza.ComboBox29.Items(2))
                st7 = "  "
        End Select


        Select Case Trim(Form_taraza.ComboBox30.Text)
            Case Trim(Form_taraza.ComboBox24.Items(0))
                st8 = " "
            Case Trim(Form_taraza.ComboBox30.Items(1))
                st8 = " and sum(mablag_bad)>0 "
            Case Trim(Form_taraza.ComboBox30.Items(2))
                st8 = " and sum(mablag_bas)>0 "
        End Select

        Select Case Trim(Form_taraza.ComboBox2.Text)
            Case Trim(Form_taraza.ComboBox2.Items(0))
                st9 = "  "
            Case Trim(Form_taraza.ComboBox2.Items(1))
                st9 = " and sum(mablag_bad)-sum(mablag_bas)>0 "
            Case Trim(Form_taraza.ComboBox2.Items(2))
                st9 = " and sum(mablag_bad)-sum(mablag_bas)<0 "
        End Select

        ' Both bounds are needed. Commas are stripped before Val, so "1,500" becomes 1500. The
        ' numbers are concatenated unquoted, and the absolute value lets the range match debit and
        ' credit balances alike.
        If Not (Trim(Form_taraza.TextBox61.Text) = "") And Not (Trim(Form_taraza.TextBox46.Text) = "") Then
            st10 = "  and abs(sum(mablag_bad)-sum(mablag_bas)) between " & Val(Replace(Trim(Form_taraza.TextBox61.Text), ",", "")) & " and " & Val(Replace(Trim(Form_taraza.TextBox46.Text), ",", "")) & " "
        Else
            st10 = ""
        End If


        '-----------------------------------

        dtab_g = objDbfunctions.FunQry("select code,sum(mablag_bad) as s_bad,sum(mablag_bas) as s_bas,sum(mablag_bad)-sum(mablag_bas) as sum ,name from yaft_sanad_kol where salmali='" & codesalmali & "' " & s & st1 & st2 & st3 & st4 & st5 & st6 & " GROUP BY code,name having code > 0 " & st6 & st7 & st8 & st9 & st10 & "  order by code", ClsFunction.DataType.DataTable)


    End Sub

    '---------------------------------------------------------------
    Dim dtab_g As New DataTable
    ''' <summary>
    ''' Running totals written to the footer text boxes. Only sum5, sum7 and sum8 are assigned in
    ''' this class.
    ''' </summary>
    Dim sum1, sum2, sum3, sum4, sum5, sum6, sum7, sum8 As Long
    ''' <summary>
    ''' Rebinds the grid to a fresh dtab_g. With AutoGenerateColumns off, only columns 0, 1, 4 and 5
    ''' are bound. Columns 8 and 9 are filled per row with the balance split by sign. Example: s_bad
    ''' 500 and s_bas 200 give 300 in column 8 and 0 in column 9; s_bad 100 and s_bas 400 give 0 and
    ''' 300.
    ''' </summary>
    Private Sub setgirdkol_2()

        Call set_db_4_kol()
        ' Clearing DataSource before assigning dtab_g again makes the grid rebind, even when the
        ' field refers to the same table object.
        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.DataSource = dtab_g

        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        DataGridView1.Columns(4).DataPropertyName = "s_bad"
        DataGridView1.Columns(5).DataPropertyName = "s_bas"
        If DataGridView1.Rows.Count > 0 Then

            sum7 = 0
            sum8 = 0
            For i As Integer = 0 To DataGridView1.Rows.Count - 1

                ' A zero balance takes the Else branch and leaves both columns at 0.
                If Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 Then
                    DataGridView1.Rows(i).Cells(8).Value = Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                    DataGridView1.Rows(i).Cells(9).Value = 0
                Else
                    DataGridView1.Rows(i).Cells(8).Value = 0
                    DataGridView1.Rows(i).Cells(9).Value = Math.Abs(Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString))
                End If

                sum7 = Val(DataGridView1.Rows(i).Cells(8).Value.ToString) + sum7
                sum8 = Val(DataGridView1.Rows(i).Cells(9).Value.ToString) + sum8

            Next
            ' Assigning the Long raises TextChanged, which reformats the value with thousands
            ' separators.
            Me.TextBox14.Text = sum7
            Me.TextBox6.Text = sum8

        End If


    End Sub

    ''' <summary>
    ''' Builds the detail query, grouped by code_hasab, name2, code and code2 and ordered by code
    ''' then code2. Here s and st1 to st5 go in WHERE, and st6 to st9 follow "having
    ''' code_hasab&gt;0".
    ''' </summary>
    Private Sub set_db_4_moein()


        Select Case Trim(Form_taraza.ComboBox23.Text)
            Case "اسناد موقت"
                s = "and sabt='True' and sabt_gati='false'"
            Case "اسناد پيش نويس"
                s = " and sabt='false' and sabt_gati='false'"
            Case "اسناد دايم"
                s = " and sabt='true' and sabt_gati='true'"
            Case "كليه اسناد"
                s = ""
        End Select

        If Not Form_taraza.TextBox59.Text = "" Then
            st1 = " and code_s >='" & Replace(Form_taraza.TextBox59.Text, "'", "''") & "'"
        Else
            st1 = ""
        End If

        If Not Form_taraza.TextBox54.Text = "" Then
            st2 = " and code_s <= '" & Replace(Form_taraza.TextBox54.Text, "'", "''") & "'"
        Else
            st2 = ""
        End If

        If IsDate(ShamsiToMiladi(Form_taraza.TextBox60.Text)) Then
            st3 = " and date >= '" & Form_taraza.TextBox60.Text & "' "
        Else
            st3 = ""
        End If
        If IsDate(ShamsiToMiladi(Form_taraza.TextBox52.Text)) Then
            st4 = " and  date <= '" & Form_taraza.TextBox52.Text & "'"
        Else
            st4 = ""
        End If

        ' All four bounds given: TextBox58/TextBox65 are the low code and code2,
        ' TextBox56/TextBox63 the high ones. When both codes match, the two conditions are ANDed
        ' into one code with code2 between the bounds. Otherwise: the low code from its code2 up,
        ' the high code up to its code2, and every code strictly between. Example: 10/5 to 12/3
        ' gives code 10 with code2 >= 5, code 12 with code2 <= 3, and all of code 11.
        If Not Trim(Form_taraza.TextBox58.Text) = "" And Not Trim(Form_taraza.TextBox56.Text) = "" And _
            Not Trim(Form_taraza.TextBox65.Text) = "" And Not Trim(Form_taraza.TextBox63.Text) = "" Then
            If Trim(Form_taraza.TextBox58.Text) = Trim(Form_taraza.TextBox56.Text) Then
                st5 = " and (( code= '" & Val(Form_taraza.TextBox58.Text) & "' and code2 >= '" & Val(Form_taraza.TextBox65.Text) & _
                "') and ( code  =  '" & Val(Form_taraza.TextBox56.Text) & "' and   code2 <= '" & Val(Form_taraza.TextBox63.Text) & _
             "') ) "

            Else

                st5 = " and (( code= '" & Val(Form_taraza.TextBox58.Text) & "' and code2 >= '" & Val(Form_taraza.TextBox65.Text) & _
            "') or ( code  =  '" & Val(Form_taraza.TextBox56.Text) & "' and   code2 <= '" & Val(Form_taraza.TextBox63.Text) & _
            "') or(code between '" & Val(Form_taraza.TextBox58.Text) + 1 & "' and '" & Val(Form_taraza.TextBox56.Text) - 1 & "')) "

            End If
        Else

            ' With only the code pair filled, the whole code range is used. With only the code2
            ' pair filled, code2 must fall in range and must not be 0.
            If Not Trim(Form_taraza.TextBox58.Text) = "" And Not Trim(Form_taraza.TextBox56.Text) = "" Then

                st5 = " and code between '" & Val(Form_taraza.TextBox58.Text) & "' and '" & Val(Form_taraza.TextBox56.Text) & "'"
            ElseIf Not Trim(Form_taraza.TextBox65.Text) = "" And Not Trim(Form_taraza.TextBox63.Text) = "" Then
                st5 = " and (code2 between '" & Val(Form_taraza.TextBox65.Text) & "' and '" & Val(Form_taraza.TextBox63.Text) & "' and code2<> 0 )"
            Else
                st5 = ""
            End If

        End If
        '----------------------------------------------------
        Select Case Trim(Form_taraza.ComboBox25.Text)
            ' In this builder st6 to st9 hold the HAVING conditions, chosen by item index exactly
            ' as in the account-group builder.
            Case Trim(Form_taraza.ComboBox25.Items(0))
                st6 = " and sum(mablag_bad)-sum(mablag_bas)<> 0 "

            Case Trim(Form_taraza.ComboBox25.Items(1))
                st6 = " and sum(mablag_bad)-sum(mablag_bas)= 0 "

            Case Trim(Form_taraza.ComboBox25.Items(2))
                st6 = "  "
        End Select

        Select Case Trim(Form_taraza.ComboBox24.Text)
            Case Trim(Form_taraza.ComboBox24.Items(0))
                st7 = " "
            Case Trim(Form_taraza.ComboBox24.Items(1))
                st7 = " and sum(mablag_bad)>0 "
            Case Trim(Form_taraza.ComboBox24.Items(2))
                st7 = " and sum(mablag_bas)>0 "
        End Select

        Select Case Trim(Form_taraza.ComboBox26.Text)
            Case Trim(Form_taraza.ComboBox26.Items(0))
                st8 = "  "
            Case Trim(Form_taraza.ComboBox26.Items(1))
                st8 = " and sum(mablag_bad)-sum(mablag_bas)>0 "
            Case Trim(Form_taraza.ComboBox26.Items(2))
                st8 = " and sum(mablag_bad)-sum(mablag_bas)<0 "
        End Select

        If Not (Trim(Form_taraza.TextBox67.Text) = "") And Not (Trim(Form_taraza.TextBox66.Text) = "") Then
            st9 = "  and abs(sum(mablag_bad)-sum(mablag_bas)) between " & Val(Replace(Trim(Form_taraza.TextBox67.Text), ",", "")) & " and " & Val(Replace(Trim(Form_taraza.TextBox66.Text), ",", "")) & " "
        Else
            st9 = ""
        End If


        ' Column order here is code_hasab, s_bad, s_bas, sum, name2, code, code2. print2 reads
        ' rows by these positions: 0, 3, 4, 5 and 6.
        dtab_g = objDbfunctions.FunQry("select code_hasab,sum(mablag_bad) as s_bad,sum(mablag_bas) as s_bas,sum(mablag_bad)-sum(mablag_bas) as sum ,name2,code,code2 from yaft_sanad_kol where salmali='" & codesalmali & "' " & s & st1 & st2 & st3 & st4 & st5 & " GROUP BY code_hasab,name2,code,code2 having code_hasab>0 " & st6 & st7 & st8 & st9 & " order by code,code2", ClsFunction.DataType.DataTable)


    End Sub

    ''' <summary>
    ''' Same binding and sign split as setgirdkol_2, with code_hasab and name2 in the first two
    ''' columns. The footer totals add columns 8 and 9 over visible rows only: sum5 goes to
    ''' TextBox14 and sum8 to TextBox6.
    ''' </summary>
    Private Sub setgirdmoin_2()

        Call set_db_4_moein()
        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.DataSource = dtab_g

        DataGridView1.Columns(0).DataPropertyName = "code_hasab"
        DataGridView1.Columns(1).DataPropertyName = "name2"
        DataGridView1.Columns(4).DataPropertyName = "s_bad"
        DataGridView1.Columns(5).DataPropertyName = "s_bas"


        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 Then
                    DataGridView1.Rows(i).Cells(8).Value = Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                    DataGridView1.Rows(i).Cells(9).Value = 0
                Else
                    DataGridView1.Rows(i).Cells(8).Value = 0
                    DataGridView1.Rows(i).Cells(9).Value = Math.Abs(Val(DataGridView1.Rows(i).Cells(4).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString))
                End If
            Next

            sum5 = 0
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Rows hidden in the grid are left out of the footer totals.
                If DataGridView1.Rows(i).Visible Then
                    sum5 = Val(DataGridView1.Rows(i).Cells(8).Value.ToString) + sum5

                End If
            Next


            TextBox14.Text = sum5
            sum8 = 0
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Visible Then
                    sum8 = Val(DataGridView1.Rows(i).Cells(9).Value.ToString) + sum8

                End If
            Next
            TextBox6.Text = sum8
        End If

    End Sub
    ''' <summary>
    ''' Picks the grouping from the name of the selected Form_taraza tab. Only TabItem1 gives the
    ''' account-group view; every other tab name gives the detail view.
    ''' </summary>
    Private Sub bar()
        If Form_taraza.TabControl1.SelectedTab.Name = "TabItem1" Then
            setgirdkol_2()

        Else
            setgirdmoin_2()

        End If
    End Sub

    ''' <summary>
    ''' Clears the grid and the footer totals, sets alternating row shading, then loads data with
    ''' the current Form_taraza filters.
    ''' </summary>
    Private Sub Form_showTaraz2_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        Me.DataGridView1.DataSource = Nothing
        TextBox6.Text = ""
        TextBox14.Text = ""
        Dim dgs As New DataGridViewCellStyle
        dgs.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = dgs
        Call bar()

    End Sub


    ''' <summary>
    ''' Focus moves straight to the grid whenever any of these controls is entered, so they cannot
    ''' be edited by tabbing or clicking into them.
    ''' </summary>
    Private Sub TextBox5_Enter(sender As System.Object, e As System.EventArgs) Handles TextBox6.Enter, _
        TextBox4.Enter, TextBox14.Enter, TextBox7.Enter, Label1.Enter
        Me.ActiveControl = DataGridView1

    End Sub

    Private Sub TextBox6_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox6.TextChanged

        ' Commas are removed before Val so the number can be regrouped. Setting Text here raises
        ' TextChanged again. That pass yields the same text, so the text stops changing.
        TextBox6.Text = Format(Val(Replace(TextBox6.Text, ",", "")), "###,###,###,###,#.##")
    End Sub

    Private Sub TextBox14_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox14.TextChanged

        TextBox14.Text = Format(Val(Replace(TextBox14.Text, ",", "")), "###,###,###,###,#.##")
    End Sub

    ''' <summary>
    ''' Runs the query again rather than reusing the grid. All rows of taraz_a are deleted, and one
    ''' row is inserted per dtab_g row. The taraz_2 report then gets the voucher-number and date
    ''' bounds from the filter controls of the selected tab and is shown modally.
    ''' </summary>
    Sub print2()


        If Form_taraza.TabControl1.SelectedTab.Name = "TabItem2" Then
            set_db_4_moein()

        Else
            set_db_4_kol()
        End If
        ' The delete runs before the insert loop. If an insert fails partway, taraz_a keeps only
        ' the rows inserted so far.
        objDbfunctions.FunQry("delete from taraz_a", ClsFunction.DataType.DataTable)


        If dtab_g.Rows.Count > 0 Then
            For i As Integer = 0 To dtab_g.Rows.Count - 1
                Dim cmd As New SqlClient.SqlCommand()
                cmd.Connection = Form_voroda.con
                cmd.CommandText = "insert into taraz_a(code_g,code_m,code_h,name_h,mab_bad_a,mab_bas_a,mab_bad_g,mab_bas_g,mab_bad_j,mab_bas_j,mab_bad_m,mab_bas_m)" & _
                                    "values(@code_g,@code_m,@code_h,@name_h,@mab_bad_a,@mab_bas_a,@mab_bad_g,@mab_bas_g,@mab_bad_j,@mab_bas_j,@mab_bad_m,@mab_bas_m)"
                ' Detail rows store code (column 5) and code2 (column 6). Account-group rows store
                ' code (column 0) and 0 as code_m. Column 0 and the name in column 4 line up in
                ' both query shapes.
                If Form_taraza.TabControl1.SelectedTab.Name = "TabItem2" Then
                    cmd.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i)(5).ToString()))
                    cmd.Parameters.AddWithValue("@code_m", Val(dtab_g.Rows(i)(6).ToString()))
                Else
                    cmd.Parameters.AddWithValue("@code_g", Val(dtab_g.Rows(i)(0).ToString()))
                    cmd.Parameters.AddWithValue("@code_m", 0)
                End If

                cmd.Parameters.AddWithValue("@code_h", Val(dtab_g.Rows(i)(0).ToString()))
                cmd.Parameters.AddWithValue("@name_h", Trim(dtab_g.Rows(i)(4).ToString()))
                ' Only the mab_bad_m and mab_bas_m pair receives a value; every other amount
                ' column is inserted as 0.
                cmd.Parameters.AddWithValue("@mab_bad_a", 0)
                cmd.Parameters.AddWithValue("@mab_bas_a", 0)
                cmd.Parameters.AddWithValue("@mab_bad_g", 0)
                cmd.Parameters.AddWithValue("@mab_bas_g", 0)
                cmd.Parameters.AddWithValue("@mab_bad_j", 0)
                cmd.Parameters.AddWithValue("@mab_bas_j", 0)
                ' Credit balances are stored without their minus sign, as the grid shows them.
                ' For example, a sum of -300 stores mab_bad_m 0 and mab_bas_m 300.
                If Val(dtab_g.Rows(i)(3).ToString()) > 0 Then
                    cmd.Parameters.AddWithValue("@mab_bad_m", Val(dtab_g.Rows(i)(3).ToString()))
                    cmd.Parameters.AddWithValue("@mab_bas_m", 0)

                Else
                    cmd.Parameters.AddWithValue("@mab_bad_m", 0)
                    cmd.Parameters.AddWithValue("@mab_bas_m", Math.Abs(Val(dtab_g.Rows(i)(3).ToString())))

                End If
                cmd.ExecuteNonQuery()


            Next

        End If
        ' Report parameters come from the same text boxes used for filtering. Val turns an empty
        ' voucher-number box into 0.
        Dim re2 As New taraz_2
        rep_set.seting(re2, "", "", "", "")
        If Form_taraza.TabControl1.SelectedTab.Name = "TabItem2" Then
            re2.SetParameterValue("mincode_s", Val(Form_taraza.TextBox59.Text))
            re2.SetParameterValue("maxcode_s", Val(Form_taraza.TextBox54.Text))
            re2.SetParameterValue("mindate", Trim(Form_taraza.TextBox60.Text))
            re2.SetParameterValue("maxdate", Trim(Form_taraza.TextBox52.Text))
        Else
            re2.SetParameterValue("mincode_s", Val(Form_taraza.TextBox51.Text))
            re2.SetParameterValue("maxcode_s", Val(Form_taraza.TextBox1.Text))
            re2.SetParameterValue("mindate", Trim(Form_taraza.TextBox53.Text))
            re2.SetParameterValue("maxdate", Trim(Form_taraza.TextBox2.Text))
        End If

        Form_gozaresh.CrystalReportViewer1.ReportSource = re2

        Form_gozaresh.ShowDialog()

    End Sub
    ''' <summary>
    ''' A click or double click on a row header rebuilds the query and rebinds the grid, so any
    ''' change to the Form_taraza filters is picked up.
    ''' </summary>
    Private Sub DataGridView1_RowHeaderMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.RowHeaderMouseClick, DataGridView1.RowHeaderMouseDoubleClick
        If Form_taraza.TabControl1.SelectedTab.Name = "TabItem1" Then
            setgirdkol_2()
        Else
            setgirdmoin_2()

        End If
    End Sub

    ''' <summary>
    ''' Opens the ledger form for the current row's code, put into TextBox49 for a TabItem2 view and
    ''' into TextBox28 otherwise. In the first branch dafatr is set to 1 after form_show1; in the
    ''' second it is set to 2 before form_show1.
    ''' </summary>
    Private Sub دفترحسابToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles دفترحسابToolStripMenuItem.Click

        ' An empty grid has no current row to read a code from.
        If DataGridView1.Rows.Count < 1 Then Exit Sub
        If Form_taraza.TabControl1.SelectedTab.Name = "TabItem2" Then
            If Not (Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) = "") Then
                Form_dafaterhesbdari_a.form_show1()
                Form_dafaterhesbdari_a.TextBox49.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_dafaterhesbdari_a.dafatr = 1
                Form_dafaterhesbdari_a.ShowDialog()
            Else
                ' An empty code shows an error message instead of opening the ledger form.
                Call Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        Else

            If Not (Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) = "") Then
                Form_dafaterhesbdari_a.dafatr = 2
                Form_dafaterhesbdari_a.form_show1()
                Form_dafaterhesbdari_a.TextBox28.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_dafaterhesbdari_a.ShowDialog()
            Else
                Call Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Prints the report for the current Form_taraza selection.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripButton.Click
        Call print2()
    End Sub

    ''' <summary>
    ''' Reloads the grid using the current Form_taraza filters.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonX1.Click
        bar()
    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F6 prints from any of these controls.
    ''' </summary>
    Private Sub TextBox7_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, _
        TextBox7.KeyUp, TextBox4.KeyUp, TextBox14.KeyUp, TextBox6.KeyUp, _
        BindingNavigator1.KeyUp, ButtonX1.KeyUp
        If e.KeyCode = Keys.F6 Then
            Call print2()
        End If
    End Sub
End Class
