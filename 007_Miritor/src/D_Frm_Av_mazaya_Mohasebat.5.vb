' Click handlers for an expression editor on this form. Each button appends one token to a pair of
' list boxes: one list holds the symbol form (such as "<", "and" or a digit) and the other holds a
' Persian display word, and the text boxes show each list joined into one string. RadioButton1
' sends digits, the decimal point and parentheses to ListBox1/ListBox2, and RadioButton2 sends
' them to ListBox3/ListBox4; those handlers then call bar(). The comparison and logic buttons
' always write to ListBox3/ListBox4 and rebuild TextBox3 and TextBox4 themselves. The back button
' drops the last token of the selected pair, so both lists of a pair have to stay the same length,
' item for item.
Imports Janus.Windows.GridEX
Imports Janus.Data
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.math
Imports Microsoft
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Partial Public Class D_Frm_Av_mazaya_Mohasebat
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Appends "&lt;" to the symbol list and its Persian word to the display list, then rebuilds
    ''' both text boxes from scratch. The comparison and logic handlers below repeat this pattern
    ''' with only the token changed, and none of them looks at the radio buttons.
    ''' </summary>
    Private Sub ButtonX12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kuchektarB.Click   ''کوچکتر  ، کوچک
        ' Returns early whenever the button is disabled, so calling the handler directly still
        ' respects the button's state.
        If kuchektarB.Enabled = False Then Exit Sub
        Dim i, j As Integer
        ListBox3.Items.Add("<")

        If ListBox3.Items.Count > 0 Then
            TextBox3.Text = ""
            ' TextBox3 is every token joined with no separator, so the items "1", "<", "5" give
            ' "1<5".
            For i = 0 To ListBox3.Items.Count - 1
                TextBox3.Text = TextBox3.Text & ListBox3.Items.Item(i)
            Next i
        End If

        ListBox4.Items.Add(" کوچکتر ")

        If ListBox4.Items.Count > 0 Then
            TextBox4.Text = ""
            For j = 0 To ListBox4.Items.Count - 1
                ' Val returns 0 for any item that does not start with a number, so words,
                ' parentheses and "." are added with a leading space while digits are glued on.
                ' For example, "1", "2", " کوچکتر " build "1", then "12", then "12 کوچکتر". A "0"
                ' digit also takes the spaced branch because Val("0") is 0.
                If Val(ListBox4.Items.Item(j)) = 0 Then
                    ' Trimming the accumulated text on each pass removes the leading space left by
                    ' a first non-numeric item once a second item follows it.
                    TextBox4.Text = Trim(TextBox4.Text) + " " + Trim(ListBox4.Items.Item(j))
                Else
                    TextBox4.Text = Trim(TextBox4.Text) + Trim(ListBox4.Items.Item(j))
                End If
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Same rebuild as the "&lt;" handler, with "&gt;" as the symbol token.
    ''' </summary>
    Private Sub ButtonX14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bozorgtarB.Click     ''بزرگتر  ، بزرگ
        If bozorgtarB.Enabled = False Then Exit Sub
        Dim i, j As Integer
        ListBox3.Items.Add(">")

        If ListBox3.Items.Count > 0 Then
            TextBox3.Text = ""
            For i = 0 To ListBox3.Items.Count - 1
                TextBox3.Text = TextBox3.Text & ListBox3.Items.Item(i)
            Next i
        End If

        ListBox4.Items.Add(" بزرگتر ")

        If ListBox4.Items.Count > 0 Then
            TextBox4.Text = ""
            For j = 0 To ListBox4.Items.Count - 1
                If Val(ListBox4.Items.Item(j)) = 0 Then
                    TextBox4.Text = Trim(TextBox4.Text) + " " + Trim(ListBox4.Items.Item(j))
                Else
                    TextBox4.Text = Trim(TextBox4.Text) + Trim(ListBox4.Items.Item(j))
                End If
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Same rebuild, with "&lt;&gt;" as the symbol token.
    ''' </summary>
    Private Sub ButtonX8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles namosaviB.Click    '' نا مساوی
        If namosaviB.Enabled = False Then Exit Sub
        Dim i, j As Integer
        ListBox3.Items.Add("<>")

        If ListBox3.Items.Count > 0 Then
            TextBox3.Text = ""
            For i = 0 To ListBox3.Items.Count - 1
                TextBox3.Text = TextBox3.Text & ListBox3.Items.Item(i)
            Next i
        End If

        ListBox4.Items.Add(" نا مساوی ")

        If ListBox4.Items.Count > 0 Then
            TextBox4.Text = ""
            For j = 0 To ListBox4.Items.Count - 1
                If Val(ListBox4.Items.Item(j)) = 0 Then
                    TextBox4.Text = Trim(TextBox4.Text) + " " + Trim(ListBox4.Items.Item(j))
                Else
                    TextBox4.Text = Trim(TextBox4.Text) + Trim(ListBox4.Items.Item(j))
                End If
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Unlike the comparison handlers, this one follows the radio buttons: the point goes to
    ''' whichever pair is selected, and bar() runs afterward instead of an inline rebuild.
    ''' </summary>
    Private Sub ButtonX_float_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_float.Click   '' نقطه اعشار
        If ButtonX_float.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add(".")
            ListBox2.Items.Add(".")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add(".")
            ListBox4.Items.Add(".")
        End If
        bar()
    End Sub

    ''' <summary>
    ''' Opening parenthesis, routed the same way as the decimal point. On the display side, Val
    ''' gives 0 for "(", so it is set off with a space.
    ''' </summary>
    Private Sub ButtonX18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX18.Click   '' پرانتز باز
        If ButtonX18.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("(")
            ListBox2.Items.Add("(")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("(")
            ListBox4.Items.Add("(")
        End If
        bar()
    End Sub

    ''' <summary>
    ''' Closing parenthesis, routed the same way as the opening one.
    ''' </summary>
    Private Sub ButtonX19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX19.Click   '' پرانتز بسته
        If ButtonX19.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add(")")
            ListBox2.Items.Add(")")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add(")")
            ListBox4.Items.Add(")")
        End If
        bar()
    End Sub

    Private Sub andB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles andB.Click   '' و
        If andB.Enabled = False Then Exit Sub
        ' Besides its own enabled state, this handler also refuses to run when ButtonX_4 is
        ' disabled, so its availability follows that digit button too.
        If ButtonX_4.Enabled = False Then Exit Sub


        Dim i, j As Integer
        ListBox3.Items.Add("and")

        If ListBox3.Items.Count > 0 Then
            TextBox3.Text = ""
            For i = 0 To ListBox3.Items.Count - 1
                TextBox3.Text = TextBox3.Text & ListBox3.Items.Item(i)
            Next i
        End If

        ListBox4.Items.Add(" و ")

        If ListBox4.Items.Count > 0 Then
            TextBox4.Text = ""
            For j = 0 To ListBox4.Items.Count - 1
                If Val(ListBox4.Items.Item(j)) = 0 Then
                    TextBox4.Text = Trim(TextBox4.Text) + " " + Trim(ListBox4.Items.Item(j))
                Else
                    TextBox4.Text = Trim(TextBox4.Text) + Trim(ListBox4.Items.Item(j))
                End If
            Next j
        End If
    End Sub
    ''' <summary>
    ''' Same rebuild as the other logic buttons, with "or" as the symbol token.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles orB.Click    ''یا
        If orB.Enabled = False Then Exit Sub
        Dim i, j As Integer
        ListBox3.Items.Add("or")

        If ListBox3.Items.Count > 0 Then
            TextBox3.Text = ""
            For i = 0 To ListBox3.Items.Count - 1
                TextBox3.Text = TextBox3.Text & ListBox3.Items.Item(i)
            Next i
        End If

        ListBox4.Items.Add(" یا ")

        If ListBox4.Items.Count > 0 Then
            TextBox4.Text = ""
            For j = 0 To ListBox4.Items.Count - 1
                If Val(ListBox4.Items.Item(j)) = 0 Then
                    TextBox4.Text = Trim(TextBox4.Text) + " " + Trim(ListBox4.Items.Item(j))
                Else
                    TextBox4.Text = Trim(TextBox4.Text) + Trim(ListBox4.Items.Item(j))
                End If
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Same rebuild, with "not" as the symbol token. It has no extra guard on another button,
    ''' unlike the and handler.
    ''' </summary>
    Private Sub notB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles notB.Click    ''مخالف  ، غیر
        If notB.Enabled = False Then Exit Sub
        Dim i, j As Integer
        ListBox3.Items.Add("not")

        If ListBox3.Items.Count > 0 Then
            TextBox3.Text = ""
            For i = 0 To ListBox3.Items.Count - 1
                TextBox3.Text = TextBox3.Text & ListBox3.Items.Item(i)
            Next i
        End If

        ListBox4.Items.Add(" مخالف ")

        If ListBox4.Items.Count > 0 Then
            TextBox4.Text = ""
            For j = 0 To ListBox4.Items.Count - 1
                If Val(ListBox4.Items.Item(j)) = 0 Then
                    TextBox4.Text = Trim(TextBox4.Text) + " " + Trim(ListBox4.Items.Item(j))
                Else
                    TextBox4.Text = Trim(TextBox4.Text) + Trim(ListBox4.Items.Item(j))
                End If
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Removes the last token from the pair chosen by the radio buttons. It rebuilds each list
    ''' through the s slots, then leaves the cleared text boxes for bar() to refresh.
    ''' </summary>
    Private Sub ButtonX_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_back.Click    ''بازنشانی - بازپس
        If ButtonX_back.Enabled = False Then Exit Sub
        Dim i, j As Integer
        If RadioButton1.Checked = True Then
            TextBox2.Text = ""
            TextBox1.Text = ""

            i = 0
            ' Empties slots 0 to 499 of s so that tokens left over from an earlier call are not
            ' added back.
            For i = 0 To 499
                s(i) = ""
            Next i

            ' With two or more items, every item except the last is copied into s. The list is
            ' then cleared and the non-empty slots are added back in order, which removes only the
            ' final token. An item that is an empty string would be dropped as well. With one item
            ' or none, the list is just emptied.
            If ListBox1.Items.Count > 1 Then
                For i = 0 To ListBox1.Items.Count - 2
                    s(i) = ListBox1.Items.Item(i)
                Next i
                ListBox1.Items.Clear()
                For i = 0 To 499
                    If s(i) <> "" Then ListBox1.Items.Add(s(i))
                Next i
            Else
                TextBox1.Text = ""
                ListBox1.Items.Clear()
            End If

            ' s is not reset before this pass, so the pass depends on ListBox2 holding as many
            ' items as ListBox1. The handlers in this file keep that by always adding to both
            ' lists of a pair together.
            If ListBox2.Items.Count > 1 Then
                For i = 0 To ListBox2.Items.Count - 2
                    s(i) = ListBox2.Items.Item(i)
                Next i
                ListBox2.Items.Clear()
                For i = 0 To 499
                    If s(i) <> "" Then ListBox2.Items.Add(s(i))
                Next i
            Else
                TextBox2.Text = ""
                ListBox2.Items.Clear()
            End If

        End If


        ' The RadioButton2 branch repeats the same steps for ListBox3 and ListBox4, after clearing
        ' TextBox3 and TextBox4.
        If RadioButton2.Checked = True Then
            TextBox3.Text = ""
            TextBox4.Text = ""
            j = 0
            For j = 0 To 499
                s(j) = ""
            Next j

            ' For example, the items "1", "<", "5" become "1", "<". Applied to the display list,
            ' this drops "5" as well, so the two lists stay aligned.
            If ListBox3.Items.Count > 1 Then
                For j = 0 To ListBox3.Items.Count - 2
                    s(j) = ListBox3.Items.Item(j)
                Next j
                ListBox3.Items.Clear()
                For j = 0 To 499
                    If s(j) <> "" Then ListBox3.Items.Add(s(j))
                Next j
            Else
                TextBox3.Text = ""
                ListBox3.Items.Clear()
            End If

            If ListBox4.Items.Count > 1 Then
                For j = 0 To ListBox4.Items.Count - 2
                    s(j) = ListBox4.Items.Item(j)
                Next j
                ListBox4.Items.Clear()
                For j = 0 To 499
                    If s(j) <> "" Then ListBox4.Items.Add(s(j))
                Next j
            Else
                TextBox4.Text = ""
                ListBox4.Items.Clear()
            End If
        End If
        ' bar() runs after either branch, and it also runs when neither radio button is checked
        ' and nothing was removed.
        bar()
    End Sub

    ''' <summary>
    ''' Each digit handler adds its digit to both lists of the selected pair. If neither radio
    ''' button is checked, nothing is added, but bar() still runs.
    ''' </summary>
    Private Sub ButtonX_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_0.Click    ''عدد 0
        If ButtonX_0.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("0")
            ListBox2.Items.Add("0")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("0")
            ListBox4.Items.Add("0")
        End If
        bar()
    End Sub

    ''' <summary>
    ''' Same as the 0 handler, with the token "1".
    ''' </summary>
    Private Sub ButtonX_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_1.Click    ''عدد 1
        If ButtonX_1.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("1")
            ListBox2.Items.Add("1")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("1")
            ListBox4.Items.Add("1")
        End If
        bar()
    End Sub

    Private Sub ButtonX_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_2.Click    ''عدد 2
        If ButtonX_2.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("2")
            ListBox2.Items.Add("2")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("2")
            ListBox4.Items.Add("2")
        End If
        bar()
    End Sub

    Private Sub ButtonX_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_3.Click    ''عدد 3
        If ButtonX_3.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("3")
            ListBox2.Items.Add("3")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("3")
            ListBox4.Items.Add("3")
        End If
        bar()
    End Sub

    ''' <summary>
    ''' Same routing as the other digits. Note that disabling this button also blocks the and
    ''' handler, which checks its Enabled state.
    ''' </summary>
    Private Sub ButtonX_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_4.Click    ''عدد 4
        If ButtonX_4.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("4")
            ListBox2.Items.Add("4")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("4")
            ListBox4.Items.Add("4")
        End If
        bar()
    End Sub

    Private Sub ButtonX_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_6.Click    ''عدد 6
        If ButtonX_6.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("6")
            ListBox2.Items.Add("6")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("6")
            ListBox4.Items.Add("6")
        End If
        bar()
    End Sub

    Private Sub ButtonX_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_7.Click    ''عدد 7
        If ButtonX_7.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("7")
            ListBox2.Items.Add("7")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("7")
            ListBox4.Items.Add("7")
        End If
        bar()
    End Sub

    Private Sub ButtonX_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_8.Click    ''عدد 8
        If ButtonX_8.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("8")
            ListBox2.Items.Add("8")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("8")
            ListBox4.Items.Add("8")
        End If
        bar()
    End Sub

    Private Sub ButtonX_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_9.Click    ''عدد 9
        If ButtonX_9.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("9")
            ListBox2.Items.Add("9")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("9")
            ListBox4.Items.Add("9")
        End If
        bar()
    End Sub

    ''' <summary>
    ''' Same as the other digit handlers, with the token "5"; its place after 9 in the file has no
    ''' effect on behaviour.
    ''' </summary>
    Private Sub ButtonX_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_5.Click    ''عدد 5
        If ButtonX_5.Enabled = False Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("5")
            ListBox2.Items.Add("5")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("5")
            ListBox4.Items.Add("5")
        End If
        bar()
    End Sub

    ''' <summary>
    ''' Closes the form. The token lists are not saved anywhere by this handler.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Me.Close()
    End Sub


End Class
