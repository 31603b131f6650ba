' Maintains rows of the groh_kala table for the current codesalmali and prepares entry of kala
' rows under a chosen code1. sabt1 looks up the entered code in a sorted view of all groh_kala
' rows for that codesalmali and inserts or updates accordingly. del1 removes a group only when no
' kala row refers to it through code1. KeyDown handlers chain focus through the entry boxes in a
' fixed order, while KeyPress handlers filter the keys each box accepts, and max_code_moein
' proposes the next code2 within a code1. Every query and command runs on the shared
' Form_voroda.con; ExecuteNonQuery needs that connection to be open already, while Fill opens a
' closed one by itself.
Imports System.Data.SqlClient
Partial Public Class Form_tarif_kala_a
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Saves the group form: both the code (TextBox1) and the name (TextBox2) must be non-blank
    ''' after Trim, otherwise an error dialog appears and focus returns to TextBox1.
    ''' </summary>
    Private Sub sabt1()
        If Trim(TextBox2.Text) = "" Or Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نماید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.ActiveControl = TextBox1
            Exit Sub
        End If
        Dim tbl_ As New DataTable
        Dim tbl As New DataTable
        Dim dadapter0 As New SqlDataAdapter
        dadapter0.SelectCommand = New SqlCommand
        dadapter0.SelectCommand.Connection = Form_voroda.con
        ' Reads amval of the group that has the entered code in the current codesalmali into tbl_;
        ' Val keeps only the leading number, so "12" and "12 " both query code 12.
        dadapter0.SelectCommand.CommandText = "select  amval  from groh_kala where salmali=@salmali and code =@code"
        dadapter0.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        dadapter0.SelectCommand.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        dadapter0.SelectCommand.CommandType = CommandType.Text
        dadapter0.Fill(tbl_)
        If tbl_.Rows.Count > 0 Then
            'اگر بود
        End If

        ' Nothing is written unless the user answers Yes; on No the database and the entry boxes
        ' stay unchanged, and db1_show and ne1 do not run.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            Dim myDataSet As New DataSet
            Dim dadapter As New SqlDataAdapter
            dadapter.SelectCommand = New SqlCommand
            dadapter.SelectCommand.Connection = Form_voroda.con
            dadapter.SelectCommand.CommandText = "SELECT * from groh_kala   where salmali=@salmali"
            dadapter.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            dadapter.SelectCommand.CommandType = CommandType.Text
            dadapter.Fill(myDataSet, "groh_kala")
            ' Sorting the view on code lets Find locate a row by code; Find returns -1 when no row
            ' matches, which selects the insert branch, and any index of 0 or more selects the
            ' update branch.
            Dim myview As New DataView(myDataSet.Tables("groh_kala"))
            myview.Sort = "code"
            Dim rowIndex As Integer = myview.Find(Val(TextBox1.Text))
            If rowIndex < 0 Then
                Dim cmd1 As SqlCommand = New SqlCommand
                cmd1.Connection = Form_voroda.con
                cmd1.CommandText = "insert into groh_kala(code,name,sharh,salmali,amval,khadamat)values(@code,@name,@sharh,@salmali,@amval,@khadamat)"

                ' Uses max_code_kol for the code when TextBox1 is blank; otherwise the typed text
                ' is passed as given.
                If Trim(TextBox1.Text) = "" Then
                    cmd1.Parameters.AddWithValue("@code", max_code_kol())
                Else
                    cmd1.Parameters.AddWithValue("@code", TextBox1.Text)
                End If
                cmd1.Parameters.AddWithValue("@name", TextBox2.Text)
                cmd1.Parameters.AddWithValue("@sharh", TextBox3.Text)
                ' The insert takes salmali from Form_main.TextBox5.Text, while both lookups filter
                ' on codesalmali.
                cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                ' ComboBox2 maps to the two flags: index 1 gives amval=1 and khadamat=0, index 2
                ' gives amval=0 and khadamat=1, and any other index, including 0 or -1 with
                ' nothing selected, gives 0 for both.
                If ComboBox2.SelectedIndex = 1 Then
                    cmd1.Parameters.AddWithValue("@amval", 1) 'checked
                Else : cmd1.Parameters.AddWithValue("@amval", 0)
                End If
                If ComboBox2.SelectedIndex = 2 Then
                    cmd1.Parameters.AddWithValue("@khadamat", 1) 'checked
                Else : cmd1.Parameters.AddWithValue("@khadamat", 0)
                End If
                cmd1.ExecuteNonQuery()
            End If
            If rowIndex >= 0 Then
                Dim cmd2 As New SqlCommand
                cmd2.Connection = Form_voroda.con
                ' Matches on both code and salmali, so only the row of the current codesalmali
                ' changes; the code itself is never rewritten, only name, sharh and the two flags.
                cmd2.CommandText = " update groh_kala set name=@name,sharh=@sharh,amval=@amval,khadamat=@khadamat where code=@code and salmali=@salmali"
                cmd2.Parameters.AddWithValue("@salmali", codesalmali)
                cmd2.CommandType = CommandType.Text
                cmd2.Parameters.AddWithValue("@name", TextBox2.Text)
                cmd2.Parameters.AddWithValue("@sharh", TextBox3.Text)
                If ComboBox2.SelectedIndex = 1 Then
                    cmd2.Parameters.AddWithValue("@amval", 1) 'checked
                Else : cmd2.Parameters.AddWithValue("@amval", 0)
                End If
                If ComboBox2.SelectedIndex = 2 Then
                    cmd2.Parameters.AddWithValue("@khadamat", 1) 'checked
                Else : cmd2.Parameters.AddWithValue("@khadamat", 0)
                End If
                cmd2.Parameters.AddWithValue("@code", TextBox1.Text)
                cmd2.ExecuteNonQuery()
            End If

            ' Both write branches end here, so db1_show and then ne1 run once after either an
            ' insert or an update.
            db1_show()
            ne1()

            dadapter = Nothing
            myDataSet = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Deletes a group code after three checks: TextBox1 is not empty (it is not trimmed), the code
    ''' exists for codesalmali, and no kala row uses it as code1. For example, if code 5 still has
    ''' two kala rows, an error dialog appears and nothing is deleted.
    ''' </summary>
    Private Sub del1()
        If TextBox1.Text <> "" Then

            Dim myDataSet As New DataSet
            Dim dadapter As New SqlDataAdapter
            dadapter.SelectCommand = New SqlCommand
            dadapter.SelectCommand.Connection = Form_voroda.con
            dadapter.SelectCommand.CommandText = "SELECT * FROM groh_kala  where salmali=@salmali"
            dadapter.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            dadapter.SelectCommand.CommandType = CommandType.Text
            dadapter.Fill(myDataSet, "groh_kala")
            Dim myview As New DataView(myDataSet.Tables("groh_kala"))
            myview.Sort = "code"
            ' Find uses the raw text here, whereas sabt1 passes Val of it.
            Dim rowIndex As Integer = myview.Find(TextBox1.Text)
            If rowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.ActiveControl = TextBox1
                Exit Sub
            Else : dadapter.SelectCommand = New SqlCommand
                dadapter.SelectCommand.Connection = Form_voroda.con
                dadapter.SelectCommand.CommandText = "SELECT * FROM kala where code1=@code1 and salmali=@salmali"
                dadapter.SelectCommand.Parameters.AddWithValue("@code1", TextBox1.Text)
                dadapter.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                dadapter.SelectCommand.CommandType = CommandType.Text
                dadapter.Fill(myDataSet, "kala")
                ' Only a group with zero kala rows reaches the confirmation; otherwise the Else
                ' branch reports that the code is in use.
                If myDataSet.Tables("kala").Rows.Count < 1 Then
                    Dim result As Windows.Forms.DialogResult
                    result = Pmsgbox.ShowMessage(1, "آیا می خواهید کذ " & TextBox1.Text & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    If result = Windows.Forms.DialogResult.Yes Then

                        Dim cmd3 As New SqlCommand
                        cmd3.Connection = Form_voroda.con
                        ' The delete is limited to the given code within the current salmali, so
                        ' the same code in other salmali values is kept.
                        cmd3.CommandText = " delete from groh_kala where  code=@code and salmali=@salmali"
                        cmd3.Parameters.AddWithValue("@salmali", codesalmali)
                        cmd3.CommandType = CommandType.Text
                        cmd3.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmd3.ExecuteNonQuery()
                        db1_show()
                        ne1()
                    End If
                Else : Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " برای کد کالا استفاده شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

            End If
            myDataSet = Nothing
        Else
            ' Reached when TextBox1 is empty; no query runs.
            Pmsgbox.ShowMessage(1, "لطفا کد گروه را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub



    ''' <summary>
    ''' On a tab change, runs db1_show and db2_show, puts the max_code_kol result into TextBox1 and
    ''' clears the kala entry boxes before moving focus.
    ''' </summary>
    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs)
        db1_show()
        db2_show()
        TextBox1.Text = max_code_kol()


        TextBox5.Clear()

        TextBox4.Clear()

        TextBox7.Clear()
        TextBox15.Clear()

        TextBox16.Clear()

        TextBox18.Clear()
        TextBox17.Clear()
        ' The Name must equal the padded literal exactly, spaces included; any other tab sends
        ' focus to TextBox5.
        If TabControl1.SelectedTab.Name = "         گروه کالا          " Then
            Me.ActiveControl = TextBox1
        Else : Me.ActiveControl = TextBox5
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both Button9 and ToolStripButton2 and closes the form.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter or Down moves on from the code1 box only when TextBox5 and TextBox4 are both
    ''' non-blank; each failure shows its own error dialog. F1 opens Form_list_groha modally.
    ''' </summary>
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox5.Text) <> "" Then
                If Trim(TextBox4.Text) <> "" Then
                    If Trim(TextBox7.Text) = "" Then
                        ' TextBox7 is filled with the next code2 only when empty, so a code2 the
                        ' user typed is kept.
                        TextBox7.Text = max_code_moein()
                    End If
                    Me.ActiveControl = TextBox7 : TextBox7.SelectAll()
                Else
                    Pmsgbox.ShowMessage(1, "کد گروه موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox5.SelectAll()
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        If e.KeyCode = Keys.F1 Then
            Form_list_groha.ShowDialog()
        End If
    End Sub
    Private Sub TextBox4_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox4.KeyDown
        ' Up always returns to TextBox5, but Enter or Down advances only when TextBox4 has text.
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox5 : TextBox5.SelectAll()
        End If

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And TextBox4.Text <> "" Then
            Me.ActiveControl = TextBox7 : TextBox7.SelectAll()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_list_groha.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Proposes the next code2 within code1 = TextBox5 for the current codesalmali. MAX always
    ''' returns one row, which is NULL when no kala rows match, so existing code2 values 3 and 7
    ''' give 8 and no rows give 1.
    ''' </summary>
    Private Function max_code_moein() As Integer
        Dim myDataSet11 As New DataSet
        Dim dadapter11 As New SqlDataAdapter


        dadapter11.SelectCommand = New SqlCommand
        dadapter11.SelectCommand.Connection = Form_voroda.con
        dadapter11.SelectCommand.CommandText = "SELECT max(code2) as [max] FROM kala where code1=@code1 and salmali=@salmali"
        dadapter11.SelectCommand.Parameters.AddWithValue("@code1", TextBox5.Text)
        dadapter11.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        dadapter11.SelectCommand.CommandType = CommandType.Text
        dadapter11.Fill(myDataSet11, "kala55")

        If IsDBNull(myDataSet11.Tables("kala55").Rows(0).Item(0)) = False Then
            max_code_moein = myDataSet11.Tables("kala55").Rows(0).Item(0) + 1
        Else
            max_code_moein = 1
        End If
        myDataSet11 = Nothing
    End Function
    ''' <summary>
    ''' Resets the kala entry area. When both TextBox4 and TextBox5 are filled, the group is kept,
    ''' the next code2 is proposed, focus goes to TextBox6 and db_show runs. Otherwise every field,
    ''' TextBox7 included, is cleared, focus returns to TextBox5 and db2_show runs.
    ''' </summary>
    Private Sub ne2()
        If TextBox4.Text <> "" And TextBox5.Text <> "" Then
            TextBox13.Text = ""
            TextBox14.Text = ""
            TextBox6.Clear()


            TextBox7.Text = max_code_moein()

            TextBox8.Clear()


            ComboBox1.Text = ""
            TextBox10.Clear()
            TextBox11.Clear()

            TextBox12.Clear()
            Me.ActiveControl = TextBox6 : TextBox6.SelectAll()

            ' The current grid row is deselected only when at least one row is displayed.
            If DataGridView2.DisplayedRowCount(True) > 0 Then DataGridView2.CurrentRow.Selected = False

            db_show()
            TextBox6.Focus()
        Else

            Me.ActiveControl = TextBox5


            TextBox13.Text = ""
            TextBox14.Text = ""
            TextBox6.Clear()

            TextBox7.Clear()

            TextBox8.Clear()


            ComboBox1.Text = ""
            TextBox10.Clear()
            TextBox11.Clear()

            TextBox12.Clear()
            TextBox18.Clear()
            TextBox17.Clear()
            TextBox5.SelectAll()
            If DataGridView2.DisplayedRowCount(True) > 0 Then DataGridView2.CurrentRow.Selected = False

            db2_show()

        End If

    End Sub

    ''' <summary>
    ''' For any key that is neither a digit nor backspace, KeyChar is overwritten so the original
    ''' character is not typed; TextBox8 uses the same rule.
    ''' </summary>
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress

        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress

        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Up returns to TextBox5; Enter or Down moves to TextBox6 only when the code2 box is non-blank
    ''' after Trim.
    ''' </summary>
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox5 : TextBox5.SelectAll()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            If Trim(TextBox7.Text) <> "" Then
                Me.ActiveControl = TextBox6
                TextBox6.SelectAll()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The description in TextBox6 must be non-blank before Enter or Down moves on to ComboBox1.
    ''' </summary>
    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox7
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            If Trim(TextBox6.Text) <> "" Then
                Me.ActiveControl = ComboBox1
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' TextBox8 moves on to TextBox13 without any check.
    ''' </summary>
    Private Sub TextBox8_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = ComboBox1
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox13
        End If
    End Sub

    ''' <summary>
    ''' On Enter or Down, commas are stripped, Val parses the number and Format regroups it with at
    ''' most two decimals, so "1,500" stays "1,500" and 1234.567 becomes "1,234.57".
    ''' </summary>
    Private Sub TextBox10_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox8
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox11
            TextBox10.Text = Format(Val(Replace(TextBox10.Text, ",", "")), "###,###,###,###,#.##")

        End If

    End Sub
    Private Sub TextBox11_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox10
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Same reformatting as TextBox10, but here the text is reformatted before focus moves
            ' to TextBox12.
            TextBox11.Text = Format(Val(Replace(TextBox11.Text, ",", "")), "###,###,###,###,#.##")
            Me.ActiveControl = TextBox12
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down hands focus to the navigator strip with SaveToolStripButton selected, so
    ''' saving is the next step; Up goes back to TextBox14.
    ''' </summary>
    Private Sub TextBox13_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox13.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox14
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' Up from TextBox12 goes to TextBox8, and Enter or Down reformats the amount and moves to
    ''' TextBox14.
    ''' </summary>
    Private Sub TextBox12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox8
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox14
            TextBox12.Text = Format(Val(Replace(TextBox12.Text, ",", "")), "###,###,###,###,#.##")
        End If
    End Sub
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged

    End Sub
    ''' <summary>
    ''' TextBox10 accepts digits, backspace and "." only, while TextBox11 below also accepts ",".
    ''' </summary>
    Private Sub TextBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox10.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            If e.KeyChar <> "." Then e.KeyChar = ""
        End If
    End Sub

    Private Sub TextBox11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox11.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles TextBox11.TextChanged

    End Sub
End Class
