' Lists the rows of sanad1 for the current codesalmali in DataGridView1 and totals their bad and
' bas amounts into text boxes. It also drives the actions around that list: filtering, printing,
' deleting, and opening related dialogs. When the form is shown, bar runs data_show, an unfiltered
' query that sums sanad2 lines per code_s, and resets the controls on Form_filter_asnad_a. When
' TextBox5 holds "9", data_show1 runs instead; it builds a filtered query from that filter form
' and reads the bad, bas and ekhtlaf values stored in sanad1. Those stored values are refreshed
' only by the write-back loops in filter and ButtonX2/5/6, and by set_taraz, so the filtered view
' reflects the sums from the last write-back. The s1–s8 fields are shared scratch space:
' data_show1 fills them with SQL conditions, and print refills them with Crystal Reports formula
' fragments.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Globalization
Imports Microsoft.Office.Interop

Public Class Form_moro_asnad_a
    ''' <summary>
    ''' Filled by b_hasab with the yaft_sanad_kol rows whose noe is '1' or '2' for the current
    ''' codesalmali. It is Public, so the rows remain readable after b_hasab returns.
    ''' </summary>
    Public dtab As DataTable
    Private l, p As Integer
    Private s10 As String

    ''' <summary>
    ''' Built when the form instance is constructed, from the trimmed text of Form_main.TextBox1, so
    ''' that form must already hold the connection string at that moment. The queries and updates
    ''' below run on Form_voroda.con instead.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection(Trim(Form_main.TextBox1.Text))

    ''' <summary>
    ''' Condition fragments appended to the query or report formula. data_show1 and print assign
    ''' different meanings to the same slots, so each slot's content depends on which of the two ran
    ''' last.
    ''' </summary>
    Private s1, s2, s3, s4, s5, s6, s7, s8, s9 As String
    ''' <summary>
    ''' Unbinds the grid, then resets the four total boxes to white and empty before bar reloads the
    ''' data. Clearing TextBox1–3 fires their formatting handlers, which leave them empty because
    ''' Val("") is 0.
    ''' </summary>
    Private Sub Form_moro_asnad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DataGridView1.DataSource = Nothing
        TextBox1.BackColor = Color.White
        TextBox2.BackColor = Color.White

        TextBox3.BackColor = Color.White
        TextBox4.BackColor = Color.White


        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()

        bar()
    End Sub
    ''' <summary>
    ''' Converts a Persian "yyyy/mm/dd" string into a Gregorian short date string in the current
    ''' culture's format. It returns "0" for text that is not numeric once slashes are removed, for
    ''' any length other than 10, and for any out-of-range date. For example, "1399/01/01" becomes
    ''' the short form of 20 March 2020. Callers pass the result to IsDate, so "0" switches the date
    ''' condition off.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        If IsNumeric(ShamsiDate.Replace("/", "")) = False Then
            ShamsiToMiladi = 0
        Else
            Try
                ' Exactly 10 characters means the month and day must be zero-padded: "1399/1/5"
                ' has length 8 and yields "0". The characters at positions 4 and 7 are not
                ' checked.
                If ShamsiDate.Length <> 10 Then
                    ShamsiToMiladi = 0
                Else
                    Dim objPDate As New System.Globalization.PersianCalendar
                    ' The substrings are converted implicitly to integers for
                    ' PersianCalendar.ToDateTime. A month above 12 or a day beyond the month's
                    ' length throws, and the Catch below turns that into "0".
                    Dim objMDate As DateTime = objPDate.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
                    Return (objMDate.ToShortDateString)
                End If
            Catch ex As Exception
                ShamsiToMiladi = 0
            End Try
        End If
    End Function
    ''' <summary>
    ''' Loads the filtered list. Every condition is read from Form_filter_asnad_a, and rows come
    ''' only from sanad1, so the bad and bas columns show whatever was last written there. Expr1 is
    ''' the literal '0', so column 8 shows 0 for every row, unlike data_show.
    ''' </summary>
    Private Sub data_show1()

        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""
        s8 = ""

        s9 = ""


        ' A range is applied only when both bounds are nonzero after the commas are removed. For
        ' example, "1,000" and "5,000" produce "and( bad between 1000 and 5000)". A bound of 0 or
        ' non-numeric text (Val gives 0) drops the whole range.
        If Val(Replace(Form_filter_asnad_a.TextBox5.Text, ",", "")) <> 0 And Val(Replace(Form_filter_asnad_a.TextBox4.Text, ",", "")) <> 0 Then
            s1 = "  and(  bad between " & Val(Replace(Form_filter_asnad_a.TextBox5.Text, ",", "")) & " and " & Val(Replace(Form_filter_asnad_a.TextBox4.Text, ",", "")) & ")   "
        Else
            s1 = ""
        End If


        ' Same both-bounds-nonzero rule as above, applied to the bas column using TextBox6 and
        ' TextBox2.
        If Val(Replace(Form_filter_asnad_a.TextBox6.Text, ",", "")) <> 0 And Val(Replace(Form_filter_asnad_a.TextBox2.Text, ",", "")) <> 0 Then
            s2 = "   and  ( (bas) between " & Val(Replace(Form_filter_asnad_a.TextBox6.Text, ",", "")) & " and " & Val(Replace(Form_filter_asnad_a.TextBox2.Text, ",", "")) & ") "
        Else
            s2 = ""
        End If


        ' Same rule for ekhtlaf using TextBox8 and TextBox7. Because a bound of 0 disables the
        ' range, a range starting at zero cannot be expressed here; the ComboBox3 choice below
        ' covers ekhtlaf = 0.
        If Val(Replace(Form_filter_asnad_a.TextBox8.Text, ",", "")) <> 0 And Val(Replace(Form_filter_asnad_a.TextBox7.Text, ",", "")) <> 0 Then
            s3 = "  AND  ( ( ekhtlaf)  between " & Val(Replace(Form_filter_asnad_a.TextBox8.Text, ",", "")) & " and " & Val(Replace(Form_filter_asnad_a.TextBox7.Text, ",", "")) & "  ) "
        Else
            s3 = ""
        End If


        ' Only the two exact labels add a condition. Any other text, including the "هردو" that bar
        ' sets, leaves ekhtlaf unrestricted.
        If Trim(Form_filter_asnad_a.ComboBox3.Text) = "تراز" Then
            s4 = " and ekhtlaf= 0 "
        ElseIf Trim(Form_filter_asnad_a.ComboBox3.Text) = "ناتراز" Then
            s4 = " and ekhtlaf <> 0  "
        Else
            s4 = ""
        End If


        ' The text goes in as the @sharh parameter, which is wrapped in % on both sides once the
        ' command exists. Only the presence of non-blank text is decided here.
        If Trim(Form_filter_asnad_a.TextBox1.Text) <> "" Then
            s5 = " and sharh like @sharh"
        Else
            s5 = ""
        End If

        ' Both code bounds must be non-blank. Each is passed through Val, so non-numeric text
        ' becomes 0 inside the quotes. After bar, both boxes hold the minimum and maximum code_s,
        ' so this range is normally active.
        If Trim(Form_filter_asnad_a.TextBox16.Text) <> "" And Trim(Form_filter_asnad_a.TextBox15.Text) <> "" Then
            s6 = " and code_s between '" & Val(Form_filter_asnad_a.TextBox16.Text) & "' and '" & Val(Form_filter_asnad_a.TextBox15.Text) & "'"
        Else
            s6 = ""
        End If


        ' The date range applies only when both boxes parse as valid Persian dates. The parameters
        ' added later carry the original trimmed Persian text, not ShamsiToMiladi's Gregorian
        ' result.
        If IsDate(ShamsiToMiladi(Form_filter_asnad_a.TextBox17.Text)) And IsDate(ShamsiToMiladi(Form_filter_asnad_a.TextBox3.Text)) Then
            s7 = " and date between @date_az and @date_ta"
        Else
            s7 = ""
        End If


        ' Maps the three ComboBox2 labels onto sabt/sabt_gati combinations. Any other text, such
        ' as the "همه" that bar sets, adds no condition.
        If Trim(Form_filter_asnad_a.ComboBox2.Text) = "پیش نویس" Then
            s8 = " and sabt <> 'true' and sabt_gati <> 'true' "
        ElseIf Trim(Form_filter_asnad_a.ComboBox2.Text) = "موقت" Then
            s8 = " and sabt = 'true' and sabt_gati <> 'true' "
        ElseIf Trim(Form_filter_asnad_a.ComboBox2.Text) = "قطعی" Then
            s8 = " and sabt = 'true' and sabt_gati = 'true' "
        Else
            s8 = ""
        End If
        Dim DataGridViewCellStyle5 As New DataGridViewCellStyle
        DataGridViewCellStyle5.Alignment = DataGridViewContentAlignment.BottomRight
        ' Gives alternating rows a WhiteSmoke background.
        Dim DataGridViewCellStyle1 As New DataGridViewCellStyle
        DataGridViewCellStyle1.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        ' Unbinds the previous view before the new result is bound.
        DataGridView1.DataSource = Nothing
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        ' Fill opens and closes Form_voroda.con itself when the connection is closed; it is left
        ' as is when already open.
        da.SelectCommand.Connection = Form_voroda.con
        ' codesalmali is embedded in quotes, and s1–s8 are appended in order; each fragment starts
        ' with "and", so any subset joins correctly after the salmali condition.
        da.SelectCommand.CommandText = " SELECT code_s, date, sabt, sabt_gati, sharh, bad AS Expr2," _
                                     & "bas AS Expr3, taraz, '0' AS Expr1, salmali FROM  sanad1 where   salmali='" & codesalmali & "'" _
                                     & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & " order by code_s "
        If s5 <> "" Then da.SelectCommand.Parameters.AddWithValue("@sharh", "%" & Form_filter_asnad_a.TextBox1.Text & "%")
        If s7 <> "" Then da.SelectCommand.Parameters.AddWithValue("@date_az", Trim(Form_filter_asnad_a.TextBox17.Text))
        If s7 <> "" Then da.SelectCommand.Parameters.AddWithValue("@date_ta", Trim(Form_filter_asnad_a.TextBox3.Text))
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "anbar")

        ' The designer's columns are kept. Only some are bound by DataPropertyName; the status,
        ' difference, balance and count columns are filled by the loop below.
        DataGridView1.AutoGenerateColumns = False

        ' The view is sorted on code_s, matching ORDER BY, so grid row i lines up with table row
        ' i. The loop below indexes both with the same i and depends on this.
        Dim dv As New DataView(ds.Tables("anbar"))
        dv.Sort = "code_s"
        DataGridView1.DataSource = dv
        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date"

        DataGridView1.Columns(3).DataPropertyName = "sharh"
        DataGridView1.Columns(4).DataPropertyName = "Expr2"
        DataGridView1.Columns(5).DataPropertyName = "Expr3"
        Dim i As Double
        Dim bad As Double = 0
        Dim bas As Double = 0
        For i = 0 To ds.Tables("anbar").Rows.Count - 1


            ' Column 2 gets a status label: sabt_gati true gives "قطعی", sabt true with sabt_gati
            ' false gives "موقت", and both false gives "پیش نویس". sabt false with sabt_gati true
            ' also gets the first label.
            If (ds.Tables("anbar").Rows(i).Item(3) = True) Then
                DataGridView1.Rows(i).Cells(2).Value = "قطعی"
            End If

            If (ds.Tables("anbar").Rows(i).Item(2) = True And ds.Tables("anbar").Rows(i).Item(3) = False) Then
                DataGridView1.Rows(i).Cells(2).Value = "موقت"
            End If
            If (ds.Tables("anbar").Rows(i).Item(2) = False And ds.Tables("anbar").Rows(i).Item(3) = False) Then
                DataGridView1.Rows(i).Cells(2).Value = "پیش نویس"
            End If


            ' Cells 4 and 5 take Expr2 (bad) and Expr3 (bas). Cell 6 is bas minus bad: Expr2 =
            ' 1500 and Expr3 = 1200 give -300, so cell 7 becomes False.
            DataGridView1.Rows(i).Cells(4).Value = ds.Tables("anbar").Rows(i).Item(5)
            DataGridView1.Rows(i).Cells(5).Value = ds.Tables("anbar").Rows(i).Item(6)
            DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar").Rows(i).Item(6).ToString) - Val(ds.Tables("anbar").Rows(i).Item(5).ToString)
            ' Cell 7 is True only when the difference is exactly zero.
            If Val(DataGridView1.Rows(i).Cells(6).Value.ToString) = 0 Then
                DataGridView1.Rows(i).Cells(7).Value = True
            Else
                DataGridView1.Rows(i).Cells(7).Value = False
            End If
            DataGridView1.Rows(i).Cells(8).Value = ds.Tables("anbar").Rows(i).Item(8)

            ' Running totals are read back from the grid cells, not from the table, so they match
            ' what is displayed.
            bad = bad + Val(DataGridView1.Rows(i).Cells(4).Value)
            bas = bas + Val(DataGridView1.Rows(i).Cells(5).Value)




        Next

        ' Record count as shown by the grid.
        TextBox4.Text = DataGridView1.Rows.Count




        ' Assigning a number fires the TextChanged formatter. The "###,###" pattern turns 2500000
        ' into "2,500,000", while a total of zero shows as an empty box.
        TextBox1.Text = bad
        TextBox3.Text = bas
        TextBox2.Text = bas - bad

        ds = Nothing
        ' CurrentRow is Nothing when the grid is empty; the resulting exception is swallowed so no
        ' row appears preselected.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the unfiltered list by computing totals live from sanad2 instead of the stored sanad1
    ''' columns. Because this is an INNER JOIN, a sanad1 row with no sanad2 lines does not appear at
    ''' all.
    ''' </summary>
    Private Sub data_show()

        Dim DataGridViewCellStyle5 As New DataGridViewCellStyle
        DataGridViewCellStyle5.Alignment = DataGridViewContentAlignment.BottomRight
        Dim DataGridViewCellStyle1 As New DataGridViewCellStyle
        DataGridViewCellStyle1.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1


        DataGridView1.DataSource = Nothing
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con

        ' Groups on every non-aggregated sanad1 column. Expr2 and Expr3 are the summed mablag_bad
        ' and mablag_bas, and Expr1 is the count of sanad2 lines for that code_s.
        da.SelectCommand.CommandText = " SELECT sanad1.code_s, sanad1.date, sanad1.sabt, sanad1.sabt_gati, sanad1.sharh, SUM(sanad2.mablag_bad) AS Expr2," _
                                      & "SUM(sanad2.mablag_bas) AS Expr3, sanad1.taraz, COUNT(sanad2.r) AS Expr1, sanad1.salmali FROM sanad1 INNER JOIN dbo.sanad2 ON" _
                                      & " dbo.sanad1.salmali = dbo.sanad2.salmali and   sanad1.salmali='" & codesalmali & "' AND sanad1.code_s = sanad2.code_s" _
                                      & " GROUP BY  sanad1.code_s, sanad1.date, sanad1.sabt, sanad1.sabt_gati, sanad1.taraz, sanad1.sharh, sanad1.salmali  " _
                                      & " order by sanad1.code_s "
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "anbar")

        DataGridView1.AutoGenerateColumns = False

        Dim dv As New DataView(ds.Tables("anbar"))
        dv.Sort = "code_s"
        DataGridView1.DataSource = dv
        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date"

        ' Columns 4 and 5 are not bound here; the loop writes them directly from Expr2 and Expr3.
        DataGridView1.Columns(3).DataPropertyName = "sharh"
        Dim i As Double
        Dim bad As Double = 0
        Dim bas As Double = 0
        ' Same status, difference, balance and totals logic as data_show1. Here cell 8 receives
        ' the real line count instead of the constant 0.
        For i = 0 To ds.Tables("anbar").Rows.Count - 1

            If (ds.Tables("anbar").Rows(i).Item(3) = True) Then
                DataGridView1.Rows(i).Cells(2).Value = "قطعی"
            End If

            If (ds.Tables("anbar").Rows(i).Item(2) = True And ds.Tables("anbar").Rows(i).Item(3) = False) Then
                DataGridView1.Rows(i).Cells(2).Value = "موقت"
            End If
            If (ds.Tables("anbar").Rows(i).Item(2) = False And ds.Tables("anbar").Rows(i).Item(3) = False) Then
                DataGridView1.Rows(i).Cells(2).Value = "پیش نویس"
            End If


            DataGridView1.Rows(i).Cells(4).Value = ds.Tables("anbar").Rows(i).Item(5)
            DataGridView1.Rows(i).Cells(5).Value = ds.Tables("anbar").Rows(i).Item(6)
            DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar").Rows(i).Item(6).ToString) - Val(ds.Tables("anbar").Rows(i).Item(5).ToString)
            If Val(DataGridView1.Rows(i).Cells(6).Value.ToString) = 0 Then
                DataGridView1.Rows(i).Cells(7).Value = True
            Else
                DataGridView1.Rows(i).Cells(7).Value = False
            End If
            DataGridView1.Rows(i).Cells(8).Value = ds.Tables("anbar").Rows(i).Item(8)

            bad = bad + Val(DataGridView1.Rows(i).Cells(4).Value)
            bas = bas + Val(DataGridView1.Rows(i).Cells(5).Value)




        Next

        TextBox4.Text = DataGridView1.Rows.Count


        TextBox1.Text = bad
        TextBox3.Text = bas
        TextBox2.Text = bas - bad

        ds = Nothing
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        Me.Close()
    End Sub
    ''' <summary>
    ''' Recomputes the difference from sanad2 for every code_s and stores it in sanad1. For example,
    ''' a code_s whose lines sum to bas 500 and bad 500 gets ekhtlaf 0 and taraz True. A sanad1 row
    ''' with no sanad2 lines is not updated.
    ''' </summary>
    Public Sub set_taraz()

        Dim dt As New DataTable

        ' Column 1 of the result is the unnamed expression sum(mablag_bas) minus sum(mablag_bad);
        ' it is read by position below.
        dt = objDbfunctions.FunQry("SELECT code_s,sum(mablag_bas)-sum(mablag_bad) from  sanad2 where salmali='" & codesalmali & "' group by code_s order by code_s ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' One UPDATE per code_s. ExecuteNonQuery does not open the connection, so
                ' Form_voroda.con must already be open when this runs.
                Dim cmd As New SqlCommand

                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update sanad1 set taraz=@taraz,ekhtlaf=@ekhtlaf where code_s=" & Val(dt.Rows(i).Item(0).ToString) & " and salmali='" & codesalmali & "'"

                cmd.CommandType = CommandType.Text
                If Val(dt.Rows(i).Item(1).ToString) = 0 Then
                    cmd.Parameters.AddWithValue("@taraz", True)
                Else
                    cmd.Parameters.AddWithValue("@taraz", False)
                End If

                cmd.Parameters.AddWithValue("@ekhtlaf", Val(dt.Rows(i).Item(1).ToString))

                cmd.ExecuteNonQuery()

            Next

        End If
    End Sub


    ''' <summary>
    ''' Returns True when no yaft_sanad_kol row with noe '1' or '2' exists for the current
    ''' codesalmali. Otherwise it shows the error message and returns False. ButtonX7 uses this
    ''' function; ToolStripButton4, ButtonX3, ButtonX5 and ButtonX6 repeat the same query inline.
    ''' </summary>
    Public Function b_hasab() As Boolean
        dtab = objDbfunctions.FunQry("select  * from  yaft_sanad_kol where  (noe='1' or noe='2')  AND salmali='" & codesalmali & "' order by r", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            b_hasab = True
        Else
            b_hasab = False
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Function

    ''' <summary>
    ''' Removes commas, takes the numeric value, and reformats it with thousands separators:
    ''' "1234567" becomes "1,234,567", and a fraction is rounded by the pattern. The caret is moved
    ''' to the end so typing continues after the last digit.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = Format(Val(Replace(TextBox1.Text, ",", "")), "###,###,###,###,###")
        TextBox1.SelectionStart = Len(TextBox1.Text)
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox3.Text = Format(Val(Replace(TextBox3.Text, ",", "")), "###,###,###,###,###")
        TextBox3.SelectionStart = Len(TextBox3.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, ",", "")), "###,###,###,###,###")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    ''' <summary>
    ''' Entering a cell in column 0 selects the whole row. The exception raised when there is no
    ''' current cell or row is swallowed.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 0 Then DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns a status code for del by checking rows ticked in column 9. The codes are: 0 nothing
    ''' ticked, 1 all ticked rows deletable, 2 falag is "1", 3 sabt is true, 4 sanad2 has nonzero
    ''' sh_atf. Clearing CurrentCell first ends any edit in progress, so a checkbox just ticked is
    ''' committed before its Value is read.
    ''' </summary>
    Private Function shariyed() As Integer
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try

        Dim x As Integer
        x = 0
        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells(9).Value = True Then
                Dim da As New SqlDataAdapter
                Dim ds As New DataSet

                da.SelectCommand = New SqlCommand
                da.SelectCommand.Connection = Form_voroda.con
                ' Looks for sanad2 lines of this code_s that have a nonzero, non-null sh_atf; any
                ' such line blocks deletion with code 4.
                da.SelectCommand.CommandText = " SELECT  sh_atf from sanad2 where code_s=" & Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) & " and  salmali='" & codesalmali & "' and sh_atf <> 0 and sh_atf is not  null"
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "anbar")
                da.SelectCommand.CommandText = " SELECT  sabt,falag  from sanad1 where code_s=" & Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) & " and  salmali='" & codesalmali & "' "
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sabt")
                ' The checks run in a fixed order: sabt first (code 3), then falag (code 2), then
                ' the sh_atf lines (code 4). The first blocking row ends the loop.
                If ds.Tables("sabt").Rows(0).Item(0) = False Then
                    If Trim(ds.Tables("sabt").Rows(0).Item(1).ToString) <> "1" Then
                        If ds.Tables("anbar").Rows.Count > 0 Then
                            x = 4
                            Exit For
                        Else
                            ' Code 1 does not stop the loop, so a later ticked row that is blocked
                            ' overrides it.
                            x = 1
                        End If
                    Else
                        x = 2
                        Exit For
                    End If
                Else
                    x = 3
                    Exit For
                End If
                ds = Nothing
            End If
        Next
        Return x
    End Function
    ''' <summary>
    ''' TextBox5 acts as a switch: exactly "9" loads the filtered list, and any other text reloads
    ''' the unfiltered one.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        If Trim(TextBox5.Text) = "9" Then
            data_show1()
            Exit Sub
        End If
        data_show()
    End Sub
    ''' <summary>
    ''' Deletes only when shariyed returns 1 and the user confirms. Each ticked row is removed from
    ''' sanad1 and then from sanad2, matching code_s and salmali. The list is then reloaded
    ''' unfiltered, whatever view was active before.
    ''' </summary>
    Private Sub del()
        p = shariyed()
        Dim i As Integer
        Select Case p
            Case 1
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اسناد انتخابی حذف شوند؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    For i = 0 To DataGridView1.Rows.Count - 1
                        If DataGridView1.Rows(i).Cells(9).Value = True Then
                            Dim cmd As New SqlCommand
                            cmd.Connection = Form_voroda.con
                            cmd.CommandText = " delete from sanad1 where code_s='" & Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) & "' and salmali='" & codesalmali & "'"

                            cmd.CommandType = CommandType.Text
                            cmd.ExecuteNonQuery()

                            cmd.CommandText = " delete from sanad2 where code_s='" & Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) & "' and salmali='" & codesalmali & "'"

                            cmd.CommandType = CommandType.Text
                            cmd.ExecuteNonQuery()

                        End If

                    Next
                    data_show()
                End If

            Case 2
                Pmsgbox.ShowMessage(1, "از اسناد انتخابی  توسط کاربر دیگری باز شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Case 3
                Pmsgbox.ShowMessage(1, "از اسناد انتخابی ثبت شده است", " خطا ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Case 4
                Pmsgbox.ShowMessage(1, "از اسناد انتخابی دارای عطف می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Reached for code 0, which means no row was ticked.
            Case Else
                Pmsgbox.ShowMessage(1, "لطفا اسناد مورد نظر را انتخاب کنید", " خطا ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves the grid's and Button10's KeyDown and the other controls' KeyUp. The keys
    ''' are F3 filter, F6 print, F5 del, and F2 to open Form_sanada. F5 calls del directly, without
    ''' the yaft_sanad_kol check that ToolStripButton4 performs first.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown, BindingNavigator1.KeyUp, ButtonX1.KeyUp, ButtonX7.KeyUp, ButtonX6.KeyUp, ButtonX5.KeyUp, ButtonX3.KeyUp, ButtonX2.KeyUp, Button10.KeyDown


        If e.KeyCode = Keys.F3 Then filter()
        If e.KeyCode = Keys.F6 Then print()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F2 Then Form_sanada.ShowDialog()


    End Sub

    ''' <summary>
    ''' Passes the current row's code_s to Form_sanada through its TextBox1 before showing it
    ''' modally. When there is no current row, the exception is swallowed and nothing opens.
    ''' </summary>
    Private Sub نمایشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشToolStripMenuItem.Click
        Try
            Form_sanada.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            Form_sanada.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub فیلترToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فیلترToolStripMenuItem.Click

        Form_search_sanad_kol_a.ShowDialog()

    End Sub
    ''' <summary>
    ''' Reloads the unfiltered list and returns Form_filter_asnad_a to its neutral state. Amount and
    ''' text boxes are emptied, the combos get labels that match no branch, the code range boxes are
    ''' enabled, and the date boxes are disabled and emptied. The code range is then preset to the
    ''' minimum and maximum code_s of the current codesalmali.
    ''' </summary>
    Public Sub bar()
        data_show()
        Form_filter_asnad_a.TextBox1.Clear()
        Form_filter_asnad_a.TextBox4.Clear()
        Form_filter_asnad_a.TextBox5.Clear()
        Form_filter_asnad_a.TextBox8.Clear()
        Form_filter_asnad_a.TextBox8.Clear()
        Form_filter_asnad_a.TextBox2.Clear()
        Form_filter_asnad_a.TextBox7.Clear()
        Form_filter_asnad_a.TextBox6.Clear()
        Form_filter_asnad_a.ComboBox3.Text = "هردو"
        Form_filter_asnad_a.ComboBox2.Text = "همه"
        Form_filter_asnad_a.TextBox16.Enabled = True
        Form_filter_asnad_a.TextBox15.Enabled = True
        Form_filter_asnad_a.TextBox17.Enabled = False
        Form_filter_asnad_a.TextBox3.Enabled = False



        Form_filter_asnad_a.TextBox3.Text = ""
        Form_filter_asnad_a.TextBox17.Text = ""
        ' If any step here throws, for example a failed query, the remaining assignments are
        ' skipped silently and the earlier resets stay in place.
        Try
            Form_filter_asnad_a.RadioButton1.Checked = True
            Form_filter_asnad_a.TextBox16.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
            Form_filter_asnad_a.TextBox15.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clicking a header reloads the unfiltered list, replacing any filtered view.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        data_show()
    End Sub


    ''' <summary>
    ''' Deletion from the toolbar runs only when no yaft_sanad_kol row with noe '1' or '2' exists
    ''' for the current codesalmali; otherwise the error is shown.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim hasab As New DataTable

        hasab = objDbfunctions.FunQry("select  * from  yaft_sanad_kol where  (noe='1' or noe='2')  AND salmali='" & codesalmali & "' order by r", ClsFunction.DataType.DataTable)
        If hasab.Rows.Count < 1 Then

            del()
            Exit Sub
        End If
        Pmsgbox.ShowMessage(1, "حسابها بسته شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

    End Sub
    ''' <summary>
    ''' Writes each grid row's cells 4, 5 and 6 into sanad1's bad, bas and ekhtlaf before opening
    ''' the filter dialog, so that data_show1 filters on the values currently shown. The first
    ''' failing row silently stops the loop, and the dialog opens either way.
    ''' </summary>
    Private Sub filter()
        If DataGridView1.Rows.Count > 0 Then
            Try
                Dim i As Integer
                For i = 0 To DataGridView1.Rows.Count - 1

                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " update sanad1 set bad=@bad,bas=@bas,ekhtlaf=@ekhtlaf where code_s=" & Val(DataGridView1.Rows(i).Cells(0).Value.ToString) & " and salmali='" & codesalmali & "'"

                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@bad", Val(DataGridView1.Rows(i).Cells(4).Value.ToString))
                    cmd.Parameters.AddWithValue("@bas", Val(DataGridView1.Rows(i).Cells(5).Value.ToString))
                    cmd.Parameters.AddWithValue("@ekhtlaf", Val(DataGridView1.Rows(i).Cells(6).Value.ToString))

                    cmd.ExecuteNonQuery()

                Next
            Catch ex As Exception

            End Try
        End If
        Form_filter_asnad_a.ShowDialog()
    End Sub


    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        filter()
    End Sub
    ''' <summary>
    ''' set_taraz runs first so sanad1's ekhtlaf and taraz are current. The same filter boxes are
    ''' then translated into Crystal Reports formula syntax instead of SQL. Ranges become "in a to
    ''' b": bad bounds "1,000" and "5,000" give " AND {yaft_sanad_kol.bad} in 1000 to 5000 ".
    ''' </summary>
    Private Sub print()

        set_taraz()

        If Val(Replace(Form_filter_asnad_a.TextBox5.Text, ",", "")) <> 0 And Val(Replace(Form_filter_asnad_a.TextBox4.Text, ",", "")) <> 0 Then
            s1 = "  AND   {yaft_sanad_kol.bad} in " & Val(Replace(Form_filter_asnad_a.TextBox5.Text, ",", "")) & " to " & Val(Replace(Form_filter_asnad_a.TextBox4.Text, ",", "")) & "  "
        Else
            s1 = ""
        End If


        If Val(Replace(Form_filter_asnad_a.TextBox6.Text, ",", "")) <> 0 And Val(Replace(Form_filter_asnad_a.TextBox2.Text, ",", "")) <> 0 Then
            s2 = "     AND ( ({yaft_sanad_kol.bas}) in " & Val(Replace(Form_filter_asnad_a.TextBox6.Text, ",", "")) & " to " & Val(Replace(Form_filter_asnad_a.TextBox2.Text, ",", "")) & ") "
        Else
            s2 = ""
        End If


        If Val(Replace(Form_filter_asnad_a.TextBox8.Text, ",", "")) <> 0 And Val(Replace(Form_filter_asnad_a.TextBox7.Text, ",", "")) <> 0 Then
            s3 = "  AND  ({yaft_sanad_kol.ekhtlaf}    in " & Val(Replace(Form_filter_asnad_a.TextBox8.Text, ",", "")) & " to " & Val(Replace(Form_filter_asnad_a.TextBox7.Text, ",", "")) & "  ) "
        Else
            s3 = ""
        End If


        If Trim(Form_filter_asnad_a.ComboBox3.Text) = "تراز" Then
            s4 = " and {yaft_sanad_kol.ekhtlaf}=0 "
        ElseIf Trim(Form_filter_asnad_a.ComboBox3.Text) = "ناتراز" Then
            s4 = " and {yaft_sanad_kol.ekhtlaf}<>0 "
        Else
            s4 = ""
        End If


        ' Unlike data_show1, s5 holds the code_s range here and s8 holds the sharh condition; each
        ' slot's meaning changes between the two methods.
        If Trim(Form_filter_asnad_a.TextBox16.Text) <> "" And Trim(Form_filter_asnad_a.TextBox15.Text) <> "" Then
            s5 = " and {yaft_sanad_kol.code_s} in " & Val(Form_filter_asnad_a.TextBox16.Text) & " to " & Val(Form_filter_asnad_a.TextBox15.Text) & ""
        Else
            s5 = ""
        End If


        If IsDate(ShamsiToMiladi(Form_filter_asnad_a.TextBox17.Text)) And IsDate(ShamsiToMiladi(Form_filter_asnad_a.TextBox3.Text)) Then
            ' Dates go into the formula as the quoted Persian text from the boxes, not as
            ' converted Gregorian dates.
            s6 = " and {yaft_sanad_kol.date} in '" & Trim(Form_filter_asnad_a.TextBox17.Text) & "' to '" & Trim(Form_filter_asnad_a.TextBox3.Text) & "'"
        Else
            s6 = ""
        End If


        If Trim(Form_filter_asnad_a.ComboBox2.Text) = "پیش نویس" Then
            s7 = " and {yaft_sanad_kol.sabt} <> true and {yaft_sanad_kol.sabt_gati} <> true "
        ElseIf Trim(Form_filter_asnad_a.ComboBox2.Text) = "موقت" Then
            s7 = " and {yaft_sanad_kol.sabt} = true and {yaft_sanad_kol.sabt_gati} <> true "
        ElseIf Trim(Form_filter_asnad_a.ComboBox2.Text) = "قطعی" Then
            s7 = " and {yaft_sanad_kol.sabt} = true and {yaft_sanad_kol.sabt_gati} = true "
        Else
            s7 = ""
        End If


        If Trim(Form_filter_asnad_a.TextBox1.Text) <> "" Then
            ' Crystal's like uses * as the wildcard, and single quotes are doubled so the text
            ' stays inside the quoted literal.
            s8 = " and {yaft_sanad_kol.sharh} like '*" & Replace(Trim(Form_filter_asnad_a.TextBox1.Text), "'", "''") & "*'"
        Else
            s8 = ""
        End If

        ' The report object is configured through rep_set.seting before its selection formula is
        ' set.
        Dim cryGrid As New gozaresh_morore__asnad
        rep_set.seting(cryGrid, "", "", "", "")

        ' codesalmali is unquoted here, whereas the SQL queries quote it. The fragments follow
        ' with their leading "and"/"AND".
        cryGrid.RecordSelectionFormula = "{yaft_sanad_kol.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8
        Form_gozaresh.CrystalReportViewer1.ReportSource = cryGrid

        Form_gozaresh.ShowDialog()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()

    End Sub


    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Form_sanada.ShowDialog()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        bar()
    End Sub

    ''' <summary>
    ''' Refreshes taraz and ekhtlaf from sanad2, writes the grid sums back to sanad1 using the same
    ''' loop as filter, and then opens Form_control_asand_a.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        set_taraz()
        If DataGridView1.Rows.Count > 0 Then
            Try
                Dim i As Integer
                For i = 0 To DataGridView1.Rows.Count - 1

                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " update sanad1 set bad=@bad,bas=@bas,ekhtlaf=@ekhtlaf where code_s=" & Val(DataGridView1.Rows(i).Cells(0).Value.ToString) & " and salmali='" & codesalmali & "'"

                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@bad", Val(DataGridView1.Rows(i).Cells(4).Value.ToString))
                    cmd.Parameters.AddWithValue("@bas", Val(DataGridView1.Rows(i).Cells(5).Value.ToString))
                    cmd.Parameters.AddWithValue("@ekhtlaf", Val(DataGridView1.Rows(i).Cells(6).Value.ToString))

                    cmd.ExecuteNonQuery()

                Next
            Catch ex As Exception

            End Try
        End If

        Form_control_asand_a.ShowDialog()
    End Sub
    ''' <summary>
    ''' Form_darj_sanad_khali_a opens only when the yaft_sanad_kol check finds no rows; otherwise
    ''' the error is shown.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click


        Dim hasab As New DataTable

        hasab = objDbfunctions.FunQry("select  * from  yaft_sanad_kol where  (noe='1' or noe='2')  AND salmali='" & codesalmali & "' order by r", ClsFunction.DataType.DataTable)
        If hasab.Rows.Count < 1 Then

            Form_darj_sanad_khali_a.ShowDialog()
            Exit Sub
        End If
        Pmsgbox.ShowMessage(1, "حسابها بسته شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click

        If b_hasab() Then
            Form_shomaregozari_asnada.ShowDialog()
        End If


    End Sub

    ''' <summary>
    ''' The write-back to sanad1 always runs. Form_sabt_asnad_kolia then opens only if the
    ''' yaft_sanad_kol check finds no rows.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click

        If DataGridView1.Rows.Count > 0 Then
            Try
                Dim i As Integer
                For i = 0 To DataGridView1.Rows.Count - 1

                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " update sanad1 set bad=@bad,bas=@bas,ekhtlaf=@ekhtlaf where code_s=" & Val(DataGridView1.Rows(i).Cells(0).Value.ToString) & " and salmali='" & codesalmali & "'"

                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@bad", Val(DataGridView1.Rows(i).Cells(4).Value.ToString))
                    cmd.Parameters.AddWithValue("@bas", Val(DataGridView1.Rows(i).Cells(5).Value.ToString))
                    cmd.Parameters.AddWithValue("@ekhtlaf", Val(DataGridView1.Rows(i).Cells(6).Value.ToString))

                    cmd.ExecuteNonQuery()

                Next
            Catch ex As Exception

            End Try
        End If
        Dim hasab As New DataTable

        hasab = objDbfunctions.FunQry("select  * from  yaft_sanad_kol where  (noe='1' or noe='2')  AND salmali='" & codesalmali & "' order by r", ClsFunction.DataType.DataTable)
        If hasab.Rows.Count < 1 Then
            Form_sabt_asnad_kolia.ShowDialog()
            Exit Sub
        End If
        Pmsgbox.ShowMessage(1, "حسابها بسته شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Same sequence as ButtonX6: the write-back happens first, and the check then decides whether
    ''' Form_bargash_sabt_asnad_a opens or the error is shown.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        If DataGridView1.Rows.Count > 0 Then
            Try
                Dim i As Integer
                For i = 0 To DataGridView1.Rows.Count - 1

                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " update sanad1 set bad=@bad,bas=@bas,ekhtlaf=@ekhtlaf where code_s=" & Val(DataGridView1.Rows(i).Cells(0).Value.ToString) & " and salmali='" & codesalmali & "'"

                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@bad", Val(DataGridView1.Rows(i).Cells(4).Value.ToString))
                    cmd.Parameters.AddWithValue("@bas", Val(DataGridView1.Rows(i).Cells(5).Value.ToString))
                    cmd.Parameters.AddWithValue("@ekhtlaf", Val(DataGridView1.Rows(i).Cells(6).Value.ToString))

                    cmd.ExecuteNonQuery()

                Next
            Catch ex As Exception

            End Try
        End If
        Dim hasab As New DataTable

        hasab = objDbfunctions.FunQry("select  * from  yaft_sanad_kol where  (noe='1' or noe='2')  AND salmali='" & codesalmali & "' order by r", ClsFunction.DataType.DataTable)

        If hasab.Rows.Count < 1 Then


            Form_bargash_sabt_asnad_a.ShowDialog()
            Exit Sub
        End If
        Pmsgbox.ShowMessage(1, "حسابها بسته شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub



End Class
