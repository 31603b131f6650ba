' Shows a filtered list of posted rows for one code, with a running balance and totals, using the
' criteria entered on Form_dafaterhesbdari_a. bar is the entry point: when the selected tab is
' named TabItem2 it calls setgrid_kol, which is keyed by the code in TextBox28, and otherwise
' setgird_moin, which is keyed by the code_hasab in TextBox49. Each list method can first call its
' _m counterpart (setgrid_kol_m or setgird_moin_m). That counterpart runs the same query limited
' to rows before the start of the chosen document-number or date range and stores the opening
' totals in bad1 and bas1. Those totals seed the running balance and are added to the column
' totals that bar writes. All filter clauses live in shared string fields, so each _m call has to
' finish before its list method rebuilds them.
Imports TextboxX_fensaroAll
Imports System.Globalization
Public Class Form_daftarmoin_a
    ''' <summary>
    ''' SQL filter fragments shared by all four query builders; each is either empty or an "and ..."
    ''' clause appended after the fixed WHERE keys. The _m methods fill them with "&lt;" forms and
    ''' the list methods then overwrite them with range forms, so the text that reaches a query
    ''' depends on which method wrote last.
    ''' </summary>
    Private s, st, st1, st2, st3, st4, st5, s5, s6, s7, st6, st7, st8 As String
    ''' <summary>
    ''' sum carries the running balance from row to row and serves as the scratch total in the _m
    ''' methods; because it is a Long, any fractional value from Val is rounded when stored.
    ''' </summary>
    Private sum, i As Long
    ''' <summary>
    ''' Opening totals, reset to 0 at the start of setgrid_kol and setgird_moin and filled only when
    ''' an _m method completes its loop; bar adds them to the grid totals and shows them in
    ''' TextBox14 and TextBox13.
    ''' </summary>
    Public bad1, bas1 As Long
    Private bad, bas As Long
    ''' <summary>
    ''' Converts a yyyy/mm/dd Persian-calendar string to a Gregorian short-date string; callers pass
    ''' the result to IsDate to decide whether a date range filter is built.
    ''' </summary>
    Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        ' Rejects anything that is not all digits once the slashes are removed; the Integer 0
        ' returned here becomes the string "0" because of the String return type.
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then Return 0
        Dim Miladiat As Date
        Try
            ' Only the exact 10-character form is accepted, so "1400/1/5" fails here while
            ' "1400/01/05" passes on.
            If ShamsiDate.Length <> 10 Then Return 0
            Dim fa As New System.Globalization.PersianCalendar
            ' Fixed offsets read year 0-3, month 5-6 and day 8-9, so for "1400/01/15" the calendar
            ' receives 1400, 1, 15 and midnight; an out-of-range month or day throws into the
            ' Catch.
            Miladiat = fa.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
            ' The text follows the current culture's short date pattern and is used only as an
            ' IsDate test, never in SQL.
            Return Miladiat.ToShortDateString
        Catch ex As Exception
            ' Any conversion failure yields "0" instead of raising, so a bad date silently drops
            ' the date filter.
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Fills the grid from yaft_sanad_kol or daftarrozname for the code in TextBox28, then writes a
    ''' running balance into the unbound columns 7 and 8 of each row.
    ''' </summary>
    Sub setgrid_kol()
        ' Reset first so that, when CheckBox3 is unchecked, the running balance starts from zero
        ' rather than from a previous call's opening totals.
        bad1 = 0 : bas1 = 0
        If Form_dafaterhesbdari_a.CheckBox3.Checked Then
            setgrid_kol_m()
        End If
        ' The seed sign depends on ComboBox9: item 1 gives bad1 - bas1 and any other choice gives
        ' bas1 - bad1; the daftarrozname branch below sets bas1 - bad1 again.
        If Form_dafaterhesbdari_a.ComboBox9.Text = Form_dafaterhesbdari_a.ComboBox9.Items.Item(1) Then
            sum = bad1 - bas1
        Else
            sum = bas1 - bad1
        End If
        Dim s1 As String

        s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Text)

        ' Maps the ComboBox21 choice to a noe_atf clause by list position, so items 0 to 13 must
        ' stay in this order; item 0 clears the filter, and text that matches no item leaves s5
        ' with whatever an earlier call stored.
        If s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(0)) Then
            s5 = ""
        Else
            If s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(1)) Then
                s5 = " and noe_atf = 'خريد'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(2)) Then
                s5 = " and noe_atf = 'بر خريد'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(3)) Then
                s5 = " and noe_atf = 'فروش'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(4)) Then
                s5 = " and noe_atf = 'بر فروش'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(5)) Then
                s5 = " and noe_atf = 'ح.م.د'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(6)) Then
                s5 = " and noe_atf = 'دريافت'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(7)) Then
                s5 = " and noe_atf = 'پرداخت'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(8)) Then
                s5 = " and noe_atf = 'نقد کردن چک'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(9)) Then
                s5 = " and noe_atf = 'در جريان وصول'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(10)) Then
                s5 = " and noe_atf = 'برگشت چک'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(11)) Then
                s5 = " and noe_atf = 'وصول چک'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(12)) Then
                s5 = " and noe_atf = 'وصول چک-خ'"
            ElseIf s1 = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(13)) Then
                s5 = " and noe_atf = 'برگشت چک-خ'"
            End If
        End If

        'sabt_gati
        Dim s11 As String
        s11 = Trim(Form_dafaterhesbdari_a.ComboBox12.Text)
        ' The document-state clause is chosen by exact comparison with these fixed labels in
        ' ComboBox12, so if the item text changes the clause silently keeps its previous value.
        If s11 = "اسناد موقت" Then
            s = " and sabt = 'True' and sabt_gati = 'false'"
        ElseIf s11 = "اسناد پيش نويس" Then
            s = " and sabt = 'false' and sabt_gati = 'false'"
        ElseIf s11 = "اسناد دايم" Then
            s = " and sabt = 'true' and sabt_gati = 'true'"
        ElseIf s11 = "كليه اسناد" Then
            s = ""
        End If

        'ed sabt_gati
        If Form_dafaterhesbdari_a.TextBox11.Text <> "" And Form_dafaterhesbdari_a.TextBox15.Text <> "" Then
            st1 = " and code_s between " & Val(Form_dafaterhesbdari_a.TextBox11.Text) & " and " & Val(Form_dafaterhesbdari_a.TextBox15.Text) & ""
        Else
            st1 = ""
        End If

        ' The filter is built only when both boxes convert, and the original Shamsi text (quotes
        ' doubled) goes into the clause, not the Gregorian result of ShamsiToMiladi.
        If IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox13.Text))) And IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox14.Text))) Then
            st2 = " and date between '" & Replace(Trim(Form_dafaterhesbdari_a.TextBox13.Text), "'", "''") & "' and '" & Replace(Trim(Form_dafaterhesbdari_a.TextBox14.Text), "'", "''") & "'"
        Else
            st2 = ""
        End If
        'BAD MAND
        If Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(0) Then
            s6 = ""
        ElseIf Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(1) Then
            s6 = " and mablag_bas = 0"
        ElseIf Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(2) Then
            s6 = " and mablag_bad = 0 "
        End If
        'dafare roznameh
        If Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(0) Then
            s7 = ""
        ElseIf Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(1) Then
            s7 = " and Expr3 = 0 "
        ElseIf Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(2) Then
            s7 = " and Expr1 = 0 "
        End If
        'ed dafarr

        If Form_dafaterhesbdari_a.TextBox30.Text <> "" And Form_dafaterhesbdari_a.TextBox31.Text <> "" Then
            st6 = " and sh_atf between " & Val(Form_dafaterhesbdari_a.TextBox30.Text) & " and " & Val(Form_dafaterhesbdari_a.TextBox31.Text) & ""
        Else
            st6 = ""
        End If
        ' Free-text contains search on sharh_artical; single quotes are doubled so the text stays
        ' inside the SQL literal.
        If Trim(Form_dafaterhesbdari_a.TextBox12.Text) = "" Then
            st3 = ""

        Else
            st3 = " and (sharh_artical like '%" & Replace(Trim(Form_dafaterhesbdari_a.TextBox12.Text), "'", "''") & "%')"
        End If
        ' Unbinding before the new table is assigned stops the grid from keeping the old rows or
        ' column bindings while it is repopulated.
        Me.DataGridView1.DataSource = Nothing

        Dim ss As New DataTable
        ' ComboBox9 item 1 reads the detail source with every filter; the other branch reads
        ' daftarrozname, whose query uses only s, st1, st2 and s7, so the noe_atf, sh_atf and text
        ' filters do not apply there.
        If Form_dafaterhesbdari_a.ComboBox9.Text = Form_dafaterhesbdari_a.ComboBox9.Items.Item(1) Then
            ss = objDbfunctions.FunQry("select code_s,code,date,sharh,sharh_artical,sabt,mablag_bas,mablag_bad,sh_atf,noe_atf ,code, sabt_gati  from yaft_sanad_kol  where salmali ='" & codesalmali & "' and code=" & Val(Form_dafaterhesbdari_a.TextBox28.Text) & "" & s & s5 & st1 & st2 & s6 & st6 & st3 & " order by code_s,r ", ClsFunction.DataType.DataTable)
            ' The designer columns are bound by index: 0 to 6 come from the query and 7 and 8 are
            ' left for the balance loop.
            Me.DataGridView1.AutoGenerateColumns = False
            Me.DataGridView1.DataSource = ss
            Me.DataGridView1.Columns(0).DataPropertyName = "code_s"
            Me.DataGridView1.Columns(1).DataPropertyName = "date"
            Me.DataGridView1.Columns(2).DataPropertyName = "sharh_artical"
            Me.DataGridView1.Columns(3).DataPropertyName = "sh_atf"
            Me.DataGridView1.Columns(4).DataPropertyName = "noe_atf"
            Me.DataGridView1.Columns(5).DataPropertyName = "mablag_bad"
            Me.DataGridView1.Columns(6).DataPropertyName = "mablag_bas"
            ' Shows how many distinct code_s values match the same filters; the salmali value here
            ' is taken from Form_main.TextBox5, not from codesalmali.
            TextBox10.Text = objDbfunctions.FunQry("select count(distinct(code_s)) from yaft_sanad_kol where salmali ='" & Replace(Trim(Form_main.TextBox5.Text), "'", "''") & "' and  code=" & Val(Form_dafaterhesbdari_a.TextBox28.Text) & " " & s & s5 & st1 & st2 & s6 & st6 & st3 & " ", ClsFunction.DataType.Int16).ToString

        Else
            ' Rows are ordered by code_s then expr2, and the balance loop follows this order.
            ss = objDbfunctions.FunQry("select code_s,date,sharh,Expr1,Expr3,sabt,expr2 , sabt_gati  from daftarrozname  where (salmali ='" & codesalmali & "') and  code=" & Val(Form_dafaterhesbdari_a.TextBox28.Text) & "" & s & st1 & st2 & s7 & " order by code_s,expr2  ", ClsFunction.DataType.DataTable)
            Me.DataGridView1.AutoGenerateColumns = False
            Me.DataGridView1.DataSource = ss
            sum = bas1 - bad1
            Me.DataGridView1.Columns(0).DataPropertyName = "code_s"
            Me.DataGridView1.Columns(1).DataPropertyName = "date"
            Me.DataGridView1.Columns(2).DataPropertyName = "sharh"
            Me.DataGridView1.Columns(5).DataPropertyName = "Expr1"
            Me.DataGridView1.Columns(6).DataPropertyName = "Expr3"
            ' Clearing the bindings of columns 7 and 8 lets the loop below write the label and the
            ' amount into them directly.
            Me.DataGridView1.Columns(7).DataPropertyName = ""
            Me.DataGridView1.Columns(8).DataPropertyName = ""
            TextBox10.Text = objDbfunctions.FunQry("select count(distinct(code_s)) from daftarrozname where (salmali ='" & codesalmali & "') and  code=" & Val(Form_dafaterhesbdari_a.TextBox28.Text) & "" & s & st1 & st2 & s7 & " ", ClsFunction.DataType.Int16).ToString

        End If

        Label4.Text = Form_dafaterhesbdari_a.TextBox28.Text
        ' Running balance: each row adds cell 6 minus cell 5. With a seed of 100, a row of 30 in
        ' cell 5 gives 70 (shown as 70, "بس"), and a next row of 200 in cell 5 gives -130 (shown
        ' as 130, "بد").
        For i As Integer = 0 To Me.DataGridView1.RowCount - 1
            sum = Val(DataGridView1.Rows(i).Cells(6).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString) + sum
            ' Column 8 always holds the absolute balance; the sign is carried only by the label in
            ' column 7.
            If sum > 0 Then
                DataGridView1.Rows(i).Cells(8).Value = sum
            Else
                DataGridView1.Rows(i).Cells(8).Value = -sum
            End If
            ' A balance of exactly zero is labelled "بد", because only a strictly positive balance
            ' gets "بس".
            If sum > 0 Then
                DataGridView1.Rows(i).Cells(7).Value = "بس"
            Else
                DataGridView1.Rows(i).Cells(7).Value = "بد"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Counterpart of setgrid_kol keyed by code_hasab from TextBox49, reading yaft_sanad_kol or
    ''' rozname_moin, with the sort order chosen in ComboBox28 and the balance loop inside each
    ''' branch.
    ''' </summary>
    Sub setgird_moin()
        bad1 = 0 : bas1 = 0
        ' CheckBox7 enables the opening balance; when it is unchecked, bad1 and bas1 stay 0 from
        ' the line above.
        If Form_dafaterhesbdari_a.CheckBox7.Checked Then
            setgird_moin_m()
        End If
        Dim noe_atf As String
        noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Text)

        ' Same positional mapping as in setgrid_kol but driven by ComboBox31; an unmatched choice
        ' keeps the previous s5.
        If noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(0)) Then
            s5 = ""
        Else
            If noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(1)) Then
                s5 = " and noe_atf='خريد'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(2)) Then
                s5 = " and noe_atf='بر خريد'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(3)) Then
                s5 = " and noe_atf='فروش'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(4)) Then
                s5 = " and noe_atf='بر فروش'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(5)) Then
                s5 = " and noe_atf='ح.م.د'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(6)) Then
                s5 = " and noe_atf='دريافت'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(7)) Then
                s5 = " and noe_atf='پرداخت'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(8)) Then
                s5 = " and noe_atf='نقد کردن چک'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(9)) Then
                s5 = " and noe_atf='در جريان وصول'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(10)) Then
                s5 = " and noe_atf='برگشت چک'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(11)) Then
                s5 = " and noe_atf='وصول چک'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(12)) Then
                s5 = " and noe_atf='وصول چک-خ'"
            ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(13)) Then
                s5 = " and noe_atf='برگشت چک-خ'"
            End If
        End If
        Dim vazeat_sanad As String
        vazeat_sanad = Trim(Form_dafaterhesbdari_a.ComboBox32.Text)
        ' Document-state clause from ComboBox32, matched against the same literal labels as in
        ' setgrid_kol.
        If vazeat_sanad = "اسناد موقت" Then
            s = "and sabt='True' and sabt_gati='false'"
        ElseIf vazeat_sanad = "اسناد پيش نويس" Then
            s = " and sabt='false' and sabt_gati='false'"
        ElseIf vazeat_sanad = "اسناد دايم" Then
            s = " and sabt='true' and sabt_gati='true'"
        ElseIf vazeat_sanad = "كليه اسناد" Then
            s = ""
        End If

        ' The contains filter on sharh_artical is used only by the yaft_sanad_kol query.
        If Trim(Form_dafaterhesbdari_a.TextBox52.Text) = "" Then
            st5 = ""
        Else
            st5 = " and sharh_artical   like '%" & Replace(Trim(Form_dafaterhesbdari_a.TextBox52.Text), "'", "''") & "%'"
        End If

        ' Unlike setgrid_kol, the code_s bounds here are passed as quoted text, with quotes
        ' doubled, rather than through Val.
        If Form_dafaterhesbdari_a.TextBox51.Text <> "" And Form_dafaterhesbdari_a.TextBox55.Text <> "" Then
            st1 = " and code_s between '" & Replace(Form_dafaterhesbdari_a.TextBox51.Text, "'", "''") & "' and '" & Replace(Form_dafaterhesbdari_a.TextBox55.Text, "'", "''") & "'"
        Else
            st1 = ""
        End If


        ' Needs both dates to convert; the Shamsi text goes into the clause, not the converted
        ' date.
        If IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox53.Text))) And IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox54.Text))) Then
            st2 = " and date between '" & Replace(Form_dafaterhesbdari_a.TextBox53.Text, "'", "''") & "' and '" & Replace(Form_dafaterhesbdari_a.TextBox54.Text, "'", "''") & "'"
        Else
            st2 = ""
        End If

        ' st4 and st6 both come from TextBox50 and TextBox48, st4 as numbers and st6 as quoted
        ' text, and the detail query appends both.
        If Form_dafaterhesbdari_a.TextBox50.Text <> "" And Form_dafaterhesbdari_a.TextBox48.Text <> "" Then
            st4 = " and sh_atf between " & Val(Form_dafaterhesbdari_a.TextBox50.Text) & " and " & Val(Form_dafaterhesbdari_a.TextBox48.Text) & ""
        Else
            st4 = ""
        End If
        ' st3 is reused here as the ORDER BY list: document order gives code_s, and any other
        ' ComboBox28 choice sorts by date and then code_s.
        If Trim(Form_dafaterhesbdari_a.ComboBox28.Text) = "به ترتيب سند" Then
            st3 = " code_s"
        Else
            st3 = " date,code_s  "
        End If
        If Form_dafaterhesbdari_a.TextBox50.Text <> "" And Form_dafaterhesbdari_a.TextBox48.Text <> "" Then
            st6 = " and sh_atf between '" & Replace(Form_dafaterhesbdari_a.TextBox50.Text, "'", "''") & "' and '" & Replace(Form_dafaterhesbdari_a.TextBox48.Text, "'", "''") & "'"
        Else
            st6 = ""
        End If

        ' Zero-amount filter for yaft_sanad_kol; s7 below maps the same ComboBox30 choice onto
        ' rozname_moin's Expr2 and Expr1.
        If Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(0) Then
            'بدهكار مانده
            s6 = ""
        ElseIf Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(1) Then

            s6 = " and mablag_bas = 0"
        ElseIf Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(2) Then

            s6 = " and mablag_bad   = 0 "
        End If
        'dafare roznameh

        If Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(0) Then
            s7 = ""
        ElseIf Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(1) Then
            s7 = " and Expr2 = 0"
        ElseIf Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(2) Then
            s7 = " and Expr1   = 0 "
        End If
        'ed dafarr

        Me.DataGridView1.DataSource = Nothing
        Dim my_table As New DataTable

        ' ComboBox29 item 0 selects the detail source with all filters; the other branch reads
        ' rozname_moin using only s, st1, st2 and s7.
        If Trim(Form_dafaterhesbdari_a.ComboBox29.Text) = Trim(Form_dafaterhesbdari_a.ComboBox29.Items.Item(0)) Then
            my_table = objDbfunctions.FunQry("select code_s,code,date,sharh,sharh_artical,sabt,mablag_bas,mablag_bad,sh_atf,noe_atf ,code, sabt_gati,code_hasab  from   yaft_sanad_kol  where (salmali ='" & codesalmali & "') and code_hasab='" & Replace(Form_dafaterhesbdari_a.TextBox49.Text, "'", "''") & "'" & s & st1 & st2 & st4 & st5 & s5 & st6 & s6 & " order by" & st3 & ",r ", ClsFunction.DataType.DataTable)
            Me.DataGridView1.AutoGenerateColumns = False
            Me.DataGridView1.DataSource = my_table
            Me.DataGridView1.Columns(0).DataPropertyName = "code_s"
            Me.DataGridView1.Columns(1).DataPropertyName = "date"
            Me.DataGridView1.Columns(2).DataPropertyName = "sharh_artical"
            Me.DataGridView1.Columns(3).DataPropertyName = "sh_atf"
            Me.DataGridView1.Columns(4).DataPropertyName = "noe_atf"
            Me.DataGridView1.Columns(5).DataPropertyName = "mablag_bad"
            Me.DataGridView1.Columns(6).DataPropertyName = "mablag_bas"
            ' The seed here is bad1 - bas1, while the rozname_moin branch below seeds with bas1 -
            ' bad1.
            sum = bad1 - bas1
            'TAAADOL
            For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                ' Subtracts the raw cell values in a late-bound expression and converts the result
                ' with CLng, where the other loops parse each cell through Val.
                sum = CLng(DataGridView1.Rows(i).Cells(6).Value - DataGridView1.Rows(i).Cells(5).Value + sum)
                If sum > 0 Then
                    DataGridView1.Rows(i).Cells(8).Value = sum
                Else
                    DataGridView1.Rows(i).Cells(8).Value = -sum
                End If
                If sum > 0 Then
                    DataGridView1.Rows(i).Cells(7).Value = "بس"
                Else
                    DataGridView1.Rows(i).Cells(7).Value = "بد"
                End If
            Next
            ' The distinct-document count uses the same filter string as the listing, but without
            ' the ORDER BY.
            TextBox10.Text = objDbfunctions.FunQry("select count(distinct(code_s)) from yaft_sanad_kol where  (salmali ='" & codesalmali & "') and code_hasab='" & Replace(Form_dafaterhesbdari_a.TextBox49.Text, "'", "''") & "' " & s & st1 & st2 & st4 & st5 & s5 & st6 & s6 & " ", ClsFunction.DataType.Int16).ToString

            ' Label4 echoes the code_hasab the listing was built for.
            Label4.Text = Form_dafaterhesbdari_a.TextBox49.Text

        Else

            ' Column 6 binds Expr2 in this branch, so the balance loop reads Expr2 minus Expr1.
            my_table = objDbfunctions.FunQry("select code_s,date,sharh,Expr1,expr2,code_hasab   from rozname_moin  where (salmali ='" & codesalmali & "') AND code_hasab='" & Replace(Form_dafaterhesbdari_a.TextBox49.Text, "'", "''") & "'" & s & st1 & st2 & s7 & " order by" & st3 & ",expr2  ", ClsFunction.DataType.DataTable)
            Me.DataGridView1.AutoGenerateColumns = False
            Me.DataGridView1.DataSource = my_table
            Me.DataGridView1.Columns(0).DataPropertyName = "code_s"
            Me.DataGridView1.Columns(1).DataPropertyName = "date"
            Me.DataGridView1.Columns(2).DataPropertyName = "sharh"
            Me.DataGridView1.Columns(5).DataPropertyName = "Expr1"
            Me.DataGridView1.Columns(6).DataPropertyName = "Expr2"
            ' Because DataSource was just set, the grid rows exist when the loop below runs.
            sum = bas1 - bad1
            'TAAADOL
            For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                ' Val on ToString makes empty cells count as 0.
                sum = Val(DataGridView1.Rows(i).Cells(6).Value.ToString) - Val(DataGridView1.Rows(i).Cells(5).Value.ToString) + sum
                If sum > 0 Then
                    DataGridView1.Rows(i).Cells(8).Value = sum
                Else
                    DataGridView1.Rows(i).Cells(8).Value = -sum
                End If

                If sum > 0 Then
                    DataGridView1.Rows(i).Cells(7).Value = "بس"
                Else
                    DataGridView1.Rows(i).Cells(7).Value = "بد"
                End If
            Next
            TextBox10.Text = objDbfunctions.FunQry("select count(distinct(code_s)) from rozname_moin where (salmali ='" & codesalmali & "') AND  code_hasab='" & Replace(Form_dafaterhesbdari_a.TextBox49.Text, "'", "''") & "' " & s & st1 & st2 & s7 & " ", ClsFunction.DataType.Int16).ToString
            Label4.Text = Form_dafaterhesbdari_a.TextBox49.Text
        End If
    End Sub
    ''' <summary>
    ''' Computes opening totals for setgrid_kol: it repeats the list query but restricts it to rows
    ''' before the start document number or start date, and leaves absolute column sums in bad1 and
    ''' bas1.
    ''' </summary>
    Sub setgrid_kol_m()
        Dim sum_bas As Long
        bas1 = 0
        bad1 = 0

        ' VB gives And precedence over Or, so this runs when both code_s bounds are filled or when
        ' both dates convert; otherwise bad1 and bas1 stay 0.
        If Form_dafaterhesbdari_a.TextBox11.Text <> "" And Form_dafaterhesbdari_a.TextBox15.Text <> "" Or IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox13.Text))) And IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox14.Text))) Then
            Try
                Dim i As Integer
                Dim noe_atf As String
                noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Text)

                If noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(0)) Then
                    s5 = ""
                Else
                    If noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(1)) Then
                        s5 = " and noe_atf='خريد'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(2)) Then
                        s5 = " and noe_atf='بر خريد'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(3)) Then
                        s5 = " and noe_atf='فروش'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(4)) Then
                        s5 = " and noe_atf='بر فروش'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(5)) Then
                        s5 = " and noe_atf='ح.م.د'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(6)) Then
                        s5 = " and noe_atf='دريافت'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(7)) Then
                        s5 = " and noe_atf='پرداخت'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(8)) Then
                        s5 = " and noe_atf='نقد کردن چک'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(9)) Then
                        s5 = " and noe_atf='در جريان وصول'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(10)) Then
                        s5 = " and noe_atf='برگشت چک'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(11)) Then
                        s5 = " and noe_atf='وصول چک'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(12)) Then
                        s5 = " and noe_atf='وصول چک-خ'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox21.Items.Item(13)) Then
                        s5 = " and noe_atf='برگشت چک-خ'"
                    End If
                End If
                Dim vazeat_sanad As String
                vazeat_sanad = Trim(Form_dafaterhesbdari_a.ComboBox12.Text)
                If vazeat_sanad = "اسناد موقت" Then
                    s = " and sabt='True' and sabt_gati='false'"
                ElseIf vazeat_sanad = "اسناد پيش نويس" Then
                    s = " and sabt='false' and sabt_gati='false'"
                ElseIf vazeat_sanad = "اسناد دايم" Then
                    s = " and sabt='true' and sabt_gati='true'"
                ElseIf vazeat_sanad = "كليه اسناد" Then
                    s = ""
                End If

                If Form_dafaterhesbdari_a.TextBox11.Text <> "" And Form_dafaterhesbdari_a.TextBox15.Text <> "" Then
                    ' Only the lower bound is used: rows with code_s below it are those before the
                    ' listed range. With bounds 10 to 20, rows 1 to 9 feed the opening totals.
                    st1 = " and code_s < '" & Val(Form_dafaterhesbdari_a.TextBox11.Text) & "' "
                Else
                    st1 = ""
                End If

                If IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox13.Text))) And IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox14.Text))) Then
                    ' Opening rows are those dated before the start date in TextBox13; the end
                    ' date is only checked for validity.
                    st2 = " and date < '" & Replace(Form_dafaterhesbdari_a.TextBox13.Text, "'", "''") & "' "
                Else
                    st2 = ""
                End If
                'BAD MAND
                If Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(0) Then
                    s6 = ""
                ElseIf Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(1) Then
                    s6 = " and mablag_bas = 0"
                ElseIf Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(2) Then
                    s6 = " and mablag_bad = 0 "
                End If
                'dafare roznameh
                If Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(0) Then
                    s7 = ""
                ElseIf Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(1) Then
                    s7 = " and Expr3 = 0 "
                ElseIf Trim(Form_dafaterhesbdari_a.ComboBox10.Text) = Form_dafaterhesbdari_a.ComboBox10.Items.Item(2) Then
                    s7 = " and Expr1 = 0 "
                End If
                'ed dafarr

                If Form_dafaterhesbdari_a.TextBox30.Text <> "" And Form_dafaterhesbdari_a.TextBox31.Text <> "" Then
                    st6 = " and sh_atf between " & Val(Form_dafaterhesbdari_a.TextBox30.Text) & " and " & Val(Form_dafaterhesbdari_a.TextBox31.Text) & ""
                Else
                    st6 = ""
                End If
                ' st3 is still the text filter here, matching setgrid_kol and unlike its use as
                ' ORDER BY in setgird_moin.
                If Trim(Form_dafaterhesbdari_a.TextBox12.Text) = "" Then
                    st3 = ""

                Else
                    st3 = " and (sharh_artical like '%" & Replace(Trim(Form_dafaterhesbdari_a.TextBox12.Text), "'", "''") & "%')"
                End If
                Dim ss As New DataTable
                If Form_dafaterhesbdari_a.ComboBox9.Text = Form_dafaterhesbdari_a.ComboBox9.Items.Item(1) Then
                    ' Same source and filters as setgrid_kol's detail branch apart from the "<"
                    ' forms of st1 and st2.
                    ss = objDbfunctions.FunQry("select code_s,code,date,sharh,sharh_artical,sabt,mablag_bas,mablag_bad,sh_atf,noe_atf ,code, sabt_gati  from yaft_sanad_kol  where salmali ='" & codesalmali & "' and code=" & Val(Form_dafaterhesbdari_a.TextBox28.Text) & "" & s & s5 & st1 & st2 & s6 & st6 & st3 & " order by code_s,r ", ClsFunction.DataType.DataTable)
                    sum = 0
                    ' Item(6) is mablag_bas and Item(7) is mablag_bad in this select list, so sum
                    ' totals mablag_bas and sum_bas totals mablag_bad.
                    For i = 0 To ss.Rows.Count - 1
                        sum = Val(ss.Rows(i).Item(6).ToString) + sum
                        sum_bas = Val(ss.Rows(i).Item(7).ToString) + sum_bas
                    Next
                Else
                    ' This branch compares code as quoted text, where setgrid_kol passes it
                    ' through Val.
                    ss = objDbfunctions.FunQry("select code_s,date,sharh,Expr1,Expr3,sabt,expr2 , sabt_gati  from daftarrozname  where (salmali ='" & codesalmali & "') AND  code='" & Replace(Form_dafaterhesbdari_a.TextBox28.Text, "'", "''") & "'" & s & st1 & st2 & s7 & " order by code_s,expr2  ", ClsFunction.DataType.DataTable)
                    sum = 0
                    ' In the daftarrozname select, Item(3) is Expr1 and Item(4) is Expr3.
                    For i = 0 To ss.Rows.Count - 1
                        sum = Val(ss.Rows(i).Item(3).ToString) + sum
                        sum_bas = Val(ss.Rows(i).Item(4).ToString) + sum_bas
                    Next
                End If
                ' Absolute values are kept, so the sign is decided later by the subtraction order
                ' chosen in setgrid_kol and bar. For example, totals of -150 and 40 become bad1 =
                ' 150 and bas1 = 40.
                bad1 = Math.Abs(sum)
                bas1 = Math.Abs(sum_bas)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Opening totals for setgird_moin, built like setgrid_kol_m from the ComboBox29, ComboBox30,
    ''' ComboBox31 and ComboBox32 choices and the TextBox48 to TextBox55 boxes.
    ''' </summary>
    Sub setgird_moin_m()
        Dim sum_bas As Long
        Dim i As Integer
        ' Any exception, including a missing ComboBox item index, is swallowed, and bad1 and bas1
        ' stay at the zero set just below.
        Try
            bas1 = 0
            bad1 = 0
            Dim noe_atf As String

            ' And binds before Or: both code_s bounds filled, or both dates valid.
            If Form_dafaterhesbdari_a.TextBox51.Text <> "" And Form_dafaterhesbdari_a.TextBox55.Text <> "" Or IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox53.Text))) And IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox54.Text))) Then

                noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Text)
                If noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(0)) Then
                    s5 = ""
                Else
                    If noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(1)) Then
                        s5 = " and noe_atf='خريد'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(2)) Then
                        s5 = " and noe_atf='بر خريد'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(3)) Then
                        s5 = " and noe_atf='فروش'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(4)) Then
                        s5 = " and noe_atf='بر فروش'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(5)) Then
                        s5 = " and noe_atf='ح.م.د'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(6)) Then
                        s5 = " and noe_atf='دريافت'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(7)) Then
                        s5 = " and noe_atf='پرداخت'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(8)) Then
                        s5 = " and noe_atf='نقد کردن چک'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(9)) Then
                        s5 = " and noe_atf='در جريان وصول'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(10)) Then
                        s5 = " and noe_atf='برگشت چک'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(11)) Then
                        s5 = " and noe_atf='وصول چک'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(12)) Then
                        s5 = " and noe_atf='وصول چک-خ'"
                    ElseIf noe_atf = Trim(Form_dafaterhesbdari_a.ComboBox31.Items.Item(13)) Then
                        s5 = " and noe_atf='برگشت چک-خ'"
                    End If
                End If
                Dim vazeat_sanad As String
                vazeat_sanad = Trim(Form_dafaterhesbdari_a.ComboBox32.Text)
                If vazeat_sanad = "اسناد موقت" Then
                    s = "and sabt='True' and sabt_gati='false'"
                ElseIf vazeat_sanad = "اسناد پيش نويس" Then
                    s = " and sabt='false' and sabt_gati='false'"
                ElseIf vazeat_sanad = "اسناد دايم" Then
                    s = " and sabt='true' and sabt_gati='true'"
                ElseIf vazeat_sanad = "كليه اسناد" Then
                    s = ""
                End If

                If Form_dafaterhesbdari_a.TextBox52.Text = "" Then
                    st5 = ""
                Else
                    st5 = " and sharh_artical   like '%" & Replace(Trim(Form_dafaterhesbdari_a.TextBox52.Text), "'", "''") & "%'"
                End If

                If Form_dafaterhesbdari_a.TextBox51.Text <> "" And Form_dafaterhesbdari_a.TextBox55.Text <> "" Then
                    ' Only rows with code_s below the start bound count toward the opening totals.
                    st1 = " and code_s < '" & Val(Form_dafaterhesbdari_a.TextBox51.Text) & "' "
                Else
                    st1 = ""
                End If


                If IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox53.Text))) And IsDate(ShamsiToMiladi(Trim(Form_dafaterhesbdari_a.TextBox54.Text))) Then
                    ' Rows dated before the start date in TextBox53 count as opening rows.
                    st2 = " and date < '" & Replace(Form_dafaterhesbdari_a.TextBox53.Text, "'", "''") & "'"
                Else
                    st2 = ""
                End If

                If Form_dafaterhesbdari_a.TextBox50.Text <> "" And Form_dafaterhesbdari_a.TextBox48.Text <> "" Then
                    st4 = " and sh_atf between " & Val(Form_dafaterhesbdari_a.TextBox50.Text) & " and " & Val(Form_dafaterhesbdari_a.TextBox48.Text) & ""
                Else
                    st4 = ""
                End If
                ' st3 is set as in setgird_moin but does not reach the query here, whose order is
                ' fixed.
                If Trim(Form_dafaterhesbdari_a.ComboBox28.Text) = "به ترتيب سند" Then
                    st3 = " code_s"
                Else
                    st3 = " date,code_s  "
                End If
                If Form_dafaterhesbdari_a.TextBox50.Text <> "" And Form_dafaterhesbdari_a.TextBox48.Text <> "" Then
                    st6 = " and sh_atf between '" & Replace(Form_dafaterhesbdari_a.TextBox50.Text, "'", "''") & "' and '" & Replace(Form_dafaterhesbdari_a.TextBox48.Text, "'", "''") & "'"
                Else
                    st6 = ""
                End If

                If Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(0) Then
                    'بدهكار مانده
                    s6 = ""
                ElseIf Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(1) Then
                    s6 = " and mablag_bas = 0"
                ElseIf Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(2) Then
                    s6 = " and mablag_bad   = 0 "
                End If
                'dafare roznameh

                If Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(0) Then
                    s7 = ""
                ElseIf Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(1) Then
                    s7 = " and Expr2 = 0"
                ElseIf Trim(Form_dafaterhesbdari_a.ComboBox30.Text) = Form_dafaterhesbdari_a.ComboBox30.Items.Item(2) Then
                    s7 = " and Expr1   = 0 "
                End If
                'ed dafarr
                Dim my_table As New DataTable
                If Trim(Form_dafaterhesbdari_a.ComboBox29.Text) = Trim(Form_dafaterhesbdari_a.ComboBox29.Items.Item(0)) Then

                    ' Item(6) is mablag_bas and Item(7) is mablag_bad in this select, as in
                    ' setgrid_kol_m.
                    my_table = objDbfunctions.FunQry("select code_s,code,date,sharh,sharh_artical,sabt,mablag_bas,mablag_bad,sh_atf,noe_atf ,code, sabt_gati,code_hasab  from   yaft_sanad_kol  where (salmali ='" & codesalmali & "') and code_hasab='" & Replace(Form_dafaterhesbdari_a.TextBox49.Text, "'", "''") & "'" & s & st1 & st2 & st4 & st5 & s5 & st6 & s6 & " order by code_s,r ", ClsFunction.DataType.DataTable)
                    sum = 0
                    For i = 0 To my_table.Rows.Count - 1
                        sum = Val(my_table.Rows(i).Item(6).ToString) + sum
                        sum_bas = Val(my_table.Rows(i).Item(7).ToString) + sum_bas
                    Next
                Else
                    ' rozname_moin columns: Item(3) is Expr1 and Item(4) is expr2.
                    my_table = objDbfunctions.FunQry("select code_s,date,sharh,Expr1,expr2,code_hasab   from rozname_moin  where (salmali ='" & codesalmali & "') AND code_hasab='" & Replace(Form_dafaterhesbdari_a.TextBox49.Text, "'", "''") & "'" & s & st1 & st2 & s7 & " order by code_s,expr2  ", ClsFunction.DataType.DataTable)

                    sum = 0
                    For i = 0 To my_table.Rows.Count - 1
                        sum = Val(my_table.Rows(i).Item(3).ToString) + sum
                        sum_bas = Val(my_table.Rows(i).Item(4).ToString) + sum_bas
                    Next
                End If
                ' Stored as absolute values; bar and setgird_moin decide which one is subtracted.
                bad1 = Math.Abs(sum)
                bas1 = Math.Abs(sum_bas)
            End If
        Catch ex As Exception
        End Try

    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub
    ''' <summary>
    ''' On first display the form clears the total boxes, sets alternating row shading and, for the
    ''' other tab when dafatr is 1, loads the list before computing totals.
    ''' </summary>
    Private Sub Form_daftarmoin_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.DataGridView1.DataSource = Nothing
        TextBox5.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TextBox10.Text = ""
        TextBox11.Text = ""

        Dim cellStyle6 As New DataGridViewCellStyle()

        cellStyle6.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = cellStyle6
        ' The TabItem2 case does nothing here, because the bar call at the end loads it.
        If Form_dafaterhesbdari_a.TabControl1.SelectedTab.Name = "TabItem2" Then

        ElseIf Form_dafaterhesbdari_a.dafatr = 1 Then
            setgird_moin()
        End If

        ' Sums cell 5 and cell 6 over all rows and writes them to TextBox9, TextBox8 and
        ' TextBox11; bar then rebuilds the grid and overwrites those boxes.
        Dim j, bab, bas, m As Double
        bab = 0 : bas = 0 : m = 0
        If DataGridView1.Rows.Count > 0 Then
            For j = 0 To DataGridView1.Rows.Count - 1
                bab += Val(DataGridView1.Rows(j).Cells(5).Value.ToString)
                bas += Val(DataGridView1.Rows(j).Cells(6).Value.ToString)
                m = bab - bas
            Next
        End If
        TextBox9.Text = bab
        TextBox8.Text = bas
        TextBox11.Text = bab - bas
        ' bar re-runs the query for the current tab and rewrites every total box, including
        ' TextBox14, TextBox13 and TextBox6.
        bar()

    End Sub

    ''' <summary>
    ''' Entering any of these display boxes moves focus to the grid, so their text cannot be edited
    ''' by typing.
    ''' </summary>
    Private Sub TextBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.Enter, TextBox1.Enter, TextBox2.Enter, TextBox3.Enter, TextBox4.Enter, TextBox5.Enter, TextBox8.Enter, TextBox10.Enter, TextBox9.Enter, TextBox11.Enter, TextBox12.Enter, TextBox6.Enter, TextBox13.Enter, TextBox14.Enter

        Me.ActiveControl = DataGridView1
    End Sub
    ''' <summary>
    ''' Reloads the grid for the selected tab, then writes column totals plus opening totals to
    ''' TextBox9 and TextBox8, the opening totals alone to TextBox14 and TextBox13, and their
    ''' differences to TextBox11 and TextBox6.
    ''' </summary>
    Public Sub bar()
        If Form_dafaterhesbdari_a.TabControl1.SelectedTab.Name = "TabItem2" Then
            setgrid_kol()

        Else
            setgird_moin()
        End If

        ' t9 totals column 5 and t8 totals column 6 over the rows just loaded.
        Dim t9, t8 As Double
        Dim j, mm As Double
        t9 = 0 : t8 = 0 : mm = 0
        If DataGridView1.Rows.Count > 0 Then
            For j = 0 To DataGridView1.Rows.Count - 1
                t9 += Val(DataGridView1.Rows(j).Cells(5).Value.ToString)
                t8 += Val(DataGridView1.Rows(j).Cells(6).Value.ToString)
                mm = t9 - t8
            Next
        End If

        ' Which opening total goes with which column depends on the source combo. On TabItem2,
        ' ComboBox9 item 0 adds bad1 to the column 5 total; any other choice swaps them.
        If Form_dafaterhesbdari_a.TabControl1.SelectedTab.Name = "TabItem2" Then
            If Trim(Form_dafaterhesbdari_a.ComboBox9.Text) = Trim(Form_dafaterhesbdari_a.ComboBox9.Items.Item(0)) Then
                TextBox9.Text = t9 + bad1
                TextBox8.Text = t8 + bas1
                TextBox14.Text = bad1
                TextBox13.Text = bas1
            Else
                TextBox9.Text = t9 + bas1
                TextBox8.Text = t8 + bad1
                TextBox14.Text = bas1
                TextBox13.Text = bad1
            End If
        Else

            ' On the other tab the pairing is the reverse of TabItem2: ComboBox29 item 0 adds bas1
            ' to the column 5 total.
            If Trim(Form_dafaterhesbdari_a.ComboBox29.Text) = Trim(Form_dafaterhesbdari_a.ComboBox29.Items.Item(0)) Then
                TextBox9.Text = t9 + bas1
                TextBox8.Text = t8 + bad1
                TextBox14.Text = bas1
                TextBox13.Text = bad1
            Else
                TextBox9.Text = t9 + bad1
                TextBox8.Text = t8 + bas1
                TextBox14.Text = bad1
                TextBox13.Text = bas1
            End If
        End If

        ' The commas added by the TextChanged formatters are removed first because Val stops at
        ' the first comma: Val("1,234") is 1, while Val("1234") is 1234.
        TextBox11.Text = Val(Replace(Trim(TextBox9.Text), ",", "")) - Val(Replace(Trim(TextBox8.Text), ",", ""))
        TextBox6.Text = Val(Replace(Trim(TextBox14.Text), ",", "")) - Val(Replace(Trim(TextBox13.Text), ",", ""))
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        ' Reformats the number with group separators every time the text changes; the commas are
        ' removed before Val so that already formatted text parses again.
        TextBox9.Text = Format(Val(Replace(TextBox9.Text, ",", "")), "###,###,###,###,#.##")
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        TextBox8.Text = Format(Val(Replace(TextBox8.Text, ",", "")), "###,###,###,###,#.##")
    End Sub

    ''' <summary>
    ''' Opens Form_sanada modally for the code_s in the current row's first cell; errors such as
    ''' having no current row are ignored, and nothing happens if that form is already showing.
    ''' </summary>
    Private Sub نمایشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشToolStripMenuItem.Click
        Try
            If Not Form_sanada.Visible Then
                Form_sanada.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)

                Form_sanada.ShowDialog()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        TextBox11.Text = Format(Val(Replace(TextBox11.Text, ",", "")), "###,###,###,###,#.##")
    End Sub

    Private Sub Form_daftarmoin_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    ''' <summary>
    ''' Any header click or double-click calls bar, which re-queries and recomputes the balance
    ''' columns in the query's order.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick, DataGridView1.ColumnHeaderMouseDoubleClick
        bar()
    End Sub


    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        TextBox13.Text = Format(Val(Replace(TextBox13.Text, ",", "")), "###,###,###,###,#.##")
    End Sub


    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        TextBox6.Text = Format(Val(Replace(TextBox6.Text, ",", "")), "###,###,###,###,#.##")
    End Sub


    Private Sub TextBox14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged
        TextBox14.Text = Format(Val(Replace(TextBox14.Text, ",", "")), "###,###,###,###,#.##")
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    ''' <summary>
    ''' Printing is delegated to Form_dafaterhesbdari_a and picks the print routine by the same
    ''' tab-name test that bar uses.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        If Form_dafaterhesbdari_a.TabControl1.SelectedTab.Name = "TabItem2" Then
            Form_dafaterhesbdari_a.print_kol()
        Else
            Form_dafaterhesbdari_a.print_moein()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        bar()

    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F6 in the grid, the display boxes, the navigator or ButtonX1 triggers the same tab-dependent
    ''' print as the toolbar button.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, TextBox1.KeyUp, _
        TextBox3.KeyUp, TextBox4.KeyUp, TextBox5.KeyUp, TextBox8.KeyUp, TextBox10.KeyUp, TextBox9.KeyUp, TextBox11.KeyUp, TextBox12.KeyUp, _
        TextBox6.KeyUp, TextBox13.KeyUp, TextBox14.KeyUp, BindingNavigator1.KeyUp, ButtonX1.KeyUp

        If e.KeyCode = Keys.F6 Then
            If Form_dafaterhesbdari_a.TabControl1.SelectedTab.Name = "TabItem2" Then
                Form_dafaterhesbdari_a.print_kol()
            Else
                Form_dafaterhesbdari_a.print_moein()
            End If
        End If

    End Sub

End Class
