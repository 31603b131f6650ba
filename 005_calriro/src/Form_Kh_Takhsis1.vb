' Drives a data-entry form for Takhsis1 records, each numbered by a code in t1 and dated in t2,
' with every query scoped by id_salmali and the code_a, code_sh, code_b, code_da and code_dy
' values. Keyboard focus moves t1 → t2 → t7 → t3, and each step forward is gated: leaving t1
' requires test_shabake to find no other user holding the same record open, and leaving t2
' requires date1 to accept the date. When t1 is blank, max_code supplies the number a new record
' would take so date1 can still find its neighbours. Closing is refused while a numbered form has
' grid rows but t4 is blank. Option Compare Text makes the plain string comparisons in date1 use
' text ordering.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_Kh_Takhsis1
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Grid columns for DataGridView1, whose row count decides in FormClosing whether the form may
    ''' close.
    ''' </summary>
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region

    Private Sub Form_Kh_Darkhast_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        t1.Clear()
    End Sub

    Private Sub Form_Kh_Darkhast_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing goes ahead if t4 has text, t1 is blank or the grid is empty; otherwise a message
        ' naming the form number is shown and the close is cancelled. For example, with t1 = "12",
        ' t4 blank and one grid row, the form stays open. When AllowUserToAddRows is on,
        ' Rows.Count also counts the blank new row.
        If Not (Trim(t4.Text) = "") Or Trim(t1.Text) = "" Or DataGridView1.Rows.Count = 0 Then Exit Sub
        Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        e.Cancel = True
    End Sub

    Private Sub Form_Kh_Darkhast_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' These shortcuts reach the form while a child control has focus only if KeyPreview is
        ' set; F5, F4 and F8 call the toolbar click handlers directly with Nothing for sender and
        ' e.
        With e
            If .KeyCode = Keys.F2 Then reset()
            If .KeyCode = Keys.Escape Then Me.Close()
            If .KeyCode = Keys.F5 Then ToolStripButton4_Click(Nothing, Nothing)
            If .KeyCode = Keys.F4 Then SaveToolStripButton_Click(Nothing, Nothing)
            If .KeyCode = Keys.F8 Then Call ToolStripButton1_Click(Nothing, Nothing)
        End With
    End Sub

    Private Sub Form_Kh_Darkhast_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset()

    End Sub


    Private Sub reset()
        ' Assigning a space before clearing makes the text really change even when t1 was already
        ' empty, so TextChanged is raised on every reset. The caret then goes to the date box,
        ' leaving t1 empty to mean an unsaved record.
        t1.Text = " "
        t1.Clear()
        t2.Focus()
    End Sub


    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub
    Private Function max_code() As Integer
        Dim dtable As New DataTable
        ' An aggregate with no GROUP BY returns one row even when nothing matches; MAX is then
        ' NULL, its ToString is empty, Val gives 0 and the result is 1. With a current maximum of
        ' 41 the result is 42.
        dtable = objDbfunctions.FunQry("SELECT max(code_d) as [max] FROM  Takhsis1  where salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dtable.Rows.Count > 0 Then
            Return Val(dtable.Rows(0).Item(0).ToString) + 1
        Else
            ' Reached only if FunQry hands back a table with no rows.
            Return 1
        End If
    End Function

    Private Function date1() As Boolean
        Dim dif1 As Integer
        Dim dif2 As Integer
        ' Returns False after the message, since no Return runs on this path; the date is only
        ' checked after tabdil has converted it.
        If Not (IsDate(tabdil(t2.Text))) Then
            Pmsgbox.showmessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else


            Dim adpt As New SqlDataAdapter
            Dim ds As New DataSet
            adpt.SelectCommand = New SqlCommand
            adpt.SelectCommand.Connection = setcon()
            ' Loads the fiscal-year row for the current scope; columns 2 and 3 are read below as
            ' the range's start and end. Row 0 is read outside any Try, so a missing row throws at
            ' the range test.
            adpt.SelectCommand.CommandText = "SELECT *FROM sal_mali where code='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "
            adpt.SelectCommand.CommandType = CommandType.Text
            adpt.Fill(ds, "sal_mali1")

            Try
                dif1 = DateDiff("d", tabdil(t2.Text), tabdil(ds.Tables("sal_mali1").Rows(0).Item(2).ToString))
                dif2 = DateDiff("d", tabdil(t2.Text), tabdil(ds.Tables("sal_mali1").Rows(0).Item(3).ToString))
            Catch ex As Exception

            End Try

            ' Trimmed text comparison, under Option Compare Text, so the range check matches date
            ' order only when the stored bounds and the entry share the same fixed-width layout.
            If Trim(t2.Text) >= Trim(ds.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(t2.Text) <= Trim(ds.Tables("sal_mali1").Rows(0).Item(3).ToString) Then
                ' A blank t1 means a new record, so its neighbours are found around the code
                ' max_code would assign; otherwise around the code already typed in t1.
                If Trim(t1.Text) = "" Then

                    ' Latest date among records with lower codes; max_code runs once here and
                    ' again for the next query.
                    adpt.SelectCommand.CommandText = "SELECT max(date)  FROM  Takhsis1  where code_d<'" & max_code() & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "

                    adpt.SelectCommand.CommandType = CommandType.Text
                    adpt.Fill(ds, "max")


                    ' Earliest date among records with higher codes.
                    adpt.SelectCommand.CommandText = "SELECT min(date)  FROM  Takhsis1  where code_d>'" & max_code() & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "

                    adpt.SelectCommand.CommandType = CommandType.Text
                    adpt.Fill(ds, "min")

                Else

                    adpt.SelectCommand.CommandText = "SELECT max(date)  FROM  Takhsis1  where code_d<'" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "

                    adpt.SelectCommand.CommandType = CommandType.Text
                    adpt.Fill(ds, "max")

                    adpt.SelectCommand.CommandText = "SELECT min(date)  FROM  Takhsis1  where code_d>'" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "

                    adpt.SelectCommand.CommandType = CommandType.Text
                    adpt.Fill(ds, "min")
                End If

                ' Four cases follow: both neighbours exist, only an earlier one, only a later one,
                ' or neither. The date must not precede the earlier record's date or pass the
                ' later one's, and a date after date_roze needs a Yes from the user.
                If Not IsDBNull(ds.Tables("max").Rows(0).Item(0)) Then
                    If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                        If tabdil(t2.Text) >= tabdil(CStr(ds.Tables("max").Rows(0).Item(0))) Then
                            If tabdil(t2.Text) <= tabdil(CStr(ds.Tables("min").Rows(0).Item(0))) Then
                                If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                                    ' On No, no Return runs, so the function ends returning False
                                    ' and t2 keeps focus.
                                    If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                        Return True

                                    End If
                                Else
                                    Return True
                                End If


                            Else
                                ' Ordering problems here only warn: the function still returns
                                ' True and focus moves on.
                                Pmsgbox.showmessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Return True
                            End If
                        Else
                            Pmsgbox.showmessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Return True
                        End If

                    Else
                        ' Only earlier records exist, so just the lower bound and the date_roze
                        ' check apply.
                        If tabdil(t2.Text) >= tabdil(CStr(ds.Tables("max").Rows(0).Item(0))) Then
                            If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                    Return True
                                End If
                            Else
                                Return True
                            End If

                        Else
                            Pmsgbox.showmessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Return True
                        End If

                    End If
                Else
                    ' Only later records exist, so just the upper bound and the date_roze check
                    ' apply.
                    If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                        If tabdil(t2.Text) <= tabdil(CStr(ds.Tables("min").Rows(0).Item(0))) Then
                            If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                    Return True
                                End If
                            Else
                                Return True
                            End If

                        Else
                            Pmsgbox.showmessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Return True
                        End If
                    Else
                        ' No neighbouring records, so only the check against date_roze remains.
                        If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                Return True
                            End If
                        Else
                            Return True
                        End If
                    End If
                End If
            Else
                ' Outside the fiscal year is the one range failure that returns False after its
                ' message.
                date1 = False
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Function

    Private Function test_shabake() As Boolean

        ' Defaults to True, so a blank t1, a new record, is never blocked.
        test_shabake = True
        If Not (Trim(t1.Text) = "") Then
            Dim dt As New DataTable


            ' Looks in FrmFlagShow for this form name and record code held by any user other than
            ' the current code, within the same fiscal year and scope.
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code & " and code =" & Val(t1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then

                ' A match is ignored when t1 equals TextBox22's text; otherwise the holder's name
                ' is kept in namekarbar for the caller's message.
                If Not (Trim(t1.Text) = Trim(TextBox22.Text)) Then
                    namekarbar = Trim(dt.Rows(0).Item("NameKarbar").ToString)
                    test_shabake = False
                End If
            End If
        End If

    End Function
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            ' test_shabake must run before the message is built, because it is what fills
            ' namekarbar.
            If Not (test_shabake()) Then
                Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If
            t2.Focus()
            t2.SelectAll()
        Else
            ' Any key other than Enter or Down keeps focus in t1.
            Me.ActiveControl = t1
        End If
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        With e
            If .KeyCode = Keys.Up Then t1.Focus()
            If .KeyCode = Keys.Enter Or .KeyCode = Keys.Down Then
                ' date1 shows its own messages; focus moves on only when it returns True and
                ' otherwise stays in the date box for correction.
                If date1() Then
                    Me.ActiveControl = t7
                Else
                    Me.ActiveControl = t2
                End If
            End If
        End With
    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        With e
            If .KeyCode = Keys.Up Then t2.Focus()
            If .KeyCode = Keys.Enter Or .KeyCode = Keys.Down Then
                ' Enter or Down moves on to t3, and Up returns to the date box.
                Me.ActiveControl = t3
            End If
        End With
    End Sub


End Class
