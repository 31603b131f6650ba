' Handles keyboard shortcuts, toolbar clicks and grid input errors for this form, and most of them
' lead to the form's own routines sabt_a, del, ne, bargasht_sabt, print, min and max, or open
' other forms as modal dialogs. An account lookup runs on the shared connection Form_voroda.con,
' is filtered by codesalmali, and writes the name it finds into TextBox8, which a later toolbar
' action requires. Several actions go ahead only when trimmed TextBox1 equals TextBox27. Record
' navigation is blocked while TextBox1 holds a code, the grid has rows and TextBox9 is still
' blank.
Imports System.Data.SqlClient


Partial Public Class Form_factor_forosh_a
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Function keys are handled first, and the account lookup below then runs on every key release
    ''' in either code box, so TextBox8 follows the current codes even after an F-key action.
    ''' </summary>
    Private Sub TextBox6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyUp, TextBox6.KeyUp
        If e.KeyCode = Keys.F4 Then sabt_a()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F8 Then bargasht_sabt()
        If e.KeyCode = Keys.F6 Then print()
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Val gives 0 for blank or non-numeric text. For example, TextBox6 "12" with an empty
        ' TextBox7 queries hasab_kol for code=12, while TextBox7 "3" queries hasab_moein for
        ' code1=12 and code2=3.
        If Val(TextBox7.Text) = 0 Then
            ' The id=1 alternative lets that row match whatever the salmali value is.
            da.SelectCommand.CommandText = "SELECT name FROM hasab_kol where code=" & Val(TextBox6.Text) & "   and (salmali=@salmali or id=1 )"
        Else
            da.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where code1=" & Val(TextBox6.Text) & " and code2=@code2  and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code2", Val(TextBox7.Text))
        End If
        ' Added after the branch because both query texts use @salmali.
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        ' Both queries fill the same table name, which must match the name read just below.
        da.Fill(ds, "hasab_moein2")
        If ds.Tables("hasab_moein2").Rows.Count > 0 Then
            TextBox8.Text = Trim(ds.Tables("hasab_moein2").Rows(0).Item(0).ToString)
        Else
            ' With no match TextBox8 becomes empty, and CopyToolStripButton_Click then refuses to
            ' open the ledger dialog.
            TextBox8.Text = ""
        End If
        ds = Nothing
    End Sub


    Private Sub DataGridView1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' CancelEdit throws away the rejected cell value so the grid returns to its previous
        ' content. Any exception from the message or the cancel is ignored.
        Try
            Call Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        ' Closes this form, the same action as ToolStripButton2.
        Me.Close()
    End Sub

    
    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        ' The dialog opens only when the trimmed TextBox1 and TextBox27 match. Otherwise a message
        ' naming the TextBox1 code is shown.
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then
            Call Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_tarif_anbar_a1.ShowDialog()
        End If
    End Sub

   
    Private Sub CopyToolStripButton_Click( sender As System.Object,  e As System.EventArgs) Handles CopyToolStripButton.Click
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then
            Call Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Try
                ' All three boxes must be non-blank. TextBox8 is filled only by a successful
                ' lookup, so this in effect requires an existing account. The codes are joined as
                ' text, so "12" and "3" give "123" in TextBox49.
                If Trim(TextBox8.Text) <> "" And Trim(TextBox7.Text) <> "" And Trim(TextBox6.Text) <> "" Then
                    Form_dafaterhesbdari_a.TextBox49.Text = Trim(TextBox6.Text) & Trim(TextBox7.Text)
                    ' dafatr is set before ShowDialog so its value is in place when the dialog
                    ' opens.
                    Form_dafaterhesbdari_a.dafatr = 1
                   
                    Form_dafaterhesbdari_a.ShowDialog()
                Else
                    Call Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

   
    Private Sub PasteToolStripButton_Click( sender As System.Object,  e As System.EventArgs) Handles PasteToolStripButton.Click
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then
            Call Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' A blank TextBox1 does nothing. A blank TextBox9 shows a message. The amount check
            ' runs only after both pass.
            If Trim(TextBox1.Text) <> "" Then
                If Trim(TextBox9.Text) <> "" Then
                    ' Commas are stripped before counting, so "1,234,567,890,123" counts 13
                    ' characters and is refused, while a 12-digit amount passes.
                    If Len(Trim(Replace(TextBox11.Text, ",", ""))) > 12 Then
                        Call Pmsgbox.ShowMessage(1, "مبلغ قابل پرداخت از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else
                      
                        Dim da As New SqlDataAdapter
                        Dim ds As New DataSet
                        da.SelectCommand = New SqlCommand
                        da.SelectCommand.Connection = Form_voroda.con
                        ' Finds the daryaft1 row linked to this code in the current codesalmali.
                        ' Only the first row returned is used.
                        da.SelectCommand.CommandText = "SELECT code_d FROM  daryaft1  where code_f_f='" & Val(TextBox1.Text) & "' and salmali=@salmali"
                        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                        da.SelectCommand.CommandType = CommandType.Text
                        da.Fill(ds, "factor_forosh1")
                        If ds.Tables("factor_forosh1").Rows.Count > 0 Then
                            Form_daryaft_a.TextBox1.Text = ds.Tables("factor_forosh1").Rows(0).Item(0).ToString
                        Else
                            ' Cleared when no link exists, so the dialog does not keep a code left
                            ' over from an earlier call.
                            Form_daryaft_a.TextBox1.Text = ""
                        End If
                        Form_daryaft_a.ShowDialog()
                    End If
                Else
                    Call Pmsgbox.ShowMessage(1, " فاکتور  شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
        End If
    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar buttons below call the same routines as the F4, F8, F5, F2 and F6 keys handled
    ''' above.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_a()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        bargasht_sabt()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>
    ''' min and max are also called from here and from ToolStripButton8.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        min()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' max runs when TextBox9 is non-blank, TextBox1 is blank, or the grid has no rows.
        ' Otherwise a message names the TextBox1 code.
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            max()
        Else
            Call Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub


    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' Requires a positive TextBox9 value. The Visible check is needed because ShowDialog
        ' throws on a form that is already shown, and in that case only its TextBox1 is updated.
        If Val(TextBox9.Text) > 0 Then
            Form_sanada.TextBox1.Text = TextBox9.Text
            Form_sanada.TextBox1.SelectAll()
            If Not Form_sanada.Visible Then
                Form_sanada.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        
        ' Same condition as ToolStripButton8, and the empty Then branch lets the lookup go ahead.
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Call Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Loads the smallest code_f_f of the current codesalmali into TextBox1. If the query
            ' throws, TextBox1 is cleared.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code_f_f) FROM  factor_forosh1  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub

  
    Private Sub ToolStripButton5_Click( sender As System.Object,  e As System.EventArgs) Handles ToolStripButton5.Click
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Call Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Same as the handler above, but takes the largest code_f_f.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code_f_f) FROM  factor_forosh1  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub
End Class
