' Manages an entry form whose rows are stored in g_anbar_m2 and keyed by salmali, code_g
' (TextBox1) and code_a (TextBox7), with r giving each row's position. The insert and delete menu
' handlers keep r numbered 1..n by shifting neighbouring rows with one UPDATE each, then call
' db_show to reload the grid. Edits go ahead only while TextBox10 is zero and TextBox1 still
' equals TextBox22. Printing, jumping to the lowest or highest code_g and the hasab_moein lookup
' all filter on the same keys, and Three turns numbers into Persian words.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports Janus.Windows.GridEX
Partial Public Class Form_Gabz_Anbar_magdari1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Across this file, TextBox1 holds code_g, TextBox7 holds code_a and TextBox10 holds a value
    ''' whose zero or empty state unlocks editing. TextBox14 receives the name found for the code in
    ''' TextBox11, and TextBox22 must equal TextBox1 before any change is allowed.
    ''' </summary>
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
 
    ''' <summary>
    ''' Builds Persian words for 0 to 999 from three digit slots: n(0) is hundreds, n(1) is tens and
    ''' n(2) is units. Each part after the hundreds is prefixed with " و ". Zero returns an empty
    ''' string and 100 returns early.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim sReturn As String = "", i As Long, n(2) As Byte, lenString As Long

        ' Str$ puts a leading space before a positive number, so Trim is needed to get a true
        ' digit count: 45 gives 2.
        lenString = Len(Trim(Str$(Number)))

        If Number = 0 Then
            Three = ""
            Exit Function
        End If

        If Number = 100 Then
            Three = "يكصد"
            Exit Function
        End If


        ' For numbers shorter than three digits the higher slots stay zero, so their Select Case
        ' blocks below add nothing.
        If lenString = 2 Then n(0) = 0
        If lenString = 1 Then n(0) = 0 : n(1) = 0

        For i = 1 To lenString

            ' Fills the slots from the right. For 45 (lenString 2), i=1 stores 5 in n(2) and i=2
            ' stores 4 in n(1).
            n(2 - i + 1) = CByte(Mid$(Trim(Str$(Number)), lenString - i + 1, 1))

        Next

        Select Case n(0)
            Case 1 : sReturn = "يكصد"
            Case 2 : sReturn = "دويست"
            Case 3 : sReturn = "سيصد"
            Case 4 : sReturn = "چهارصد"
            Case 5 : sReturn = "پانصد"
            Case 6 : sReturn = "ششصد"
            Case 7 : sReturn = "هفتصد"
            Case 8 : sReturn = "هشتصد"
            Case 9 : sReturn = "نهصد"
        End Select
        'Dahgan
        Select Case n(1)
            ' A tens digit of 1 produces a single teen word that already includes the units digit,
            ' which is why the units block below is skipped when n(1) = 1.
            Case 1
                 Select Case n(2)
                        Case 0 : sReturn &= " و ده"
                        Case 1 : sReturn &= " و يازده"
                        Case 2 : sReturn &= " و دوازده"
                        Case 3 : sReturn &= " و سيزده"
                        Case 4 : sReturn &= " و چهارده"
                        Case 5 : sReturn &= " و پانزده"
                        Case 6 : sReturn &= " و شانزده"
                        Case 7 : sReturn &= " و هفده"
                        Case 8 : sReturn &= " و هجده"
                        Case 9 : sReturn &= " و نوزده"
                    End Select
            Case 2 : sReturn &= " و بيست"
            Case 3 : sReturn &= " و سي"
            Case 4 : sReturn &= " و چهل"
            Case 5 : sReturn &= " و پنجاه"
            Case 6 : sReturn &= " و شصت"
            Case 7 : sReturn &= " و هفتاد"
            Case 8 : sReturn &= " و هشتاد"
            Case 9 : sReturn &= " و نود"
        End Select

        'Yakan
        If n(1) <> 1 Then
            Select Case n(2)
                Case 1 : sReturn &= " و يك"
                Case 2 : sReturn &= " و دو"
                Case 3 : sReturn &= " و سه"
                Case 4 : sReturn &= " و چهار"
                Case 5 : sReturn &= " و پنج"
                Case 6 : sReturn &= " و شش"
                Case 7 : sReturn &= " و هفت"
                Case 8 : sReturn &= " و هشت"
                Case 9 : sReturn &= " و نه"
            End Select
        End If
        ' With no hundreds word, the text starts with " و ", and Mid from position 4 drops those
        ' three characters. For 45 the text " و چهل و پنج" becomes "چهل و پنج". For 305, "سيصد و
        ' پنج" is kept as built.
        sReturn = IIf(lenString < 3, Mid$(sReturn, 4, Len(sReturn) - 3), sReturn)
        Three = sReturn
    End Function
   
    ''' <summary>
    ''' Prints the current form only when TextBox10 is at least 1, filtering the report to this
    ''' salmali, code_g and code_a. The viewer is shown modally. Once it closes, the report source
    ''' is cleared before the report is closed and disposed.
    ''' </summary>
    Private Sub print()
        Try

            If Val(Me.TextBox10.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "برگه شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            report.Load(Form_voroda.directory & "\report\gabz_a_m.rpt")
            rep_set.seting(report, "", "", "", "")
            report.RecordSelectionFormula = "{g_anbar_m.salmali}=" & codesalmali & " and {g_anbar_m.code_g}=" & Val(Me.TextBox1.Text) & " and {g_anbar_m.code_a}=" & Val(Me.TextBox7.Text)

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Print toolbar button; all the work happens in print.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub
    ''' <summary>
    ''' Inserts an empty row (tadad 0) at the current row's position, pushing that row and every row
    ''' after it down by one. This relies on the stored r values being 1..Rows.Count in grid order.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(Me.TextBox1.Text) <> "" Then
            If Val(Me.TextBox10.Text) = 0 Then
                If Me.DataGridView1.Rows.Count > 0 Then
                    Dim k As Integer = Me.DataGridView1.CurrentRow.Cells(0).Value
                    ' Shifts from the bottom up so that no two rows ever share an r. With rows
                    ' 1..4 and current row 2, the updates run 4→5, 3→4, 2→3, and the new row then
                    ' takes r=2. Going upward instead, 2→3 would be followed by the update of r=3,
                    ' which would catch both rows.
                    For i As Integer = Me.DataGridView1.Rows.Count To k Step -1

                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update g_anbar_m2 set r=@r  where  code_a=@code_a and code_g=@code_g and salmali=@salmali and r=@r_old"
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@r", i + 1)
                        cmd.Parameters.AddWithValue("@code_a", Val(Me.TextBox7.Text))
                        cmd.Parameters.AddWithValue("@code_g", Val(Me.TextBox1.Text))
                        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd.Parameters.AddWithValue("@r_old", i)
                        cmd.ExecuteNonQuery()
                    Next

                    Dim cmd2 As New SqlCommand
                    cmd2.Connection = Form_voroda.con
                    cmd2.CommandText = "insert into g_anbar_m2(salmali,code_g,r,tadad,code_a)values(@salmali,@code_g,@r,@tadad,@code_a)"
                    ' The salmali for the new row comes from Form_main.TextBox5, while the shift
                    ' updates filter on codesalmali.
                    cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd2.Parameters.AddWithValue("@code_g", Val(Me.TextBox1.Text))
                    cmd2.Parameters.AddWithValue("@r", Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString()))
                    cmd2.Parameters.AddWithValue("@tadad", 0)
                    cmd2.Parameters.AddWithValue("@code_a", Val(Me.TextBox7.Text))
                    cmd2.ExecuteNonQuery()

                    db_show()


                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the current row after a Yes/No prompt, then closes the gap by moving every later row
    ''' up by one. Like the insert, it works only while TextBox10 is zero.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(Me.TextBox10.Text) = 0 Then
            If Me.DataGridView1.Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & Me.DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " delete from g_anbar_m2 where r=@r and code_g=@code_g and code_a=@code_a and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@r", Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString()))
                    cmd.Parameters.AddWithValue("@code_g", Val(Me.TextBox1.Text))
                    cmd.Parameters.AddWithValue("@code_a", Val(Me.TextBox7.Text))
                    cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cmd.ExecuteNonQuery()
                    Dim da As New SqlDataAdapter
                    Dim ds As New DataSet
                    ' The grid has not been reloaded yet, so CurrentRow still shows the deleted
                    ' row's r, and renumbering starts just below it.
                    Dim suph As Integer = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString()) + 1

                    ' Runs in ascending order because each target slot has just been freed. With
                    ' rows 1..5 and row 3 deleted, the updates are 4→3 and then 5→4. If the
                    ' deleted row was the last one, the range is empty and nothing changes.
                    For i As Integer = suph To Me.DataGridView1.Rows.Count
                        Dim cmd2 As New SqlCommand
                        cmd2.Connection = Form_voroda.con
                        cmd2.CommandText = " update g_anbar_m2 set r=@r  where  code_a=@code_a and code_g=@code_g and salmali=@salmali and r=@r_old"
                        cmd2.CommandType = CommandType.Text
                        cmd2.Parameters.AddWithValue("@r", i - 1)
                        cmd2.Parameters.AddWithValue("@code_a", Val(Me.TextBox7.Text))
                        cmd2.Parameters.AddWithValue("@code_g", Val(Me.TextBox1.Text))
                        cmd2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd2.Parameters.AddWithValue("@r_old", i)
                        cmd2.ExecuteNonQuery()
                    Next
                    db_show()

                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    ''' <summary>
    ''' Each key release with non-blank text in TextBox1 calls insertaval, so typing a multi-digit
    ''' code triggers it once per keystroke.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If Trim(Me.TextBox1.Text) = "" Then Exit Sub
        insertaval()
    End Sub

    ''' <summary>
    ''' Opens the definition dialog only after the same TextBox1/TextBox22 match check used by the
    ''' editing handlers.
    ''' </summary>
    Private Sub تعریفکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکالاToolStripMenuItem.Click
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_kala_a.ShowDialog()
    End Sub

    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_anbar_a1.ShowDialog()
    End Sub

    ''' <summary>
    ''' F1 opens a selection dialog. For Enter or Down, the two conditions that follow are exact
    ''' opposites, so exactly one of them runs. It either accepts the code (TextBox14 has a name, or
    ''' TextBox11 is blank) and moves on through sabt1, or it rejects an unknown code by clearing
    ''' TextBox11 and keeping focus there.
    ''' </summary>
    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_a.ShowDialog()
        End If
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down) And (Trim(Me.TextBox14.Text) <> "" Or Trim(Me.TextBox11.Text) = "") Then
            Me.ActiveControl = TextBox15
            sabt1()
        End If
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down) And Trim(Me.TextBox14.Text) = "" And Trim(Me.TextBox11.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "محل مصرف موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox11.Clear()
            Me.TextBox11.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            Me.TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Discards any typed character that IsNumeric rejects, except Backspace, by replacing it with
    ''' Nothing.
    ''' </summary>
    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.KeyChar = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Looks up the typed code in hasab_moein under code1=101 for the current salmali and copies
    ''' column 2 of the first match into TextBox14. No match leaves TextBox14 empty, which the
    ''' KeyDown handler treats as an unknown code.
    ''' </summary>
    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        ' Clearing a lone "0" raises TextChanged again with empty text. Val("") is 0, so that
        ' second pass queries code2=0.
        If Trim(Me.TextBox11.Text) = "0" Then
            Me.TextBox11.Clear()
        End If

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali) and code1=101 and code2=@code2"
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.Parameters.AddWithValue("@code2", Val(Me.TextBox11.Text))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        If ds.Tables("hasab_moein").Rows.Count > 0 Then
            Me.TextBox14.Text = Trim(ds.Tables("hasab_moein").Rows(0).Item(2).ToString())
        Else
            Me.TextBox14.Text = ""

        End If
        ds = Nothing

    End Sub
    ''' <summary>
    ''' Jumps to the lowest code_g stored in g_anbar_m1 for this code_a and salmali. It is blocked
    ''' only when the form is open with rows and TextBox10 is empty, and if the query throws,
    ''' TextBox1 is cleared.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Trim(Me.TextBox10.Text) <> "" Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            Me.TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code_g) FROM  g_anbar_m1  where  code_a=" & Val(Me.TextBox7.Text) & " and salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString())
        Catch ex As Exception
            Me.TextBox1.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Same as the previous handler, but jumps to the highest code_g.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Trim(Me.TextBox10.Text) <> "" Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            Me.TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code_g) FROM  g_anbar_m1  where  code_a=" & Val(Me.TextBox7.Text) & " and salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString())
        Catch ex As Exception
            Me.TextBox1.Clear()
        End Try
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    ''' <summary>
    ''' Enter saves the line through insert1, moves focus to the grid's first cell and then calls
    ''' sabt1. The empty Catch covers an empty grid, where Rows(0) throws. Up returns to TextBox11
    ''' with its text selected.
    ''' </summary>
    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then
                Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            insert1()
            Try
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception

            End Try
            sabt1()
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox11
            TextBox11.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Locks TextBox1 exactly when the navigation buttons would refuse to move, which is when the
    ''' form has rows, TextBox1 is non-blank and TextBox10 is empty. This stops the code from being
    ''' changed while such a form is in progress.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Trim(Me.TextBox10.Text) <> "" Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
            Me.TextBox1.Enabled = True
        Else
            Me.TextBox1.Enabled = False
        End If
    End Sub

End Class
