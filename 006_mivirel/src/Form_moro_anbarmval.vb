' Lists warehouse and request documents for the year held in codesalmali, across eight tabs that
' each read a different table or view. Load first redefines the DarkastAnbar and Darkhastkharid
' views that tabs 5 and 6 query. A tab change only resets the grid layout and clears the totals.
' Rows are loaded by data_show, which runs when TextBox5 changes or Button8 is pressed; it binds
' the result to the GridEX and writes the MabKol total and the row count. From the grid, the
' context menu opens a detail dialog for the current row, and ToolStripButton9 copies the visible
' columns into a new Excel workbook.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading

Public Class Form_moro_anbarmval
    ''' <summary>
    ''' The connection string is read from Form_main.TextBox1 when this form instance is created.
    ''' The queries in this class go through objDbfunctions.FunQry instead.
    ''' </summary>
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))
    Dim i As Double
    Dim j As Double
    Dim k As Double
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
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Converts a Persian calendar date in the fixed form yyyy/MM/dd to a Gregorian short date
    ''' string. Failures return the Integer 0, which is implicitly converted to the String "0". This
    ''' covers non-numeric input, any length other than 10 (for example a value written as yyyy/m/d,
    ''' which has length 8), and a month or day the calendar rejects.
    ''' </summary>
    Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        ' Only slashes are stripped before the numeric test. Any other separator or letter makes
        ' IsNumeric false and yields "0".
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            ShamsiToMiladi = 0
        Else
            Try
                If ShamsiDate.Length <> 10 Then
                    ShamsiToMiladi = 0
                Else
                    Dim PrsCldr As New System.Globalization.PersianCalendar
                    ' The year, month and day are cut at fixed offsets 0, 5 and 8, so the
                    ' separators must sit at positions 4 and 7. The substrings are converted
                    ' implicitly to Integer. An out-of-range month or day makes ToDateTime throw,
                    ' and the Catch below turns that into "0".
                    Dim Dt As Date = PrsCldr.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
                    ' ToShortDateString formats with the current thread culture, so the returned
                    ' text depends on the machine's regional settings.
                    ShamsiToMiladi = Dt.ToShortDateString
                End If
            Catch ex As Exception
                ShamsiToMiladi = 0
            End Try
        End If
    End Function
    ''' <summary>
    ''' Chooses one query from SelectedTabIndex and binds its result to the grid. It then totals the
    ''' MabKol column into TextBox2 and the row count into TextBox4. dt starts as an empty
    ''' DataTable, so an index with no branch binds an empty grid and leaves both boxes blank. Every
    ''' query returns the same leading columns (noesabt, code_a, name, code_g, date, sharh, tadad,
    ''' MabKol), which keeps the fixed grid column positions valid across tabs.
    ''' </summary>
    Sub data_show()
        ' This local shadows the field j and starts at 0 on every call, so totals never carry over
        ' between reloads.
        Dim j As Double
        Try
            ' The old binding is dropped first. Any error from the grid while unbinding is
            ' ignored.
            Me.DataGridView1.DataSource = Nothing
        Catch ex As Exception

        End Try
        Dim dt As New DataTable
        If TabControl1.SelectedTabIndex = 0 Then
            ' Tab 0 reads g_anbar rows with noe 'a', grouped per document. sabt = '1' picks the
            ' first of the two fixed labels for noesabt. MabKol is SUM(tadad * mab_v) rounded to 0
            ' decimals. The correlated subqueries fetch the matching Darkhastkharid1 header
            ' through salmaliKh and code_gKh. code_hD is Code1D and Code2D cast to text and
            ' joined, so 12 and 5 give "125". name_hD is looked up in hasab_moein.
            dt = objDbfunctions.FunQry("SELECT        CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END AS noesabt, code_a, name, code_g, date, sharh, SUM(tadad) AS tadad, round( SUM(tadad * mab_v),0) AS MabKol, code_gKh " & _
                              ",(select top(1) ShAndikator from  Darkhastkharid1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as ShAndikator" & _
                              " ,(select top(1) DateAndikator from  Darkhastkharid1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as DateAndikator " & _
                              " ,(select top(1) cast(Code1D as nvarchar(10) ) +cast(Code2D as nvarchar(10) )   from  Darkhastkharid1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as code_hD" & _
                              " ,(SELECT        hasab_moein.name2  FROM            Darkhastkharid1 INNER JOIN   " & _
                              " hasab_moein ON Darkhastkharid1.salmali = hasab_moein.salmali AND Darkhastkharid1.Code1D = hasab_moein.code1 AND Darkhastkharid1.Code2D = hasab_moein.code2 where a.salmaliKh=Darkhastkharid1.salmali  and a.code_gKh=Darkhastkharid1.code_g) as name_hD " & _
                              "  FROM            dbo.g_anbar as a  " & _
                              " where noe='a' and  salmali ='" & codesalmali & "' " & _
                              " GROUP BY salmaliKh,code_gKh,code_a, name, code_g, date, sharh, CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END  " & _
                              " order by code_a,code_g ", ClsFunction.DataType.DataTable)
        End If
        ' Tab 1 reads havale_a with noe 'a'. It renames name_a to name and code_h to code_g so the
        ' columns line up with tab 0. Its lookups go to DarkastAnbar1 rather than Darkhastkharid1.
        If TabControl1.SelectedTabIndex = 1 Then
            dt = objDbfunctions.FunQry("SELECT        CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END AS noesabt, code_a,name_a as name, code_h as code_g, date, sharh,SUM(tadad) AS tadad, " & _
                              " round(SUM(tadad * mab_v),0) AS MabKol , code_gKh " & _
                              ",(select top(1) ShAndikator from  DarkastAnbar1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as ShAndikator" & _
                              " ,(select top(1) DateAndikator from  DarkastAnbar1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as DateAndikator " & _
                              " ,(select top(1) cast(Code1D as nvarchar(10) ) +cast(Code2D as nvarchar(10) )   from  DarkastAnbar1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as code_hD" & _
                              " ,(SELECT        hasab_moein.name2  FROM            DarkastAnbar1 INNER JOIN   " & _
                              " hasab_moein ON DarkastAnbar1.salmali = hasab_moein.salmali AND DarkastAnbar1.Code1D = hasab_moein.code1 AND DarkastAnbar1.Code2D = hasab_moein.code2 where a.salmaliKh=DarkastAnbar1.salmali  and a.code_gKh=DarkastAnbar1.code_g) as name_hD " & _
                              "  FROM            dbo.havale_a as a " & _
                              " where noe='a' and  salmali ='" & codesalmali & "'" & _
                              "   GROUP BY salmaliKh,code_gKh,code_a, name_a, code_h, date, sharh, CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END " & _
                              " order by code_a,code_h  ", ClsFunction.DataType.DataTable)
        End If

        ' Tab 2 is the tab 0 query with noe 'b' instead of 'a'.
        If TabControl1.SelectedTabIndex = 2 Then
            dt = objDbfunctions.FunQry("SELECT        CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END AS noesabt, code_a, name, code_g, date, sharh, SUM(tadad) AS tadad, round( SUM(tadad * mab_v),0) AS MabKol, code_gKh " & _
                              ",(select top(1) ShAndikator from  Darkhastkharid1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as ShAndikator" & _
                              " ,(select top(1) DateAndikator from  Darkhastkharid1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as DateAndikator " & _
                              " ,(select top(1) cast(Code1D as nvarchar(10) ) +cast(Code2D as nvarchar(10) )   from  Darkhastkharid1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as code_hD" & _
                              " ,(SELECT        hasab_moein.name2  FROM            Darkhastkharid1 INNER JOIN   " & _
                              " hasab_moein ON Darkhastkharid1.salmali = hasab_moein.salmali AND Darkhastkharid1.Code1D = hasab_moein.code1 AND Darkhastkharid1.Code2D = hasab_moein.code2 where a.salmaliKh=Darkhastkharid1.salmali  and a.code_gKh=Darkhastkharid1.code_g) as name_hD " & _
                              "  FROM            dbo.g_anbar as a  " & _
                              " where noe='b' and  salmali ='" & codesalmali & "' " & _
                              " GROUP BY salmaliKh,code_gKh,code_a, name, code_g, date, sharh, CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END  " & _
                              " order by code_a,code_g ", ClsFunction.DataType.DataTable)
        End If
        ' Tab 3 is the tab 1 query with noe 'b' instead of 'a'.
        If TabControl1.SelectedTabIndex = 3 Then
            dt = objDbfunctions.FunQry("SELECT        CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END AS noesabt, code_a,name_a as name, code_h as code_g, date, sharh,SUM(tadad) AS tadad, " & _
                              " round(SUM(tadad * mab_v),0) AS MabKol , code_gKh " & _
                              ",(select top(1) ShAndikator from  DarkastAnbar1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as ShAndikator" & _
                              " ,(select top(1) DateAndikator from  DarkastAnbar1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as DateAndikator " & _
                              " ,(select top(1) cast(Code1D as nvarchar(10) ) +cast(Code2D as nvarchar(10) )   from  DarkastAnbar1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as code_hD" & _
                              " ,(SELECT        hasab_moein.name2  FROM            DarkastAnbar1 INNER JOIN   " & _
                              " hasab_moein ON DarkastAnbar1.salmali = hasab_moein.salmali AND DarkastAnbar1.Code1D = hasab_moein.code1 AND DarkastAnbar1.Code2D = hasab_moein.code2 where a.salmaliKh=DarkastAnbar1.salmali  and a.code_gKh=DarkastAnbar1.code_g) as name_hD " & _
                              "  FROM            dbo.havale_a as a " & _
                              " where noe='b' and  salmali ='" & codesalmali & "'" & _
                              "   GROUP BY salmaliKh,code_gKh,code_a, name_a, code_h, date, sharh, CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END " & _
                              " order by code_a,code_h  ", ClsFunction.DataType.DataTable)
        End If
        ' Tab 4 reads DarkastKar with an empty name. Here MabKol is SUM(tadad), so the TextBox2
        ' total on this tab is a quantity. The rounded amount goes to MabKol2, which the tab
        ' change makes visible as column 14.
        If TabControl1.SelectedTabIndex = 4 Then
            dt = objDbfunctions.FunQry("SELECT        CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END AS noesabt, code_a, '' as name, code_g as code_g, date, sharh, SUM(tadad) AS tadad, SUM(tadad) AS MabKol, " & _
                                " round( SUM(tadad*mab_v),0) AS MabKol2   FROM            dbo.DarkastKar  where salmali='" & codesalmali & "' " & _
                                " GROUP BY code_a, code_g, date, sharh, CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END " & _
                                " order by code_g ", ClsFunction.DataType.DataTable)
        End If
        ' Tab 5 reads the DarkastAnbar view that Load redefines. MabKol is again SUM(tadad). The
        ' lookup columns come straight from the view and are part of the GROUP BY, so one document
        ' with different lookup values appears as separate rows.
        If TabControl1.SelectedTabIndex = 5 Then
            dt = objDbfunctions.FunQry("SELECT        CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END AS noesabt, code_a, '' as name, code_g as code_g, date, sharh, SUM(tadad) AS tadad,  SUM(tadad)  AS MabKol" & _
                                ",ShAndikator,DateAndikator,code_hD,name_hD,code_hM,name_hM " & _
                                " FROM            dbo.DarkastAnbar  where salmali='" & codesalmali & "' " & _
                                " GROUP BY code_a, code_g, date, sharh, CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END,ShAndikator,DateAndikator,code_hD,name_hD,code_hM,name_hM " & _
                                " order by code_g ", ClsFunction.DataType.DataTable)

        End If
        ' Tab 6 reads the Darkhastkharid view that Load redefines. Both code_a and name are
        ' returned empty, which is why the context menu passes only cell 3 for this tab.
        If TabControl1.SelectedTabIndex = 6 Then
            dt = objDbfunctions.FunQry("SELECT        CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END AS noesabt, '' as code_a, '' as name, code_g as code_g, date, sharh, SUM(tadad) AS tadad, round(SUM(tadad * mab_v),0) AS MabKol" & _
                                 ",ShAndikator,DateAndikator,code_hD,name_hD,code_hM,name_hM " & _
                                " FROM            dbo.Darkhastkharid  where salmali='" & codesalmali & "' " & _
                               " GROUP BY  code_g, date, sharh, CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END,ShAndikator,DateAndikator,code_hD,name_hD,code_hM,name_hM " & _
                                " order by code_g ", ClsFunction.DataType.DataTable)
        End If
        ' Tab 7 reads SoratjalaseTahvil with no noe filter. It uses the same Darkhastkharid1
        ' lookups as tab 0.
        If TabControl1.SelectedTabIndex = 7 Then
            dt = objDbfunctions.FunQry("SELECT        CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END AS noesabt, code_a, name, code_g, date, sharh, SUM(tadad) AS tadad, round( SUM(tadad * mab_v),0) AS MabKol, code_gKh " & _
                              ",(select top(1) ShAndikator from  Darkhastkharid1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as ShAndikator" & _
                              " ,(select top(1) DateAndikator from  Darkhastkharid1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as DateAndikator " & _
                              " ,(select top(1) cast(Code1D as nvarchar(10) ) +cast(Code2D as nvarchar(10) )   from  Darkhastkharid1 where a.salmaliKh=salmali and  a.salmaliKh=salmali  and a.code_gKh=code_g) as code_hD" & _
                              " ,(SELECT        hasab_moein.name2  FROM            Darkhastkharid1 INNER JOIN   " & _
                              " hasab_moein ON Darkhastkharid1.salmali = hasab_moein.salmali AND Darkhastkharid1.Code1D = hasab_moein.code1 AND Darkhastkharid1.Code2D = hasab_moein.code2 where a.salmaliKh=Darkhastkharid1.salmali  and a.code_gKh=Darkhastkharid1.code_g) as name_hD " & _
                              "  FROM            SoratjalaseTahvil as a   where " & _
                              "  salmali ='" & codesalmali & "' " & _
                              " GROUP BY salmaliKh,code_gKh,code_a, name, code_g, date, sharh, CASE WHEN sabt = '1' THEN N'ثبت شده' ELSE N'ثبت نشده' END  " & _
                              " order by code_a,code_g ", ClsFunction.DataType.DataTable)
        End If
        ' Editing is turned off before binding, so the grid stays read-only for every tab.
        Me.DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.DataGridView1.DataSource = dt
        ' Clearing the sort keys lets the rows appear in the query's ORDER BY rather than in a
        ' sort left over from the previous tab.
        Me.DataGridView1.RootTable.SortKeys.Clear()
        Me.TextBox4.Text = ""
        Me.TextBox2.Text = ""

        ' Val on ToString treats a null MabKol as 0. For example, rows of 1200 and 350 give j =
        ' 1550. Assigning that to TextBox2 fires its TextChanged handler, which shows it as 1,550.
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                j = j + Val(dt.Rows(i)("MabKol").ToString)
            Next
            Me.TextBox2.Text = j
            Me.TextBox4.Text = dt.Rows.Count
        End If


    End Sub
    ''' <summary>
    ''' On close, the grid's filter condition and the first seven filter-row cells are cleared. Any
    ''' exception while doing this is ignored.
    ''' </summary>
    Private Sub Form_moro_anbarmval_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.DataGridView1.RootTable.FilterCondition = Nothing
        Try

            Me.DataGridView1.FilterRow.Cells(0).Value = ""
            Me.DataGridView1.FilterRow.Cells(1).Value = ""
            Me.DataGridView1.FilterRow.Cells(2).Value = ""
            Me.DataGridView1.FilterRow.Cells(3).Value = ""
            Me.DataGridView1.FilterRow.Cells(4).Value = ""
            Me.DataGridView1.FilterRow.Cells(5).Value = ""
            Me.DataGridView1.FilterRow.Cells(6).Value = ""

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' On first display, TabItem1 is selected and the grid and totals are cleared. The column
    ''' layout is set to match the tab 0 branch of the tab-change handler, apart from column 13. No
    ''' rows load until TextBox5 changes or Button8 is pressed.
    ''' </summary>
    Private Sub Form_moro_factor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.TabControl1.SelectedTab = Me.TabItem1
        Try
            Me.DataGridView1.DataSource = Nothing
            Me.TextBox4.Text = ""
            Me.TextBox2.Text = ""
        Catch ex As Exception

        End Try
        Me.DataGridView1.RootTable.Columns(1).Visible = True
        Me.DataGridView1.RootTable.Columns(2).Visible = True
        Me.DataGridView1.RootTable.Columns(5).Width = 370

        Me.DataGridView1.RootTable.Columns(7).Visible = True
        Me.DataGridView1.RootTable.Columns(8).Visible = True
        Me.DataGridView1.RootTable.Columns(9).Visible = True
        Me.DataGridView1.RootTable.Columns(10).Visible = True

        Me.DataGridView1.RootTable.Columns(11).Visible = False
        Me.DataGridView1.RootTable.Columns(12).Visible = False
        Me.ActiveControl = Me.DataGridView1
    End Sub
    ''' <summary>
    ''' Strips the commas, re-reads the number and writes it back with thousands separators. The
    ''' caret is then moved to the end. Setting Text re-raises this event once, but the second pass
    ''' produces the same text ("1,550" stays "1,550"), so it stops there. A zero or empty value
    ''' formats to an empty string.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Me.TextBox2.Text = Format(Val(Replace(Me.TextBox2.Text, ",", "")), "###,###,###,###,###")
        Me.TextBox2.SelectionStart = Len(Me.TextBox2.Text)
    End Sub
    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_bargasht_factor_a.ShowDialog()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_sabt_factora.ShowDialog()
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The numbering dialog opens only while Form_moro_asnad_a.b_hasab is True.
        If Form_moro_asnad_a.b_hasab = True Then
            Form_shomare_gozari_factora.ShowDialog()
        End If

    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' As with Button37, the dialog opens only while Form_moro_asnad_a.b_hasab is True.
        If Form_moro_asnad_a.b_hasab = True Then
            Form_darj_factor_a.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Each change to TextBox5 reruns data_show for the current tab.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        data_show()
    End Sub

    ''' <summary>
    ''' Opens the detail form that belongs to the current tab. Cells 1, 2 and 3 of the current row
    ''' are copied into that form's text boxes before ShowDialog. An empty cell 3 leaves the handler
    ''' early. Any exception, including one from having no current row, is swallowed, so the menu
    ''' then simply does nothing.
    ''' </summary>
    Private Sub نمایشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشToolStripMenuItem.Click
        Try
            If Trim(Me.DataGridView1.CurrentRow.Cells(3).Value) = "" Then Exit Sub
            If TabControl1.SelectedTabIndex = 0 Then
                Form_Gabz_Anbar_riyali1.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
                Form_Gabz_Anbar_riyali1.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(2).Value)
                Form_Gabz_Anbar_riyali1.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(3).Value)
                Form_Gabz_Anbar_riyali1.ShowDialog()
            End If
            If TabControl1.SelectedTabIndex = 1 Then
                Form_Havale_Anbar_riyali.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
                Form_Havale_Anbar_riyali.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(2).Value)
                Form_Havale_Anbar_riyali.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(3).Value)
                Form_Havale_Anbar_riyali.ShowDialog()
            End If
            If TabControl1.SelectedTabIndex = 2 Then
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(2).Value)
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(3).Value)
                Form_Gabz_Anbar_riyali_amvalSanad1.ShowDialog()
            End If
            If TabControl1.SelectedTabIndex = 3 Then
                Form_Havale_Anbar_riyali_amval.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
                Form_Havale_Anbar_riyali_amval.TextBox10.Text = Trim(Me.DataGridView1.CurrentRow.Cells(2).Value)
                Form_Havale_Anbar_riyali_amval.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(3).Value)
                Form_Havale_Anbar_riyali_amval.ShowDialog()
            End If
            If TabControl1.SelectedTabIndex = 4 Then
                Form_DarkhastKar1.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
                Form_DarkhastKar1.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(2).Value)
                Form_DarkhastKar1.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(3).Value)
                Form_DarkhastKar1.ShowDialog()
            End If
            If TabControl1.SelectedTabIndex = 5 Then
                Form_DarkhastAsAnbar.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
                Form_DarkhastAsAnbar.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(2).Value)
                Form_DarkhastAsAnbar.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(3).Value)
                Form_DarkhastAsAnbar.ShowDialog()
            End If
            If TabControl1.SelectedTabIndex = 6 Then
                ' The tab 6 query returns empty code_a and name, so only cell 3 is passed here.
                Form_DarkhastKharid2.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(3).Value)
                Form_DarkhastKharid2.ShowDialog()
            End If
            If TabControl1.SelectedTabIndex = 7 Then
                Form_SoratjalaseTahvil.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
                Form_SoratjalaseTahvil.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(2).Value)
                Form_SoratjalaseTahvil.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(3).Value)
                Form_SoratjalaseTahvil.ShowDialog()
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub جدیدToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub



    ''' <summary>
    ''' Button1 is hidden by the tab-change handler on tabs 4, 5 and 6.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form_control_AnbarAmval.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the grid filters, then reloads. If TextBox5 held text, clearing it fires its
    ''' TextChanged handler and so data_show. The explicit call after that means a box that was
    ''' already empty still gets a reload.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.DataGridView1.RootTable.FilterCondition = Nothing
        Try

            Me.DataGridView1.FilterRow.Cells(0).Value = ""
            Me.DataGridView1.FilterRow.Cells(1).Value = ""
            Me.DataGridView1.FilterRow.Cells(2).Value = ""
            Me.DataGridView1.FilterRow.Cells(3).Value = ""
            Me.DataGridView1.FilterRow.Cells(4).Value = ""
            Me.DataGridView1.FilterRow.Cells(5).Value = ""
            Me.DataGridView1.FilterRow.Cells(6).Value = ""

        Catch ex As Exception

        End Try
        Me.TextBox5.Clear()
        data_show()
    End Sub

    ''' <summary>
    ''' Switching tabs only resets state. The fields j and k, the binding and both totals are
    ''' cleared, column 6 gets its default caption and column 14 is hidden. The branches then set
    ''' which columns show for the new tab. No query runs here. Index 7 has no branch, so it keeps
    ''' the remaining layout of whatever tab was shown before.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        j = 0
        k = 0
        Try
            Me.DataGridView1.DataSource = Nothing
            Me.DataGridView1.RootTable.Columns(14).Visible = False
            Me.TextBox4.Text = ""
            Me.TextBox2.Text = ""

            Me.DataGridView1.RootTable.Columns(6).Caption = "مبلغ"
            If TabControl1.SelectedTabIndex = 0 Then
                Me.DataGridView1.RootTable.Columns(1).Visible = True
                Me.DataGridView1.RootTable.Columns(2).Visible = True
                Me.DataGridView1.RootTable.Columns(5).Width = 370

                Me.DataGridView1.RootTable.Columns(7).Visible = True
                Me.DataGridView1.RootTable.Columns(8).Visible = True
                Me.DataGridView1.RootTable.Columns(9).Visible = True
                Me.DataGridView1.RootTable.Columns(10).Visible = True

                Me.DataGridView1.RootTable.Columns(11).Visible = False
                Me.DataGridView1.RootTable.Columns(12).Visible = False
                Me.DataGridView1.RootTable.Columns(13).Visible = True
            End If

            If TabControl1.SelectedTabIndex = 1 Then
                Me.DataGridView1.RootTable.Columns(1).Visible = True
                Me.DataGridView1.RootTable.Columns(2).Visible = True
                Me.DataGridView1.RootTable.Columns(5).Width = 370

                Me.DataGridView1.RootTable.Columns(7).Visible = True
                Me.DataGridView1.RootTable.Columns(8).Visible = True
                Me.DataGridView1.RootTable.Columns(9).Visible = True
                Me.DataGridView1.RootTable.Columns(10).Visible = True

                Me.DataGridView1.RootTable.Columns(11).Visible = False
                Me.DataGridView1.RootTable.Columns(12).Visible = False
                Me.DataGridView1.RootTable.Columns(13).Visible = True

            End If
            If TabControl1.SelectedTabIndex = 2 Then
                Me.DataGridView1.RootTable.Columns(1).Visible = True
                Me.DataGridView1.RootTable.Columns(2).Visible = True
                Me.DataGridView1.RootTable.Columns(5).Width = 370

                Me.DataGridView1.RootTable.Columns(7).Visible = True
                Me.DataGridView1.RootTable.Columns(8).Visible = True
                Me.DataGridView1.RootTable.Columns(9).Visible = True
                Me.DataGridView1.RootTable.Columns(10).Visible = True

                Me.DataGridView1.RootTable.Columns(11).Visible = False
                Me.DataGridView1.RootTable.Columns(12).Visible = False
                Me.DataGridView1.RootTable.Columns(13).Visible = True

            End If
            If TabControl1.SelectedTabIndex = 3 Then
                Me.DataGridView1.RootTable.Columns(1).Visible = True
                Me.DataGridView1.RootTable.Columns(2).Visible = True
                Me.DataGridView1.RootTable.Columns(5).Width = 370

                Me.DataGridView1.RootTable.Columns(7).Visible = True
                Me.DataGridView1.RootTable.Columns(8).Visible = True
                Me.DataGridView1.RootTable.Columns(9).Visible = True
                Me.DataGridView1.RootTable.Columns(10).Visible = True

                Me.DataGridView1.RootTable.Columns(11).Visible = False
                Me.DataGridView1.RootTable.Columns(12).Visible = False
                Me.DataGridView1.RootTable.Columns(13).Visible = True


            End If
            ' Tab 4 hides columns 1, 2 and 7 to 13, widens column 5 to 490 and changes the column
            ' 6 caption. It shows column 14, which carries MabKol2 for this tab's amount.
            If TabControl1.SelectedTabIndex = 4 Then
                Me.DataGridView1.RootTable.Columns(1).Visible = False
                Me.DataGridView1.RootTable.Columns(2).Visible = False
                Me.DataGridView1.RootTable.Columns(5).Width = 490
                Me.DataGridView1.RootTable.Columns(6).Caption = "تعداد"

                Me.DataGridView1.RootTable.Columns(7).Visible = False
                Me.DataGridView1.RootTable.Columns(8).Visible = False
                Me.DataGridView1.RootTable.Columns(9).Visible = False
                Me.DataGridView1.RootTable.Columns(10).Visible = False
                Me.DataGridView1.RootTable.Columns(11).Visible = False
                Me.DataGridView1.RootTable.Columns(12).Visible = False
                Me.DataGridView1.RootTable.Columns(13).Visible = False
                Me.DataGridView1.RootTable.Columns(14).Visible = True
                Button1.Visible = False

            End If
            ' Tab 5 changes the column 6 caption because its MabKol holds a quantity. It shows
            ' columns 11 and 12 and hides column 13.
            If TabControl1.SelectedTabIndex = 5 Then
                Me.DataGridView1.RootTable.Columns(1).Visible = False
                Me.DataGridView1.RootTable.Columns(2).Visible = False
                Me.DataGridView1.RootTable.Columns(5).Width = 370
                Me.DataGridView1.RootTable.Columns(6).Caption = "تعداد"
                Me.DataGridView1.RootTable.Columns(7).Visible = True
                Me.DataGridView1.RootTable.Columns(8).Visible = True
                Me.DataGridView1.RootTable.Columns(9).Visible = True
                Me.DataGridView1.RootTable.Columns(10).Visible = True
                Me.DataGridView1.RootTable.Columns(11).Visible = True
                Me.DataGridView1.RootTable.Columns(12).Visible = True
                Me.DataGridView1.RootTable.Columns(13).Visible = False
                Button1.Visible = False
            End If
            ' Tab 6 uses the same visibility as tab 5 but keeps the default column 6 caption,
            ' because its MabKol is an amount.
            If TabControl1.SelectedTabIndex = 6 Then
                Me.DataGridView1.RootTable.Columns(1).Visible = False
                Me.DataGridView1.RootTable.Columns(2).Visible = False
                Me.DataGridView1.RootTable.Columns(5).Width = 370
                Me.DataGridView1.RootTable.Columns(7).Visible = True
                Me.DataGridView1.RootTable.Columns(8).Visible = True
                Me.DataGridView1.RootTable.Columns(9).Visible = True
                Me.DataGridView1.RootTable.Columns(10).Visible = True
                Me.DataGridView1.RootTable.Columns(11).Visible = True
                Me.DataGridView1.RootTable.Columns(12).Visible = True
                Me.DataGridView1.RootTable.Columns(13).Visible = False
                Button1.Visible = False

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns focus to the grid when one of the first four tab items is clicked.
    ''' </summary>
    Private Sub TabItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem1.Click, TabItem4.Click, TabItem3.Click, TabItem2.Click
        Me.ActiveControl = Me.DataGridView1
    End Sub

    Private Sub Form_moro_factora_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each time the form loads, ALTER VIEW redefines DarkastAnbar and Darkhastkharid. This
    ''' guarantees that tabs 5 and 6 find the columns they select, such as code_hD, name_hD, code_hM
    ''' and name_hM.
    ''' </summary>
    Private Sub Form_moro_anbarmval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The DarkastAnbar view joins each DarkastAnbar1 header to its DarkastAnbar2 lines, to
        ' kala for the item name and unit, and to anbar for the name. It joins hasab_moein three
        ' times, all on salmali: Code1M/Code2M for code_hM/name_hM, Code1D/Code2D for
        ' code_hD/name_hD, and code_kf/code_mf for name_f and code_h. The GROUP BY lists every
        ' output column, so identical rows collapse into one.
        objDbfunctions.FunQry("Alter VIEW [dbo].[DarkastAnbar] AS SELECT        DarkastAnbar1.salmali, DarkastAnbar1.code_a, anbar.name, DarkastAnbar1.code_g, DarkastAnbar1.date, DarkastAnbar2.r, DarkastAnbar2.code_k, DarkastAnbar2.code_g_k, " & _
                        "  DarkastAnbar2.code_m_k, kala.name2, DarkastAnbar2.tadad, DarkastAnbar1.sabt, kala.vahad, DarkastAnbar1.falag, 0 AS takhphiph_r, 0 AS takhphiph_k, DarkastAnbar1.code_kf,  " & _
                        " DarkastAnbar1.code_mf, hasab_moein_2.name2 AS name_f, hasab_moein_2.code_h, DarkastAnbar1.sharh, DarkastAnbar2.tozihat, DarkastAnbar1.Code1D, DarkastAnbar1.Code2D,   " & _
                        " DarkastAnbar1.ShAndikator, DarkastAnbar1.DateAndikator, DarkastAnbar1.Code1M, DarkastAnbar1.Code2M, hasab_moein_1.code_h AS code_hD, hasab_moein_1.name2 AS name_hD,   " & _
                        " hasab_moein.code_h AS code_hM, hasab_moein.name2 AS name_hM" & _
                        " FROM            hasab_moein RIGHT OUTER JOIN   " & _
                        " DarkastAnbar1 ON hasab_moein.code1 = DarkastAnbar1.Code1M AND hasab_moein.code2 = DarkastAnbar1.Code2M AND     " & _
                        " hasab_moein.salmali = DarkastAnbar1.salmali LEFT OUTER JOIN   " & _
                        " hasab_moein AS hasab_moein_1 ON DarkastAnbar1.Code1D = hasab_moein_1.code1 AND DarkastAnbar1.Code2D = hasab_moein_1.code2 AND   " & _
                        " DarkastAnbar1.salmali = hasab_moein_1.salmali LEFT OUTER JOIN" & _
                        "  hasab_moein AS hasab_moein_2 ON DarkastAnbar1.salmali = hasab_moein_2.salmali AND DarkastAnbar1.code_kf = hasab_moein_2.code1 AND   " & _
                        " DarkastAnbar1.code_mf = hasab_moein_2.code2 LEFT OUTER JOIN   " & _
                        " kala RIGHT OUTER JOIN " & _
                        " DarkastAnbar2 ON kala.code1 = DarkastAnbar2.code_g_k AND kala.code2 = DarkastAnbar2.code_m_k AND kala.salmali = DarkastAnbar2.salmali LEFT OUTER JOIN  " & _
                        " anbar ON DarkastAnbar2.code_a = anbar.code AND DarkastAnbar2.salmali = anbar.salmali ON DarkastAnbar1.salmali = DarkastAnbar2.salmali AND   " & _
                        " DarkastAnbar1.code_a = DarkastAnbar2.code_a AND DarkastAnbar1.code_g = DarkastAnbar2.code_g GROUP BY DarkastAnbar1.salmali, DarkastAnbar1.code_a, anbar.name, DarkastAnbar1.code_g, DarkastAnbar1.date, DarkastAnbar2.r, DarkastAnbar2.code_k, DarkastAnbar2.code_g_k,   " & _
                        " DarkastAnbar2.code_m_k, kala.name2, DarkastAnbar2.tadad, DarkastAnbar1.sabt, kala.vahad, DarkastAnbar1.falag, DarkastAnbar1.code_kf, DarkastAnbar1.code_mf,   " & _
                        " hasab_moein_2.name2, hasab_moein_2.code_h, DarkastAnbar1.sharh, DarkastAnbar2.tozihat, DarkastAnbar1.Code1D, DarkastAnbar1.Code2D, DarkastAnbar1.ShAndikator, " & _
                        " DarkastAnbar1.DateAndikator, DarkastAnbar1.Code1M, DarkastAnbar1.Code2M, hasab_moein_1.code_h, hasab_moein_1.name2, hasab_moein.code_h, hasab_moein.name2", ClsFunction.DataType.DataTable)

        ' The Darkhastkharid view left-joins the header to its lines, so a header with no lines
        ' still appears with null line values. mab_k is mab_v * tadad per line. hasab_moein is
        ' joined once on the D codes and once on the M codes to give the code_hD/name_hD and
        ' code_hM/name_hM pairs.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[Darkhastkharid] AS SELECT     " & _
                              " Darkhastkharid1.salmali, dbo.Darkhastkharid1.code_g, dbo.Darkhastkharid1.date, dbo.Darkhastkharid2.r, dbo.Darkhastkharid2.code_k, dbo.Darkhastkharid2.code_g_k, dbo.Darkhastkharid2.code_m_k,  " & _
                              " kala.name2, dbo.Darkhastkharid2.tadad, dbo.Darkhastkharid2.mab_v, dbo.Darkhastkharid1.sabt, dbo.kala.vahad, dbo.Darkhastkharid1.falag,  " & _
     " Darkhastkharid2.mab_v * dbo.Darkhastkharid2.tadad AS mab_k, dbo.Darkhastkharid1.Sharh, dbo.Darkhastkharid2.Moshakhasat, dbo.Darkhastkharid2.Tozihat, dbo.Darkhastkharid1.Code1D,  " & _
     " Darkhastkharid1.Code2D, dbo.Darkhastkharid1.Code1M, dbo.Darkhastkharid1.Code2M, dbo.Darkhastkharid1.ShAndikator, dbo.Darkhastkharid1.DateAndikator, dbo.hasab_moein.code_h AS code_hD, " & _
      " hasab_moein.name2 AS name_hD, hasab_moein_1.code_h AS code_hM, hasab_moein_1.name2 AS name_hM" & _
" FROM          Darkhastkharid1 LEFT OUTER JOIN " & _
" hasab_moein ON dbo.Darkhastkharid1.Code1D = dbo.hasab_moein.code1 AND dbo.Darkhastkharid1.Code2D = dbo.hasab_moein.code2 AND " & _
" Darkhastkharid1.salmali = dbo.hasab_moein.salmali LEFT OUTER JOIN " & _
" hasab_moein AS hasab_moein_1 ON dbo.Darkhastkharid1.Code1M = hasab_moein_1.code1 AND dbo.Darkhastkharid1.Code2M = hasab_moein_1.code2 AND  " & _
" Darkhastkharid1.salmali = hasab_moein_1.salmali LEFT OUTER JOIN  " & _
" Darkhastkharid2 ON dbo.Darkhastkharid1.salmali = dbo.Darkhastkharid2.salmali AND dbo.Darkhastkharid1.code_g = dbo.Darkhastkharid2.code_g LEFT OUTER JOIN " & _
" kala ON dbo.Darkhastkharid2.code_g_k = dbo.kala.code1 AND dbo.Darkhastkharid2.code_m_k = dbo.kala.code2 AND dbo.Darkhastkharid2.salmali = dbo.kala.salmali", ClsFunction.DataType.DataTable)

    End Sub

    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click

    End Sub

    ''' <summary>
    ''' Copies the grid into a new Excel workbook. Only columns that are visible and have a caption
    ''' are included. Row 1 gets the captions and data starts at row 2. The running index k packs
    ''' the chosen columns side by side: if grid column 1 is hidden, grid columns 0, 2 and 3 land in
    ''' Excel columns 1, 2 and 3. The header loop and the data loop apply the same test, so headers
    ''' and data stay aligned.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        If DataGridView1.RowCount < 1 Then Exit Sub

        ' The current culture is saved here so the Finally block can put it back.
        Dim ci As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            ' Excel COM calls are made under en-US because Excel Interop can reject calls made
            ' under some other thread cultures. The original culture is restored when the
            ' export ends.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            ' A new Excel instance is started. With UserControl set to True, Excel stays open
            ' under the user's control after the export.
            Dim exc As New Microsoft.Office.Interop.Excel.ApplicationClass
            exc.UserControl = True
            exc.Workbooks.Add()
            Dim excellSheet As Object = exc.Sheets(1)
            Dim k As Integer = 1
            For i As Integer = 1 To Me.DataGridView1.RootTable.Columns.Count
                If Me.DataGridView1.RootTable.Columns.Item(i - 1).Visible = True And Me.DataGridView1.RootTable.Columns.Item(i - 1).Caption <> "" Then

                    excellSheet.cells(1, k) = Me.DataGridView1.RootTable.Columns.Item(i - 1).Caption
                    k += 1
                End If
            Next i


            k = 1
            For l As Integer = 0 To Me.DataGridView1.RootTable.Columns.Count - 1
                If Me.DataGridView1.RootTable.Columns.Item(l).Caption <> "" And Me.DataGridView1.RootTable.Columns.Item(l).Visible = True Then
                    ' Grid row j - 2 fills sheet row j, because grid rows count from 0 and sheet
                    ' row 1 holds the captions. Each value is written through a separate COM call.
                    For j As Integer = 2 To Me.DataGridView1.RowCount + 1
                        excellSheet.cells(j, k) = Me.DataGridView1.GetRow(j - 2).Cells(l).Value
                    Next j
                    k += 1
                End If


            Next l
            excellSheet = Nothing


            ' Excel is made visible only after every cell has been written.
            exc.Visible = True
        Catch ex As Exception
            ' Any failure is shown to the user as a message, and the culture is still restored in
            ' Finally.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            Thread.CurrentThread.CurrentCulture = ci
        End Try
    End Sub



End Class
