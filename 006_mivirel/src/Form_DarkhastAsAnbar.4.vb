' Handles key navigation, code lookups, record navigation and printing for this form. Key handlers
' move focus along TextBox2, TextBox4, TextBox6, t3, TextBox11 and TextBox15, and call sabt1 and
' insert1 once a field is confirmed. TextChanged handlers look up rows of hasab_moein for the
' current salmali: TextBox11 fills TextBox14, and t3 fills t4 and sets Code1D and Code2D. The same
' three-part test on TextBox10, TextBox1 and the grid rows controls both the navigation buttons
' and the timer that locks TextBox1. Two print routines copy grid columns into a DataTable, read
' signer titles and names from amzakonadegan by date, and show a Crystal report in Form_gozaresh.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared


Partial Public Class Form_DarkhastAsAnbar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the name found for the code typed in t3. TextBox15_KeyDown and t3_KeyDown refuse to
    ''' continue while it is blank.
    ''' </summary>
    Friend WithEvents t4 As fensaro.TextboxX_chekadAll

    ''' <summary>
    ''' The dialog opens only when TextBox1 matches TextBox22. A mismatch shows the other-user
    ''' message and stops, the same guard used by TextBox15's Enter.
    ''' </summary>
    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_anbar_a1.ShowDialog()
    End Sub

    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_a.ShowDialog()
        End If
        ' For Enter or Down, this test and the next one are exact complements. The field is
        ' accepted when a name was found or when the code is blank, so an empty TextBox11 is
        ' allowed and focus moves on.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And (Trim(TextBox14.Text) <> "" Or Trim(TextBox11.Text) = "") Then
            Me.ActiveControl = TextBox15
            sabt1()
        End If
        ' A non-empty code whose lookup left TextBox14 empty is rejected. The box is cleared and
        ' keeps focus.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox14.Text) = "" And Trim(TextBox11.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "محل مصرف موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox11.Clear()
            TextBox11.Focus()

        End If
        If e.KeyCode = Keys.Up Then
            TextBox2.Focus()
        End If
    End Sub
    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        ' Only digits and Backspace reach the box. Any other typed character is replaced by
        ' Chr(0), which suppresses it.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = Chr(Keys.Back) Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub TextBox11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        ' A lone "0" is cleared. This raises TextChanged again with empty text before the lookup
        ' below runs.
        If Trim(TextBox11.Text) = "0" Then
            TextBox11.Clear()
        End If


        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlClient.SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        ' Searches with code1 fixed at 101 and code2 from the box. For example, "25" searches
        ' code1=101 and code2=25, and an empty box gives Val 0, so code2=0. A Nothing codesalmali
        ' is sent as an empty string.
        adp.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali) and code1=" & 101 & " and code2=" & Val(TextBox11.Text) & ""
        adp.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "hasab_moein")

        If ds.Tables("hasab_moein").Rows.Count > 0 Then

            ' The name is read by position (column index 2) of the first matching row. It
            ' therefore depends on the column order that SELECT * returns.
            TextBox14.Text = Trim(ds.Tables("hasab_moein").Rows(0).Item(2).ToString)

        Else
            ' An empty TextBox14 is what TextBox11_KeyDown treats as "code not found".
            TextBox14.Text = ""

        End If
        ds = Nothing
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The empty Then branch lets navigation proceed when TextBox10 has a value, TextBox1 is
        ' empty, or the grid is empty. Only an open code with grid rows and an empty TextBox10 is
        ' blocked. Timer1_Tick uses the same test.
        If Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Loads the smallest code_g for the code_a in TextBox7 and the current salmali. Single
            ' quotes in codesalmali are doubled to stay inside the SQL literal, and any exception
            ' clears TextBox1.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code_g) FROM  DarkastAnbar1  where  code_a=" & Val(TextBox7.Text) & " and salmali=" & "'" & Replace(codesalmali, "'", "''") & "'" & "", ClsFunction.DataType.Int16).ToString())
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Same as the first-record button, but loads the largest code_g.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code_g) FROM  DarkastAnbar1  where  code_a=" & Val(TextBox7.Text) & " and salmali=" & "'" & Replace(codesalmali, "'", "''") & "'" & "", ClsFunction.DataType.Int16).ToString())
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    ''' <summary>
    ''' Enter applies the other-user check and then requires a name in t4. Only after both pass are
    ''' insert1 and sabt1 called.
    ''' </summary>
    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
                Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Trim(t4.Text) = "" Then
                Pmsgbox.ShowMessage(1, "درخواست کننده موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t3.Clear()
                t3.Focus()
                Exit Sub
            End If
            insert1()
            ' Rows(0) throws when the grid is empty. The exception is swallowed so that sabt1
            ' still runs.
            Try
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception

            End Try

            sabt1()
        End If
        ' Up returns to t3 with its text selected for overwriting.
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = t3
            t3.SelectAll()
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' TextBox1 is disabled only while a code is loaded, the grid has rows and TextBox10 is
        ' empty. In that state the code cannot be changed by typing.
        If Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Called only from ToolStripButton3_Click for one specific nameshekat value. It differs from
    ''' that caller by using SoratMasraf1, filling the Vahed column and using different signer
    ''' roles.
    ''' </summary>
    Private Sub print2()
        Dim tarikh1 As String
        Dim dt As New DataTable

        dt.Columns.Add("Sharh", GetType(String))
        dt.Columns.Add("Tadad", GetType(Decimal))
        dt.Columns.Add("MahalMasraf", GetType(String))
        dt.Columns.Add("Vahed", GetType(String))

        If DataGridView1.Rows.Count > 0 Then

            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Grid columns 2, 4, 3 and 7 map to Sharh, Tadad, MahalMasraf and Vahed. Each of
                ' these cells must hold a value because ToString is called on Value. Tadad goes
                ' through Val: "12.5" becomes 12.5, and non-numeric text becomes 0.
                dt.Rows.Add(DataGridView1.Rows(i).Cells(2).Value.ToString().Trim(), Val(DataGridView1.Rows(i).Cells(4).Value.ToString().Trim()), DataGridView1.Rows(i).Cells(3).Value.ToString().Trim(), DataGridView1.Rows(i).Cells(7).Value.ToString().Trim())

            Next
        End If

        Dim report As New SoratMasraf1()
        report.SetDataSource(dt)

        ' The signer strings start empty, so every report parameter is still set when a lookup
        ' finds no row. namebazkonande is never filled here and is passed as empty.
        Dim samatanbardar, samatbazras, samattahvil As String
        Dim nameanbardar, namebazras, nametahvil, namebazkonande As String
        samatanbardar = ""
        samatbazras = ""
        samattahvil = ""
        nameanbardar = ""
        namebazras = ""
        nametahvil = ""
        namebazkonande = ""

        report.SetParameterValue("TadadAshar", TadadAshar)
        report.SetParameterValue("TadadMablagVahed", TadadMablagVahed)

        ' Quotes in the date are doubled for the SQL literal. The dates are compared as text
        ' against date_as and date_ta, so the result is correct only when all stored dates share
        ' one fixed-width format whose text order matches date order.
        tarikh1 = Replace(TextBox2.Text, "'", "''")
        ' Takes the first signer of this role active on the date with all five scope codes equal
        ' to 0. Its title and name become report parameters 1.
        dt = CType(objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<=" & "'" & tarikh1 & "'" & " and date_ta>=" & "'" & tarikh1 & "'" & " and amzakonade=N'انباردار' " & " and code_a=" & "'" & 0 & "'" & " " & " and code_sh=" & "'" & 0 & "'" & " and code_b=" & "'" & 0 & "'" & " and code_da=" & "'" & 0 & "'" & " and code_dy=" & "'" & 0 & "'" & "  ", ClsFunction.DataType.DataTable), DataTable)

        If dt.Rows.Count > 0 Then
            samatanbardar = Trim(dt.Rows(0).Item(0).ToString())
            nameanbardar = Trim(dt.Rows(0).Item(1).ToString())
        End If
        ' The second role lookup feeds samat2 and name2.
        dt = CType(objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<=" & "'" & tarikh1 & "'" & " and date_ta>=" & "'" & tarikh1 & "'" & " and amzakonade=N'دوم' " & " and code_a=" & "'" & 0 & "'" & " " & " and code_sh=" & "'" & 0 & "'" & " and code_b=" & "'" & 0 & "'" & " and code_da=" & "'" & 0 & "'" & " and code_dy=" & "'" & 0 & "'" & "  ", ClsFunction.DataType.DataTable), DataTable)

        If dt.Rows.Count > 0 Then
            samattahvil = Trim(dt.Rows(0).Item(0).ToString())
            nametahvil = Trim(dt.Rows(0).Item(1).ToString())
        End If
        ' The third role lookup feeds samat3 and name3.
        dt = CType(objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<=" & "'" & tarikh1 & "'" & " and date_ta>=" & "'" & tarikh1 & "'" & " and amzakonade=N'سوم' " & " and code_a=" & "'" & 0 & "'" & " " & " and code_sh=" & "'" & 0 & "'" & " and code_b=" & "'" & 0 & "'" & " and code_da=" & "'" & 0 & "'" & " and code_dy=" & "'" & 0 & "'" & "  ", ClsFunction.DataType.DataTable), DataTable)

        If dt.Rows.Count > 0 Then
            samatbazras = Trim(dt.Rows(0).Item(0).ToString())
            namebazras = Trim(dt.Rows(0).Item(1).ToString())
        End If

        report.SetParameterValue("samat1", samatanbardar)
        report.SetParameterValue("name1", nameanbardar)

        report.SetParameterValue("samat2", samattahvil)
        report.SetParameterValue("name2", nametahvil)

        report.SetParameterValue("samat3", samatbazras)
        report.SetParameterValue("name3", namebazras)

        report.SetParameterValue("name4", namebazkonande)

        report.SetParameterValue("name_shahrdari", nameshekat)
        report.SetParameterValue("sh", TextBox1.Text)
        report.SetParameterValue("Date", TextBox2.Text)

        ' The report is shown modally, so this method returns only after the viewer closes.
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()


    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Printing needs Val(TextBox10) of at least 1. An empty or non-numeric TextBox10 gives 0
        ' and blocks printing with a message.
        If Val(TextBox10.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "حواله شماره " + TextBox1.Text + " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' For exactly this nameshekat value, printing goes through print2 and the code below is
        ' skipped.
        If nameshekat = "شهرداری brinero" Then
            print2()
            Exit Sub
        End If

        Dim tarikh1 As String
        Dim dt As New DataTable

        dt.Columns.Add("Sharh", GetType(String))
        dt.Columns.Add("Tadad", GetType(Decimal))
        dt.Columns.Add("MahalMasraf", GetType(String))
        dt.Columns.Add("Vahed", GetType(String))

        If DataGridView1.Rows.Count > 0 Then


            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Only three values are passed, so the Vahed column stays null in this report.
                dt.Rows.Add(DataGridView1.Rows(i).Cells(2).Value.ToString().Trim(), Val(DataGridView1.Rows(i).Cells(4).Value.ToString().Trim()), DataGridView1.Rows(i).Cells(3).Value.ToString().Trim())

            Next
        End If


        Dim report As New SoratMasraf()
        report.SetDataSource(dt)

        Dim samatanbardar, samatbazras, samattahvil As String
        Dim nameanbardar, namebazras, nametahvil, namebazkonande As String
        samatanbardar = ""
        samatbazras = ""
        samattahvil = ""
        nameanbardar = ""
        namebazras = ""
        nametahvil = ""
        namebazkonande = ""

        report.SetParameterValue("TadadAshar", TadadAshar)
        report.SetParameterValue("TadadMablagVahed", TadadMablagVahed)

        tarikh1 = Replace(TextBox2.Text, "'", "''")
        dt = CType(objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<=" & "'" & tarikh1 & "'" & " and date_ta>=" & "'" & tarikh1 & "'" & " and amzakonade=N'انباردار' " & " and code_a=" & "'" & 0 & "'" & " " & " and code_sh=" & "'" & 0 & "'" & " and code_b=" & "'" & 0 & "'" & " and code_da=" & "'" & 0 & "'" & " and code_dy=" & "'" & 0 & "'" & "  ", ClsFunction.DataType.DataTable), DataTable)

        If dt.Rows.Count > 0 Then
            samatanbardar = Trim(dt.Rows(0).Item(0).ToString())
            nameanbardar = Trim(dt.Rows(0).Item(1).ToString())
        End If
        ' Here the second lookup uses a different role literal than print2. It still feeds samat2
        ' and name2, and the third lookup feeds samat3 and name3.
        dt = CType(objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<=" & "'" & tarikh1 & "'" & " and date_ta>=" & "'" & tarikh1 & "'" & " and amzakonade=N'تدارکات' " & " and code_a=" & "'" & 0 & "'" & " " & " and code_sh=" & "'" & 0 & "'" & " and code_b=" & "'" & 0 & "'" & " and code_da=" & "'" & 0 & "'" & " and code_dy=" & "'" & 0 & "'" & "  ", ClsFunction.DataType.DataTable), DataTable)

        If dt.Rows.Count > 0 Then
            samatbazras = Trim(dt.Rows(0).Item(0).ToString())
            namebazras = Trim(dt.Rows(0).Item(1).ToString())
        End If
        dt = CType(objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<=" & "'" & tarikh1 & "'" & " and date_ta>=" & "'" & tarikh1 & "'" & " and amzakonade=N'سوم' " & " and code_a=" & "'" & 0 & "'" & " " & " and code_sh=" & "'" & 0 & "'" & " and code_b=" & "'" & 0 & "'" & " and code_da=" & "'" & 0 & "'" & " and code_dy=" & "'" & 0 & "'" & "  ", ClsFunction.DataType.DataTable), DataTable)

        If dt.Rows.Count > 0 Then
            samattahvil = Trim(dt.Rows(0).Item(0).ToString())
            nametahvil = Trim(dt.Rows(0).Item(1).ToString())
        End If

        report.SetParameterValue("samat1", samatanbardar)
        report.SetParameterValue("name1", nameanbardar)

        report.SetParameterValue("samat2", samatbazras)
        report.SetParameterValue("name2", namebazras)

        report.SetParameterValue("samat3", samattahvil)
        report.SetParameterValue("name3", nametahvil)

        report.SetParameterValue("name4", namebazkonande)

        report.SetParameterValue("name_shahrdari", nameshekat)
        report.SetParameterValue("sh", TextBox1.Text)
        report.SetParameterValue("Date", TextBox2.Text)


        ' shobe and Mahal are always set to empty strings for this report.
        report.SetParameterValue("shobe", "")
        report.SetParameterValue("Mahal", "")

        ' An exception while setting showemza3 is ignored, so the report is still shown if that
        ' parameter cannot be set.
        Try
            report.SetParameterValue("showemza3", 0)
        Catch ex As Exception

        End Try
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()

    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
        End If
        If e.KeyCode = Keys.F1 Then
            ' noe is set before the dialog opens, so the dialog sees this value when it loads.
            Form_entakhab_hasab_a.noe = 10003
            Form_entakhab_hasab_a.ShowDialog()
        End If
        ' A found name moves focus to t5 and calls sabt1. A blank name shows the error, clears t3
        ' and leaves focus there.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(t4.Text) <> "" Then
            Me.ActiveControl = t5
            sabt1()
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(t4.Text) = "" Then
            Pmsgbox.ShowMessage(1, "درخواست کننده موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t3.Clear()
        End If
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Form_tarif_hasab_a.ShowDialog()

    End Sub
    ''' <summary>
    ''' Code1D and Code2D are reset to 0 first, so a failed lookup leaves both at 0 and t4 empty.
    ''' </summary>
    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged

        If Trim(t3.Text) = "0" Then
            t3.Clear()
        End If
        Code1D = 0
        Code2D = 0
        Dim i, found, radif As Integer
        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlClient.SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        ' Every hasab_moein row of the year is loaded. Matching is then done in memory rather than
        ' in the query.
        adp.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        adp.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(ds, "hasab_moein")
        found = 0
        For i = 0 To ds.Tables("hasab_moein").Rows.Count - 1

            ' A row matches when its trimmed column 0 joined to its trimmed column 1 equals t3.
            ' For example, "101" and "25" match "10125". The loop does not stop at a match, so the
            ' last matching row wins.
            If Trim(Trim(ds.Tables("hasab_moein").Rows(i).Item(0).ToString) & Trim(ds.Tables("hasab_moein").Rows(i).Item(1).ToString)) = Trim(t3.Text) Then
                found = 1
                radif = i
            End If

        Next
        If found = 0 Then
            t4.Text = ""
        Else
            t4.Text = Trim(ds.Tables("hasab_moein").Rows(radif).Item(2).ToString)

            ' The two code parts are stored separately as numbers through Val for later use.
            Code1D = Val(ds.Tables("hasab_moein").Rows(radif).Item(0).ToString)
            Code2D = Val(ds.Tables("hasab_moein").Rows(radif).Item(1).ToString)

        End If

        ds = Nothing
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        ' Slashes are stripped and the digits reformatted. For example, 12345678 becomes
        ' "1234/56/78". Assigning Text raises TextChanged again, but the second pass yields the
        ' same string, so it settles.
        TextBox6.Text = Format(Val(Replace(TextBox6.Text, "/", "")), "####/##/##")
        ' Assigning Text moves the caret to the start, so it is placed back at the end for
        ' continued typing.
        TextBox6.SelectionStart = Len(TextBox6.Text)
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        ' Up and Down or Enter chain focus through TextBox2, TextBox4, TextBox6 and t3.
        If e.KeyCode = Keys.Up Then
            TextBox2.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox6.Focus()
        End If
    End Sub
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox4.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            t3.Focus()
        End If
    End Sub
    ''' <summary>
    ''' ButtonX1, ButtonX2 and ButtonX3 all open the same dialog.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Form_tarif_hasab_a.ShowDialog()

    End Sub

End Class
