' Runs an entry form whose header holds a code in t1 and a date in t2, with detail rows in
' DataGridView1, and checks each field before focus moves on. Enter or Down in t1 calls
' test_shabake, which searches FrmFlagShow for the same code held under a different CodeKarbar and
' leaves that row's name in namekarbar for the error text. Enter or Down in t2 calls date1, which
' requires the date to lie inside the sal_mali year and between the dates of neighbouring codes in
' darkhast1, using max_code when t1 is blank. Every query is scoped by id_salmali, code_a,
' code_sh, code_b, code_da and code_dy, none of which the class assigns. Option Compare Text makes
' the string comparisons below case-insensitive and culture-ordered.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Darkhast1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents t3 As calriro.fensaroTexbox.TextboxX_fensaro
    ''' <summary>
    ''' Date text checked by date1: compared as raw text against the sal_mali bounds and, after
    ''' shamsi_to_miliadi.tabdil, against neighbouring records and set_data.date_roze.
    ''' </summary>
    Friend WithEvents t2 As calriro.fensaroTexbox.TextboxX_fensaro
    ''' <summary>
    ''' Record code: blank means a new record, otherwise Val(t1.Text) is the code_d used by date1
    ''' and the code looked up by test_shabake.
    ''' </summary>
    Friend WithEvents t1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t4 As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' test_shabake ignores a FrmFlagShow match when this box's trimmed text equals t1's.
    ''' </summary>
    Friend WithEvents TextBox22 As DevComponents.DotNetBar.Controls.TextBoxX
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

    ''' <summary>
    ''' Written by test_shabake just before it returns False and read only by the t1_KeyDown error
    ''' message, so it is meaningful only right after a failed check.
    ''' </summary>
    Private namekarbar As String
    Private Sub Form_Kh_Darkhast_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        t1.Clear()
    End Sub

    Private Sub Form_Kh_Darkhast_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing goes ahead when t4 has text, no code is entered, or the grid has no rows; only a
        ' code with rows and an empty t4 is held back.
        If (Trim(t4.Text) <> "") Or Trim(t1.Text) = "" Or DataGridView1.Rows.Count = 0 Then
        Else
            Dim Res As Integer = Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Cancelling keeps the form open after the notice, so the user must clear one of the
            ' three conditions before Escape or the close box works.
            e.Cancel = True
        End If


    End Sub
    ''' <summary>
    ''' The handlers are called with Nothing for sender and e, so none of them may read those
    ''' arguments.
    ''' </summary>
    Private Sub Form_Kh_Darkhast_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                reset()
            Case Keys.F5
                ToolStripButton4_Click(Nothing, Nothing)
            Case Keys.F4
                SaveToolStripButton_Click(Nothing, Nothing)
            Case Keys.F8
                ToolStripButton1_Click(Nothing, Nothing)
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Form_Kh_Darkhast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset()
    End Sub
    Private Sub reset()
        ' Setting a space before Clear changes the text twice, so t1's TextChanged handlers run
        ' even when t1 was already empty.
        t1.Text = " "
        t1.Clear()
        t2.Focus()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    Private Function max_code() As Integer
        Dim dt As New DataTable
        ' The aggregate has no GROUP BY, so it returns one row even when nothing matches, with a
        ' NULL max in that case.
        dt = objDbfunctions.FunQry("SELECT max(code_d) as [max] FROM  darkhast1  where salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' A NULL max gives an empty ToString, Val of that is 0, so the first code in a scope
            ' is 1; a max of 41 gives 42.
            Return Val(dt.Rows(0)(0).ToString) + 1
        Else
            Return 1
        End If

    End Function
    ''' <summary>
    ''' Returns True when t2 may be accepted; every path that reaches End Function without a Return
    ''' yields the default False.
    ''' </summary>
    Private Function date1() As Boolean
        Dim dif1, dif2 As Integer
        If Not IsDate(shamsi_to_miliadi.tabdil(t2.Text)) Then

            Dim Res As Integer = Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        Else
            Dim Da1 As New SqlDataAdapter
            Dim ds1 As New DataSet
            Da1.SelectCommand = New SqlCommand
            Da1.SelectCommand.Connection = ClsFunction.setcon()
            ' If(...) passes an empty string instead of Nothing, since AddWithValue with a Nothing
            ' value leaves the parameter unset.
            Da1.SelectCommand.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
            Da1.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
            Da1.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            Da1.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
            Da1.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
            Da1.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))

            Da1.SelectCommand.CommandText = "SELECT *FROM sal_mali where code=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
            Da1.SelectCommand.CommandType = CommandType.Text
            ' The sal_mali1 row is read at Rows(0) below; column 2 serves as the lower bound and
            ' column 3 as the upper bound of the year.
            Da1.Fill(ds1, "sal_mali1")
            Try
                dif1 = DateDiff("d", shamsi_to_miliadi.tabdil(t2.Text), shamsi_to_miliadi.tabdil(ds1.Tables("sal_mali1").Rows(0)(2).ToString()))
                dif2 = DateDiff("d", shamsi_to_miliadi.tabdil(t2.Text), shamsi_to_miliadi.tabdil(ds1.Tables("sal_mali1").Rows(0)(3).ToString()))
            Catch ex As Exception

            End Try

            ' This is a text comparison, so it orders dates correctly only when t2 and both bounds
            ' share the same zero-padded layout.
            If (Trim(t2.Text) >= Trim(ds1.Tables("sal_mali1").Rows(0)(2).ToString())) And (Trim(t2.Text) <= Trim(ds1.Tables("sal_mali1").Rows(0)(3).ToString())) Then

                ' For a new record the neighbour split uses the code it would receive, so every
                ' existing code falls below it and the min query finds none.
                If Trim(t1.Text) = "" Then
                    ' @code_d is appended after the scope parameters and reused for both queries;
                    ' only its value and the command text change between fills.
                    Da1.SelectCommand.Parameters.AddWithValue("@code_d", CStr(max_code()))
                    Da1.SelectCommand.CommandText = "SELECT max(date)  FROM  darkhast1  where code_d<@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    Da1.SelectCommand.CommandType = CommandType.Text
                    Da1.Fill(ds1, "max")
                    ' Example: with codes 1 to 5 and t1 = 3, max reads the dates of codes 1 and 2
                    ' and min those of 4 and 5; for a new record code_d is 6, so min is NULL.
                    Da1.SelectCommand.Parameters("@code_d").Value = CStr(max_code())
                    Da1.SelectCommand.CommandText = "SELECT min(date)  FROM  darkhast1  where code_d>@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    Da1.SelectCommand.CommandType = CommandType.Text
                    Da1.Fill(ds1, "min")
                Else
                    Da1.SelectCommand.Parameters.AddWithValue("@code_d", CStr(Val(t1.Text)))
                    Da1.SelectCommand.CommandText = "SELECT max(date)  FROM  darkhast1  where code_d<@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    Da1.SelectCommand.CommandType = CommandType.Text
                    Da1.Fill(ds1, "max")
                    Da1.SelectCommand.Parameters("@code_d").Value = CStr(Val(t1.Text))
                    Da1.SelectCommand.CommandText = "SELECT min(date)  FROM  darkhast1  where code_d>@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    Da1.SelectCommand.CommandType = CommandType.Text
                    Da1.Fill(ds1, "min")
                End If
                ' Four cases follow from which neighbour exists: both, only earlier, only later,
                ' or none; each bound is checked only when present.
                If Not IsDBNull(ds1.Tables("max").Rows(0)(0)) Then
                    If Not IsDBNull(ds1.Tables("min").Rows(0)(0)) Then
                        If shamsi_to_miliadi.tabdil(t2.Text) >= shamsi_to_miliadi.tabdil(ds1.Tables("max").Rows(0)(0)) Then
                            If shamsi_to_miliadi.tabdil(t2.Text) <= shamsi_to_miliadi.tabdil(ds1.Tables("min").Rows(0)(0)) Then
                                ' A date after set_data.date_roze needs a Yes in the dialog;
                                ' answering No falls through and returns False, keeping focus on
                                ' t2.
                                If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                                    Dim dis2 As DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                                    If dis2 = Windows.Forms.DialogResult.Yes Then
                                        Return True
                                    End If

                                Else
                                    Return True
                                End If
                            Else
                                ' Order violations against later or earlier codes show a notice
                                ' but still return True, so they do not stop focus moving to t3.
                                Dim Res As Integer = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Return True
                            End If
                        Else
                            Dim Res As Integer = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Return True
                        End If
                    Else
                        If shamsi_to_miliadi.tabdil(t2.Text) >= shamsi_to_miliadi.tabdil(ds1.Tables("max").Rows(0)(0)) Then
                            If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                                Dim dis2 As DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                                If dis2 = Windows.Forms.DialogResult.Yes Then
                                    Return True
                                End If
                            Else
                                Return True
                            End If
                        Else
                            Dim Res As Integer = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Return True
                        End If
                    End If
                Else
                    If Not IsDBNull(ds1.Tables("min").Rows(0)(0)) Then
                        If shamsi_to_miliadi.tabdil(t2.Text) <= shamsi_to_miliadi.tabdil(ds1.Tables("min").Rows(0)(0)) Then
                            If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                                Dim dis2 As DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                                If dis2 = Windows.Forms.DialogResult.Yes Then
                                    Return True
                                End If
                            Else
                                Return True
                            End If
                        Else
                            Dim Res As Integer = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Return True
                        End If
                    Else
                        ' With no neighbours at all, only the comparison with set_data.date_roze
                        ' remains.
                        If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                            Dim dis2 As DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                            If dis2 = Windows.Forms.DialogResult.Yes Then
                                Return True
                            End If
                        Else
                            Return True
                        End If
                    End If

                End If
            Else
                ' Outside the fiscal-year range the result is False and the error follows; the
                ' assignment takes effect when the function ends.
                date1 = False
                Dim Res As Integer = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        End If
    End Function
    ''' <summary>
    ''' Returns False only when t1 has a code, FrmFlagShow has a row for this form's Name, scope and
    ''' code under a CodeKarbar other than set_data.code, and t1 differs from TextBox22; a blank t1
    ''' always passes.
    ''' </summary>
    Private Function test_shabake() As Boolean

        test_shabake = True
        If Trim(t1.Text) <> "" Then

            Dim dt As New DataTable
            ' Salmali and code are compared as numbers via Val while the other scope keys are
            ' compared as quoted text.
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Name.Trim & "'  and   CodeKarbar <>" & set_data.code & " and code =" & Val(t1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                If Trim(t1.Text) <> Trim(TextBox22.Text) Then
                    ' Only the first matching row's NameKarbar is kept when several rows match.
                    namekarbar = Trim(dt.Rows(0)("NameKarbar").ToString)
                    Return False
                End If

            End If
        End If

    End Function
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The check runs before focus leaves t1, so namekarbar is filled just before the
            ' message reads it.
            If Not test_shabake() Then
                Dim Res As Integer = Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If
            t2.Focus()
            t2.SelectAll()

        Else
            ' Any other key leaves t1 as the active control, so only Enter or Down moves on from
            ' the code box.
            ActiveControl = t1

        End If


    End Sub

    ''' <summary>
    ''' Up returns to t1 without validating the date; Enter and Down move on only when date1 returns
    ''' True.
    ''' </summary>
    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If date1() = True Then
                ActiveControl = t3
            Else
                ActiveControl = t2
            End If
        End If

    End Sub
End Class
