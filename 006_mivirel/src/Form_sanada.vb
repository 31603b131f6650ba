' Drives a form whose grid holds a number in cell 5 and a Persian text label in cell 6 of each
' row, keyed by the number typed into TextBox1. When the form is first shown, a zero number sends
' control to ne(). Otherwise, for each of seven other forms that is visible, every grid row whose
' number and label match that form's TextBox1 and label is selected, and TextBox1 is copied into
' TextBox6. Keys pressed in TextBox1 move focus to TextBox2, fill the number from code_max or
' code_min, or call max and min. A helper turns a yyyy/MM/dd Persian calendar string into a
' Gregorian short date string.
Imports System.Globalization

Partial Public Class Form_sanada
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shown reads cell index 5 as a number through Val and cell index 6 as a trimmed label. Every
    ''' row needs non-Nothing values in both cells, because .Value.ToString is called on each.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CopyToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PasteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Both a and j are reset each time Shown runs: j to -1 first and a to 0 last.
    ''' </summary>
    Dim a As Integer
    Dim j As Integer


    Private Sub Form_sanad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Runs after the form is first displayed, so the grid and the other forms' TextBox1 values are
    ''' read as they stand at that moment rather than at Load.
    ''' </summary>
    Private Sub Form14_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.j = -1
        '===================================================== shomareh safe

        If Val(Me.TextBox1.Text) = 0 Then
            ' Empty, zero or non-numeric text in TextBox1 all take this path, since Val returns 0
            ' for each, and row matching is skipped entirely.
            Me.ne()

        Else

            ' The seven blocks below are independent Ifs, so when several source forms are visible
            ' at once, all of their matches stay selected together.
            If Me.DataGridView1.RowCount > 0 Then
                If Form_factor_kharid_a.Visible Then
                    For s = 0 To Me.DataGridView1.RowCount - 1
                        ' Val compares the two values as numbers, so cell text "007" matches a
                        ' TextBox1 of "7". The loop does not stop at the first hit, so every
                        ' matching row is selected and TextBox6 is rewritten with the same text
                        ' each time.
                        If Val(Me.DataGridView1.Rows.Item(s).Cells(5).Value.ToString) = Val(Form_factor_kharid_a.TextBox1.Text) And Trim(Me.DataGridView1.Rows.Item(s).Cells(6).Value.ToString) = "خريد" Then
                            Me.DataGridView1.Rows(s).Selected = True
                            Me.TextBox6.Text = Me.TextBox1.Text
                        End If
                    Next
                    ' Deselects cell 0 of row 0 only when the grid has more than two rows; with
                    ' one or two rows that cell stays selected alongside any matched rows.
                    If Me.DataGridView1.RowCount > 2 Then Me.DataGridView1.Rows(0).Cells(0).Selected = False
                End If
                If Form_factor_b_kharid_A.Visible Then
                    For s = 0 To Me.DataGridView1.RowCount - 1
                        If Val(Me.DataGridView1.Rows.Item(s).Cells(5).Value.ToString) = Val(Form_factor_b_kharid_A.TextBox1.Text) And Trim(Me.DataGridView1.Rows.Item(s).Cells(6).Value.ToString) = "بر خريد" Then
                            Me.DataGridView1.Rows(s).Selected = True
                            Me.TextBox6.Text = Me.TextBox1.Text
                        End If
                    Next
                    If Me.DataGridView1.RowCount > 2 Then Me.DataGridView1.Rows(0).Cells(0).Selected = False
                End If

                ' Same pattern as the blocks above, with a different source form and a different
                ' label required in cell 6.
                If Form_factor_forosh_a.Visible Then
                    For s = 0 To Me.DataGridView1.RowCount - 1

                        If Val(Me.DataGridView1.Rows.Item(s).Cells(5).Value.ToString) = Val(Form_factor_forosh_a.TextBox1.Text) And Trim(Me.DataGridView1.Rows.Item(s).Cells(6).Value.ToString) = "فروش" Then
                            Me.DataGridView1.Rows(s).Selected = True
                            Me.TextBox6.Text = Me.TextBox1.Text
                        End If
                    Next
                    If Me.DataGridView1.RowCount > 2 Then Me.DataGridView1.Rows(0).Cells(0).Selected = False
                End If
                If Form_factor_b_forosh_a.Visible Then
                    For s = 0 To Me.DataGridView1.RowCount - 1

                        If Val(Me.DataGridView1.Rows.Item(s).Cells(5).Value.ToString) = Val(Form_factor_b_forosh_a.TextBox1.Text) And Trim(Me.DataGridView1.Rows.Item(s).Cells(6).Value.ToString) = "بر فروش" Then
                            Me.DataGridView1.Rows(s).Selected = True
                            Me.TextBox6.Text = Me.TextBox1.Text
                        End If
                    Next
                    If Me.DataGridView1.RowCount > 2 Then Me.DataGridView1.Rows(0).Cells(0).Selected = False
                End If


                ' This block and the two after it repeat the match-and-select loop for the
                ' remaining three source forms, each with its own label.
                If Form_havala_masraf_dakhalia.Visible Then
                    For s = 0 To Me.DataGridView1.RowCount - 1

                        If Val(Me.DataGridView1.Rows.Item(s).Cells(5).Value.ToString) = Val(Form_havala_masraf_dakhalia.TextBox1.Text) And Trim(Me.DataGridView1.Rows.Item(s).Cells(6).Value.ToString) = "ح.م.د" Then
                            Me.DataGridView1.Rows(s).Selected = True
                            Me.TextBox6.Text = Me.TextBox1.Text
                        End If
                    Next
                    If Me.DataGridView1.RowCount > 2 Then Me.DataGridView1.Rows(0).Cells(0).Selected = False
                End If

                If Form_daryaft_a.Visible Then
                    For s = 0 To Me.DataGridView1.RowCount - 1
                        If Val(Me.DataGridView1.Rows.Item(s).Cells(5).Value.ToString) = Val(Form_daryaft_a.TextBox1.Text) And Trim(Me.DataGridView1.Rows.Item(s).Cells(6).Value.ToString) = "دريافت" Then
                            Me.DataGridView1.Rows(s).Selected = True
                            Me.TextBox6.Text = Me.TextBox1.Text
                        End If
                    Next
                    If Me.DataGridView1.RowCount > 2 Then Me.DataGridView1.Rows(0).Cells(0).Selected = False
                End If
                If Form_pardakhta.Visible Then
                    For s = 0 To Me.DataGridView1.RowCount - 1
                        If Val(Me.DataGridView1.Rows.Item(s).Cells(5).Value.ToString) = Val(Form_pardakhta.TextBox1.Text) And Trim(Me.DataGridView1.Rows.Item(s).Cells(6).Value.ToString) = "پرداخت" Then
                            Me.DataGridView1.Rows(s).Selected = True
                            Me.TextBox6.Text = Me.TextBox1.Text
                        End If
                    Next
                    If Me.DataGridView1.RowCount > 2 Then Me.DataGridView1.Rows(0).Cells(0).Selected = False
                End If
            End If



        End If
        '--------------------------------------------------------------------------
        Dim rowStyle As New DataGridViewCellStyle
        rowStyle.Alignment = DataGridViewContentAlignment.BottomRight

        Dim alternatingStyle As New DataGridViewCellStyle
        alternatingStyle.BackColor = Color.WhiteSmoke
        ' Only the alternating style is assigned to the grid, so rows with odd indexes get a
        ' WhiteSmoke background.
        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingStyle
        'تغير رنگ رديف
        Dim columnStyle As New DataGridViewCellStyle
        Me.a = 0
        '------------------
    End Sub


    ''' <summary>
    ''' Returns the Gregorian date in the current culture's short date format, or the string "0" on
    ''' any failure, so callers test for "0" rather than catching exceptions.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        ' Only slashes are stripped before the numeric check. A Nothing argument throws at this
        ' Replace call, which sits outside the Try.
        If IsNumeric(ShamsiDate.Replace("/", "")) = False Then
            Return 0
        End If
        Try
            ' Ten characters fits yyyy/MM/dd. The slices below read the year from positions 0–3,
            ' the month from 5–6 and the day from 8–9, and never look at positions 4 and 7.
            If ShamsiDate.Length <> 10 Then
                Return 0
            End If
            Dim thisDate As DateTime
            Dim thisShamsiCal As PersianCalendar
            thisShamsiCal = New PersianCalendar()
            ' The substrings are converted implicitly to Integer. An out-of-range part, such as
            ' month 13, makes ToDateTime throw, and the Catch turns that into "0".
            thisDate = thisShamsiCal.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, PersianCalendar.PersianEra)
            Return thisDate.ToShortDateString
        Catch ex As Exception
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Each key is tested in its own If, but KeyCode holds a single key, so at most one branch runs
    ''' per press.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        ' Enter and Down both hand focus to TextBox2 and select its whole text, so typing there
        ' replaces the old value.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = Me.TextBox2
            TextBox2.SelectAll()
        End If
        If e.KeyCode = Keys.End Then
            ' The result is written back as text. For example, if code_max() returns 120, TextBox1
            ' shows 119.
            Me.TextBox1.Text = code_max() - 1
        End If
        ' Home writes code_min() unchanged, with no offset, unlike End.
        If e.KeyCode = Keys.Home Then Me.TextBox1.Text = code_min()


        ' PageUp and PageDown call max and min directly and do not write TextBox1 here.
        If e.KeyCode = Keys.PageUp Then
            max()
        End If
        If e.KeyCode = Keys.PageDown Then
            min()
        End If
    End Sub


End Class
