' Collects filter criteria for a list of income records and turns them into a SQL condition
' fragment. Text boxes t1/t2 (code_d range), t5/t6 (sanad range), t7/t8 (range for the per-code
' sum of mablag_chek) and t9 (text in sharh) feed btnclik. btnclik appends one " and ..." clause
' per filled pair to the public Shart, calls db_show on Form_Kh_moro_Daramad1 and closes this
' form. Key handlers keep the boxes numeric, mirror each lower bound into its upper bound, and
' move focus down the chain t1 to t9 to Button3 on Enter or Down.
Option Compare Text
Imports System.Data.SqlClient
Public Class Form_Kh_filter_Daramad
    ''' <summary>
    ''' The connection string is read from the main form's TextBox1 when this form is created.
    ''' </summary>
    Dim con As New SqlConnection(Trim(Form_Main_mali_a1.TextBox1.Text))
    ''' <summary>
    ''' Starts empty or with clauses that each begin with " and ", so it can be appended to an
    ''' existing WHERE condition.
    ''' </summary>
    Public Shart As String
    Private Sub btnclik()
        ' Cleared first so clauses from an earlier run do not pile up.
        Shart = ""
        If Trim(t7.Text) <> "" And Trim(t8.Text) <> "" Then
            ' Commas from the display formatting are stripped before conversion, e.g. "1,000" and
            ' "5,000" give HAVING SUM(mablag_chek) between 1000 and 5000, limited to the year in
            ' set_data.id_salmali. If either bound is zero, no amount clause is added.
            If CDec(Replace(t7.Text, ",", "")) <> 0 And CDec(Replace(t8.Text, ",", "")) <> 0 Then Shart = Shart & " and code_d in (SELECT code_d   from daramad2   where  salmali=" & set_data.id_salmali & "  GROUP BY code_d  HAVING    SUM(mablag_chek) between " & CDec(Replace(t7.Text, ",", "")) & " and " & CDec(Replace(t8.Text, ",", "")) & " )  "
        End If
        ' Single quotes are doubled so the text stays inside the literal. N makes it a Unicode
        ' literal, and the % on both sides matches the text anywhere in sharh.
        If Trim(t9.Text) <> "" Then Shart = Shart & " and " & ClsFunction.toPersianSQL("  sharh like N'%" & Replace(t9.Text, "'", "''") & "%'")
        ' CDec normalises the digits, e.g. "007" becomes '7'. The range is inclusive and is added
        ' only when both ends are filled.
        If Trim(t1.Text) <> "" And Trim(t2.Text) <> "" Then Shart = Shart & " and code_d between '" & CDec(t1.Text) & "' and '" & CDec(t2.Text) & "'"
        If Trim(t5.Text) <> "" And Trim(t6.Text) <> "" Then Shart = Shart & " and sanad between '" & CDec(t5.Text) & "' and '" & CDec(t6.Text) & "'"
        ' Shart must be complete before db_show runs.
        Form_Kh_moro_Daramad1.db_show()
        Me.Close()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call btnclik()
    End Sub
    ''' <summary>
    ''' Clears t3, t4 and t7 to t9 but leaves t1, t2, t5 and t6 as they were. t1 is then selected so
    ''' new typing replaces its old value.
    ''' </summary>
    Public Sub reset()
        t9.Clear()
        t8.Clear()
        t7.Clear()

        t4.Text = ""

        t3.Text = ""


        Me.ActiveControl = t1
        t1.SelectAll()
    End Sub
    Private Sub Form_filter_asnad_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    ''' <summary>
    ''' Runs each time the form is shown, so the form always opens on the cleared state and has
    ''' focus on t1.
    ''' </summary>
    Private Sub Formجستجو_سند17_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Call reset()
    End Sub
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t7.TextChanged
        If Trim(Replace(t7.Text, ",", "")) = "" Then Exit Sub
        ' Adds digit grouping, e.g. "12345" becomes "12,345". Assigning Text moves the caret, so
        ' it is put back at the end. The copy into t8 makes the upper bound default to the lower
        ' one.
        t7.Text = Format(CDec(Replace(t7.Text, ",", "")), "###,###,###,###,###,###,###,###,###,###,###,###")
        t7.SelectionStart = Len(t7.Text)
        t8.Text = t7.Text

    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t8.TextChanged
        If Trim(Replace(t8.Text, ",", "")) = "" Then Exit Sub
        t8.Text = Format(CDec(Replace(t8.Text, ",", "")), "###,###,###,###,###,###,###,###,###,###,###,###")
        t8.SelectionStart = Len(t8.Text)
    End Sub
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t7.KeyPress
        ' Swallows any key that is not a digit or backspace, so commas reach these boxes only
        ' through the formatting above.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t8.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress, t2.KeyPress, t5.KeyPress, t6.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        ' Applies a date mask to the digits with slashes removed, e.g. "14020101" becomes
        ' "1402/01/01", and copies the result into t4.
        t3.Text = Format(Val(Replace(t3.Text, "/", "")), "####/##/##")
        t3.SelectionStart = Len(t3.Text)
        t4.Text = t3.Text
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        t4.Text = Format(Val(Replace(t4.Text, "/", "")), "####/##/##")
        t4.SelectionStart = Len(t4.Text)
    End Sub
    Private Sub T1_KeyDown( _
   ByVal sender As Object, _
   ByVal e As System.Windows.Forms.KeyEventArgs _
   ) Handles t1.KeyDown
        ' Enter or Down steps forward through the fields and Up steps back, giving keyboard-only
        ' navigation across all boxes.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t2.Focus()
        End If
    End Sub
    Private Sub T2_KeyDown( _
   ByVal sender As Object, _
   ByVal e As System.Windows.Forms.KeyEventArgs _
   ) Handles t2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = t3
        End If
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
    End Sub
    Private Sub T3_KeyDown( _
  ByVal sender As Object, _
  ByVal e As System.Windows.Forms.KeyEventArgs _
  ) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            t2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t4.Focus()
        End If
    End Sub
    Private Sub T4_KeyDown( _
   ByVal sender As Object, _
   ByVal e As System.Windows.Forms.KeyEventArgs _
   ) Handles t4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = t5
        End If
        If e.KeyCode = Keys.Up Then
            t3.Focus()
        End If
    End Sub
    Private Sub t5_KeyDown( _
 ByVal sender As Object, _
 ByVal e As System.Windows.Forms.KeyEventArgs _
 ) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then
            t4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t6.Focus()
        End If
    End Sub
    Private Sub t6_KeyDown( _
 ByVal sender As Object, _
 ByVal e As System.Windows.Forms.KeyEventArgs _
 ) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then
            t5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t7.Focus()
        End If
    End Sub
    Private Sub T7_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs _
    ) Handles t7.KeyDown
        If e.KeyCode = Keys.Up Then
            t6.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t8.Focus()
        End If
    End Sub
    Private Sub T8_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs _
    ) Handles t8.KeyDown
        If e.KeyCode = Keys.Up Then
            t7.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t9.Focus()
        End If
    End Sub

    Private Sub t9_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs _
    ) Handles t9.KeyDown
        If e.KeyCode = Keys.Up Then
            t8.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Button3.Focus()
        End If
    End Sub
  
    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        ' Mirrors t1 into t2, so one entry filters on a single code_d. Type into t2 afterwards to
        ' widen the range.
        t2.Text = t1.Text
    End Sub
    Private Sub TextBox8_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        ' Same mirroring for the sanad range.
        t6.Text = t5.Text
    End Sub

    Private Sub Form_Kh_filter_Daramad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' 114 is the key code of F3, which runs the filter like Button3.
        If e.KeyCode = 114 Then
            Call btnclik()
        End If
    End Sub

End Class
