' Lists accounting entries from sanad1 that are not yet marked sabt_m and lets the user mark the
' ticked ones with sabt_m=1 in one batch. Entries are chosen by a code_s range (RadioButton1,
' TextBox1/TextBox2) or a date_s range (RadioButton2, TextBox3/TextBox4). data_show first deletes
' empty sanad2 lines, sets taraz=1 on balanced entries and binds the remaining candidates to the
' grid. sabt, run by Button2 or F4, checks access, the ticked rows, cheque and slip numbers and
' linked accounts, asks for confirmation and then updates each ticked entry. Every query is scoped
' by the shared id_salmali and the set_data codes (code_a, code_sh, code_b, code_da, code_dy).
Option Compare Text
Public Class Form_sabt_asnad_koli

    ''' <summary>
    ''' Switches to code_s mode and prefills the range from the min and max code_s. CheckedChanged
    ''' also fires when the button is unchecked, so the Checked test keeps the unchecked case from
    ''' doing anything.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try


            If RadioButton1.Checked = True Then
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox3.Text = ""
                TextBox4.Text = ""
                Try
                    ' The min must be written before the max. Setting TextBox1 fires
                    ' TextBox1_TextChanged, which copies the value into TextBox2, so the next line
                    ' overwrites that copy with the max. If either lookup fails, the inner Try
                    ' leaves the boxes with whatever text they already held.
                    Me.TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                    Me.TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                Catch ex As Exception

                End Try
                ' Puts the cursor in the start box with its text selected, so typing replaces the
                ' prefilled minimum.
                Me.ActiveControl = Me.TextBox1
                Me.TextBox1.SelectAll()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Switches to date_s mode: it enables the date boxes, clears the code boxes and prefills the
    ''' min and max date_s. Any exception outside the inner Try is not caught in this handler.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        If RadioButton2.Checked = True Then
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            Try
                ' As in code mode, the min goes first. TextBox3_TextChanged copies the start date
                ' into TextBox4, and the following line replaces it with the max.
                Me.TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                Me.TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception

            End Try
            Me.ActiveControl = Me.TextBox3
            Me.TextBox3.SelectAll()

        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the candidate list for the selected range. The order is delete, then update, then
    ''' select, so the balance sums and the final filter see sanad2 only after its empty or
    ''' ungrouped lines are gone. Any error is shown in a message box.
    ''' </summary>
    Private Sub data_show()
        Try
            Dim dgv1 As New DataGridViewCellStyle
            dgv1.Alignment = DataGridViewContentAlignment.BottomRight
            ' Only the alternating-row background is set here, which shades every second row
            ' WhiteSmoke.
            Dim RowsDefaultCellStyle1 As New DataGridViewCellStyle
            RowsDefaultCellStyle1.BackColor = Color.WhiteSmoke
            Me.DataGridView1.AlternatingRowsDefaultCellStyle = RowsDefaultCellStyle1


            ' Unbinding first lets the grid be rebound cleanly to the new view.
            Me.DataGridView1.DataSource = Nothing
            Dim Da As New SqlClient.SqlDataAdapter
            Dim Ds As New DataSet
            Da.SelectCommand = New SqlClient.SqlCommand
            Da.SelectCommand.Connection = ClsFunction.setcon
            ' Val turns an empty or non-numeric box into 0. Boxes holding "12" and "30" give
            ' code_s between '12' and '30'.
            If RadioButton1.Checked = True Then
                ' Deletes sanad2 lines in the range that have no code_g (0 or null) or both
                ' amounts zero.
                objDbfunctions.FunQry(" delete  from sanad2 where salmali='" & id_salmali & "'  and (code_g=0 or code_g is null or (mab_bad=0 and mab_bas=0) )  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_s in (SELECT code_s  FROM sanad1 where salmali='" & id_salmali & "' and  (code_s  between '" & Val(Me.TextBox1.Text) & "' and '" & Val(Me.TextBox2.Text) & "' ) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ) ", ClsFunction.DataType.DataTable)
                ' Sets taraz=1 on each entry whose sanad2 debit total equals its credit total and
                ' is above zero. For example, debit 500 and credit 500 qualify, while debit 500
                ' and credit 300 leave the entry untouched. This statement only sets the flag and
                ' never clears it.
                objDbfunctions.FunQry("update sanad1 set taraz=1 where salmali='" & id_salmali & "' and  (code_s  between '" & Val(Me.TextBox1.Text) & "' and '" & Val(Me.TextBox2.Text) & "' )  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_s  in(select code_s from sanad2 where sanad1.code_dy=code_dy and  sanad1.code_da=code_da  and  sanad1.code_s=code_s  and  sanad1.salmali=salmali group by code_s having sum(mab_bad)=sum(mab_bas) and sum(mab_bad)>0  )   ", ClsFunction.DataType.DataTable)
                ' Lists entries in the range with sabt_m 0 or null and taraz=1, leaving out any
                ' entry that still has a sanad2 line without code_g.
                Da.SelectCommand.CommandText = "SELECT code_s,date_s  FROM sanad1 where salmali='" & id_salmali & "' and  (code_s  between '" & Val(Me.TextBox1.Text) & "' and '" & Val(Me.TextBox2.Text) & "' ) and  (sabt_m = 0 or sabt_m is null) and   taraz = 1  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_s not in(select code_s from sanad2 where sanad1.code_dy=code_dy and  sanad1.code_da=code_da  and  sanad1.code_s=code_s  and  sanad1.salmali=salmali and (code_g=0 or code_g is null)  ) "
            Else
                ' Date mode runs the same three statements. The bounds are the trimmed box text
                ' compared as given, so they match the yyyy/mm/dd shape that TextBox3_TextChanged
                ' produces.
                objDbfunctions.FunQry(" delete  from sanad2 where salmali='" & id_salmali & "'  and (code_g=0 or code_g is null or (mab_bad=0 and mab_bas=0) )  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_s in (SELECT code_s  FROM sanad1 where salmali='" & id_salmali & "' and  (date_s  between '" & Trim(Me.TextBox3.Text) & "' and '" & Trim(Me.TextBox4.Text) & "') and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ) ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("update sanad1 set taraz=1 where salmali='" & id_salmali & "' and  (date_s  between '" & Trim(Me.TextBox3.Text) & "' and '" & Trim(Me.TextBox4.Text) & "' )  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_s  in(select code_s from sanad2 where sanad1.code_dy=code_dy and  sanad1.code_da=code_da  and  sanad1.code_s=code_s  and  sanad1.salmali=salmali group by code_s having sum(mab_bad)=sum(mab_bas) and sum(mab_bad)>0  )   ", ClsFunction.DataType.DataTable)

                Da.SelectCommand.CommandText = "SELECT code_s,date_s  FROM sanad1 where salmali='" & id_salmali & "' and date_s  between '" & Trim(Me.TextBox3.Text) & "' and '" & Trim(Me.TextBox4.Text) & "' and (sabt_m = 0 or sabt_m is null)   and taraz = 1  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s not in(select code_s from sanad2 where sanad1.code_dy=code_dy and  sanad1.code_da=code_da  and  sanad1.code_s=code_s  and  sanad1.salmali=salmali and (code_g=0 or code_g is null)  )  "
            End If


            Da.SelectCommand.CommandType = CommandType.Text
            ' The result table is named "anbar", and the DataView below reads it back by that
            ' name.
            Da.Fill(Ds, "anbar")

            ' With auto-generation off, only the designer's columns show. Columns 0 and 1 are
            ' bound to code_s and date_s. Column 2, the tick used by Button1, shariyed and sabt,
            ' stays unbound, so ticks are lost on every refresh.
            Me.DataGridView1.AutoGenerateColumns = False
            Dim dv_an As New DataView(Ds.Tables("anbar"))
            dv_an.Sort = "code_s"

            Me.DataGridView1.DataSource = dv_an
            Me.DataGridView1.Columns(0).DataPropertyName = "code_s"
            Me.DataGridView1.Columns(1).DataPropertyName = "date_s"

            Ds = Nothing
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Closes the form at load when DastrasiKarbaranJadid is False, column 20 of the first row of
    ''' set_data.dtab is False and Val(set_data.code) is not 110. Any exception, such as dtab having
    ''' no rows, is swallowed and the form stays open.
    ''' </summary>
    Private Sub Form_sabt_asnad_koli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If DastrasiKarbaranJadid = False And set_data.dtab.Rows(0)(20) = False And Val(set_data.code) <> 110 Then
                Me.Close()
                Exit Sub
            End If


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checking RadioButton2 and then RadioButton1 makes sure RadioButton1's handler really fires,
    ''' provided both share a group, because CheckedChanged only fires on a change. The form then
    ''' clears everything and refills the code range, so it opens in code mode with an empty grid.
    ''' </summary>
    Private Sub Form_sabt_asnad_koli_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Try
                RadioButton2.Checked = True
            Catch ex As Exception
            End Try

            Try
                RadioButton1.Checked = True
            Catch ex As Exception
            End Try

            Me.TextBox1.Clear()
            Me.TextBox2.Clear()
            Me.TextBox3.Clear()
            Me.TextBox4.Clear()
            DataGridView1.DataSource = Nothing

            Try
                Me.TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                Me.TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception

            End Try
            Me.ActiveControl = Me.TextBox1
            Me.TextBox1.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by TextBox1 and TextBox2 despite its name. Only digits and Backspace get through; any
    ''' other typed key is blanked.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress

        If Not (IsNumeric(e.KeyChar)) And Not (e.KeyChar = vbBack) Then
            e.KeyChar = ""

        End If
    End Sub

    ''' <summary>
    ''' Strips slashes, reads the digits as a number and reshapes them as ####/##/##, so "12345678"
    ''' becomes "1234/56/78". Writing Text inside its own TextChanged fires the handler again, but
    ''' the second pass yields the same text, which stops the loop. The start date is then copied
    ''' into TextBox4.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Me.TextBox3.Text = Format(Val(Replace(Me.TextBox3.Text, "/", "")), "####/##/##")
        Me.TextBox3.SelectionStart = Len(Me.TextBox3.Text)
        Me.TextBox4.Text = Me.TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged


        Me.TextBox4.Text = Format(Val(Replace(Me.TextBox4.Text, "/", "")), "####/##/##")

        ' Moves the caret to the end, because reformatting the text would otherwise reset its
        ' position.
        Me.TextBox4.SelectionStart = Len(Me.TextBox4.Text)
    End Sub
    ''' <summary>
    ''' Converts a Persian-calendar date in yyyy/mm/dd form to a Gregorian DateTime and returns it
    ''' as a short date string in the current culture. It returns "0" when the text without slashes
    ''' is not numeric, when the length is not 10, or when PersianCalendar rejects the values, such
    ''' as month 13.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        If Not (IsNumeric(ShamsiDate.Replace("/", ""))) Then Return "0"
        Try
            If ShamsiDate.Length <> 10 Then Return "0"
            Dim oPersianCalendar As New System.Globalization.PersianCalendar()
            Dim yy, mm, dd As Integer

            ' The fixed Substring positions 0-3, 5-6 and 8-9 only work for the full ten-character
            ' layout, which the length check above ensures. Each piece is converted implicitly to
            ' Integer.
            yy = ShamsiDate.Substring(0, 4)
            mm = ShamsiDate.Substring(5, 2)
            dd = ShamsiDate.Substring(8, 2)

            Dim oDateTime As DateTime = oPersianCalendar.ToDateTime(yy, mm, dd, 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)

            Return oDateTime.ToShortDateString
        Catch ex As Exception
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' Enter or Down moves focus forward, from start box to end box to ButtonX1. Up moves back in
    ''' the handlers below.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = Me.TextBox2

        End If
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = Me.ButtonX1
        End If


        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = Me.TextBox1

        End If
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = Me.TextBox4

        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = Me.TextBox2

        End If
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = Me.ButtonX1
        End If


        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = Me.TextBox3

        End If
    End Sub

    ''' <summary>
    ''' Toggles every tick based on row 0. If the first row is ticked, all rows are unticked;
    ''' otherwise all are ticked. Rows [True, False, True] become all False. An unset first cell
    ''' compares as not True, so it ticks all rows.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.DataGridView1.Rows.Count > 0 Then
            If Me.DataGridView1.Rows(0).Cells(2).Value = True Then
                For i = 0 To Me.DataGridView1.Rows.Count - 1
                    Me.DataGridView1.Rows(i).Cells(2).Value = False
                Next
            Else
                For i = 0 To Me.DataGridView1.Rows.Count - 1
                    Me.DataGridView1.Rows(i).Cells(2).Value = True
                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when no row is ticked. For each ticked row it reads id from sanad1 for that
    ''' code_s. It returns 2 as soon as any id equals 1, and 1 otherwise. If the lookup finds no
    ''' row, Rows(0) throws to the caller, because there is no Try here.
    ''' </summary>
    Private Function shariyed() As Integer
        Dim st As Integer = 0
        Dim Da As SqlClient.SqlDataAdapter
        Dim Ds As DataSet
        For i = 0 To Me.DataGridView1.Rows.Count - 1
            If Me.DataGridView1.Rows(i).Cells(2).Value = True Then

                Da = New SqlClient.SqlDataAdapter
                Ds = New DataSet
                Da.SelectCommand = New SqlClient.SqlCommand
                Da.SelectCommand.Connection = ClsFunction.setcon
                Da.SelectCommand.CommandText = " SELECT id  from sanad1 where code_s=" & Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString) & " and  salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                Da.SelectCommand.CommandType = CommandType.Text
                Da.Fill(Ds, "sabt")

                If Val(Ds.Tables("sabt").Rows(0)(0).ToString) <> 1 Then
                    st = 1
                Else
                    st = 2
                    Exit For
                End If
                Ds = Nothing
            End If
        Next


        Return st
    End Function
    ''' <summary>
    ''' Marks the ticked entries with sabt_m. TestDastrasi must pass, and shariyed decides the
    ''' branch. Case 1 stops at the first failed check: cheque numbers, then slip numbers, then
    ''' linked accounts, then the user's confirmation.
    ''' </summary>
    Private Sub sabt()
        If set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "ثبت") = False Then Exit Sub

        Select Case shariyed()
            Case 1
                Dim ii As Integer
                Dim tab As New DataTable
                Dim kotrol_sh_fish As Integer
                ' samat holds per-unit settings for the current set_data codes. Rows(0) assumes a
                ' matching row exists. tab is reused for each later per-row query.
                tab = CType(objDbfunctions.FunQry("select kotrol_sh_chek from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable), DataTable)
                ii = 0
                If tab.Rows(0)(0) = True Then
                    For i = 0 To Me.DataGridView1.Rows.Count - 1
                        If Me.DataGridView1.Rows(i).Cells(2).Value = True Then


                            ' For each ticked entry, it looks for credit lines (mab_bas>0) with
                            ' chek=1, code_g=1 and shomare=0, filtered further by the shart_bank
                            ' text. Only lines whose sanad1 header is taraz=1 and not sabt_m=1
                            ' count. Any such line makes it show an error and exit.
                            tab = CType(objDbfunctions.FunQry(" select code_s from sanad2 where salmali='" & id_salmali & "' and  code_s=" & Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString) & " and chek=1 and code_g=1  " & shart_bank & "  and mab_bas>0 and  shomare=0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and ( sh_atf = 0 or sh_atf is null) and code_s in (select code_s from sanad1 where salmali='" & id_salmali & "' and sabt_m<>1 and taraz=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "') ", ClsFunction.DataType.DataTable), DataTable)
                            If tab.Rows.Count > 0 Then
                                Pmsgbox.ShowMessage(1, "در برخی از اسناد شماره چک وارد نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End If
                        End If
                    Next

                End If
                kotrol_sh_fish = Val(objDbfunctions.FunQry("select kotrol_sh_fish from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16).ToString)
                ' The slip check only runs when kotrol_sh_fish is exactly 3. It looks for debit
                ' lines (mab_bad>0) whose sh_fish is 0, empty or null.
                If kotrol_sh_fish = 3 Then
                    For i = 0 To Me.DataGridView1.Rows.Count - 1
                        If Me.DataGridView1.Rows(i).Cells(2).Value = True Then
                            tab = CType(objDbfunctions.FunQry(" select code_s,r from sanad2 where salmali='" & id_salmali & "' and  code_s=" & Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString) & " and code_g=1  " & shart_bank & "  and mab_bad>0 and  (sh_fish=0 or sh_fish='' or (sh_fish IS NULL ))  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and ( sh_atf = 0 or sh_atf is null) and code_s in (select code_s from sanad1 where salmali='" & id_salmali & "' and sabt_m<>1 and taraz=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )", ClsFunction.DataType.DataTable), DataTable)
                            If tab.Rows.Count > 0 Then
                                Pmsgbox.ShowMessage(1, "در برخی از اسناد شماره فیش وارد نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End If


                        End If
                    Next

                End If


                Dim tabe As New DataTable
                ' The linked-account check uses the range in the boxes, not the ticks. An unticked
                ' entry in the range with a code_g needing a linked account (ertabat='1') but
                ' lacking code_mh still blocks the whole batch.
                If Me.RadioButton1.Checked = True Then
                    tabe = CType(objDbfunctions.FunQry("SELECT      code_s, r, code_mh, code_g, code_k, code_m,     code_t, '0' , date_s   FROM         sanad where  (code_s between '" & Trim(Me.TextBox1.Text).Replace("'", "''") & "' and '" & Trim(Me.TextBox2.Text).Replace("'", "''") & "') and ( code_mh='0' or code_mh is null)and code_g in (select code_g from ertabat_zirgroh_vabaste where ertabat='1' and code_g=sanad.code_g and  code_k=sanad.code_k and code_m=sanad.code_m and code_t=sanad.code_t and code_t2=sanad.code_t2 and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "') and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_s,r", ClsFunction.DataType.DataTable), DataTable)

                Else
                    tabe = CType(objDbfunctions.FunQry("SELECT     code_s, r, code_mh, code_g, code_k, code_m,     code_t, '0' , date_s   FROM         sanad where  (date_s between '" & Trim(Me.TextBox3.Text) & "' and '" & Trim(Me.TextBox4.Text) & "') and ( code_mh='0' or code_mh is null)and code_g in (select code_g from ertabat_zirgroh_vabaste where ertabat='1' and code_g=sanad.code_g and  code_k=sanad.code_k and code_m=sanad.code_m and code_t=sanad.code_t and code_t2=sanad.code_t2 and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "') and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_s,r", ClsFunction.DataType.DataTable), DataTable)

                End If
                ' Joins the code_s of each offending line with " - ". Lines on codes 12, 12 and 15
                ' give "12 - 12 - 15", so an entry appears once per line.
                If tabe.Rows.Count > 0 Then
                    Dim khat As String = ""
                    For kii As Integer = 0 To tabe.Rows.Count - 1
                        If kii = 0 Then
                            khat = tabe.Rows(kii)(0).ToString.Trim

                        Else

                            khat &= " - " & tabe.Rows(kii)(0).ToString.Trim
                        End If
                    Next
                    Pmsgbox.ShowMessage(1, "برای سند " & khat & " حساب وابسته انخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' Nothing is written unless the user answers Yes.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اسناد انتخابی  ثبت موقت شوند؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then

                    For ii = 0 To Me.DataGridView1.Rows.Count - 1
                        If Me.DataGridView1.Rows(ii).Cells(2).Value = True Then


                            Dim cmd As SqlClient.SqlCommand
                            cmd = New SqlClient.SqlCommand
                            cmd.Connection = ClsFunction.setcon
                            ' The sabt_m 0-or-null guard leaves entries that are already marked
                            ' alone, and EditeSanad is set at the same time. Each row runs its own
                            ' statement on ClsFunction.setcon, so rows updated before a failing
                            ' statement stay updated.
                            cmd.CommandText = " update sanad1 set EditeSanad='1',sabt_m = 1 where (sabt_m = 0 or sabt_m is null) and code_s='" & Trim(Me.DataGridView1.Rows(ii).Cells(0).Value.ToString) & "' and salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                            cmd.CommandType = CommandType.Text
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                    ' Refreshing reruns data_show. Entries now marked drop out of the list through
                    ' its sabt_m filter, and all ticks are reset.
                    data_show()
                    Dim sanad As New Form_Main_mali_a1.MyDetailSanad()
                    sanad.code_s = ""
                    sanad.salmali = ""
                    sanad.code_da = ""
                    sanad.code_dy = ""
                    sanad.code_a = ""
                    sanad.code_sh = ""
                    sanad.code_b = ""

                End If
            ' 0 from shariyed means no row was ticked.
            Case 0
                Pmsgbox.ShowMessage(1, "لطفا سند را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            ' 2 from shariyed means a ticked entry's id read as 1.
            Case 2
                Pmsgbox.ShowMessage(1, "از اسناد انتخابی  توسط کاربر دیگری باز شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
        End Select

    End Sub
    ''' <summary>
    ''' Button2 and F4 both go through sabt, so the access check and validations apply either way.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        sabt()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the candidate list. Enter or Down from the end box lands here.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click

        data_show()
    End Sub

    ''' <summary>
    ''' One handler covers the form's buttons, boxes, radio buttons and grid, so F4 starts sabt from
    ''' any of them.
    ''' </summary>
    Private Sub Button2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button4.KeyUp, ButtonX1.KeyUp, Button1.KeyUp, Button2.KeyUp, TextBox2.KeyUp, TextBox1.KeyUp, DataGridView1.KeyUp, TextBox4.KeyUp, TextBox3.KeyUp, RadioButton2.KeyUp, RadioButton1.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
    End Sub




    ''' <summary>
    ''' A lone "0", such as an empty min lookup result, is cleared, and that clear fires this
    ''' handler again with empty text. The start code is also copied to the end box: typing "25"
    ''' sets both boxes to 25, and a cleared start empties the end box, which data_show then reads
    ''' as 0.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "0" Then TextBox1.Clear()
        Me.TextBox2.Text = Me.TextBox1.Text
    End Sub

    ''' <summary>
    ''' Same "0" clearing for the end box. Unlike TextBox1, nothing is copied onward.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "0" Then TextBox2.Clear()
    End Sub
End Class
