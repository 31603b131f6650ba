' Drives a filter-entry form: keyboard navigation through a chain of text boxes, mirroring of each
' "from" box into its paired "to" box, and live formatting of date-style and amount fields. Boxes
' t25 to t57 form one vertical chain where Up goes to the previous box and Enter or Down to the
' next, ending on ToolStripButton1, whose click runs nomayesh. Typing into the first box of a pair
' copies its text into the second, and the second box's own TextChanged handler then reformats it.
' Date boxes are rebuilt on every change as digits shaped "####/##/##", while amount boxes get
' comma grouping.
Option Compare Text

Imports System.Data.SqlClient
Imports Janus.Windows.GridEX


Partial Public Class Form_Kh_Daftar_As_Daryaftani_Filter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Running nomayesh from this button is where the keyboard chain ends, because Enter or Down on
    ''' t57 selects this button.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Call nomayesh()
    End Sub

    ''' <summary>
    ''' Every KeyDown handler from here to t57 follows one shape: Up focuses the previous box and
    ''' Enter or Down focuses the next. The two If blocks are independent, but a key matches at most
    ''' one of them. From t25, Up leaves the chain for t23.
    ''' </summary>
    Private Sub t25_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t25.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t23.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t26.Focus()
        End If
    End Sub
    Private Sub t26_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t26.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t25.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t27.Focus()
        End If
    End Sub
    Private Sub t27_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t27.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t26.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t28.Focus()
        End If
    End Sub
    Private Sub t28_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t28.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t27.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t29.Focus()
        End If
    End Sub
    Private Sub t29_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t29.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t28.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t30.Focus()
        End If
    End Sub
    Private Sub t30_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t30.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t29.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t31.Focus()
        End If
    End Sub
    Private Sub t31_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t31.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t30.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t32.Focus()
        End If
    End Sub
    Private Sub t32_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t32.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t31.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t33.Focus()
        End If
    End Sub
    Private Sub t33_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t33.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t32.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t34.Focus()
        End If
    End Sub
    Private Sub t34_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t34.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t33.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t35.Focus()
        End If
    End Sub
    Private Sub t35_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t35.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t34.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t36.Focus()
        End If
    End Sub
    Private Sub t36_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t36.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t35.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t37.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The chain skips t38: Enter or Down here jumps straight to t39, and Up in t39 comes back to
    ''' t37.
    ''' </summary>
    Private Sub t37_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t37.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t36.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t39.Focus()
        End If
    End Sub
    Private Sub t39_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t39.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t37.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t40.Focus()
        End If
    End Sub
    Private Sub t40_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t40.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t39.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t41.Focus()
        End If
    End Sub
    Private Sub t41_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t41.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t40.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t42.Focus()
        End If
    End Sub
    Private Sub t42_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t42.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t41.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t43.Focus()
        End If
    End Sub
    Private Sub t43_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t43.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t42.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t44.Focus()
        End If
    End Sub
    Private Sub t44_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t44.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t43.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t45.Focus()
        End If
    End Sub
    Private Sub t45_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t45.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t44.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t46.Focus()
        End If
    End Sub
    Private Sub t46_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t46.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t45.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t47.Focus()
        End If
    End Sub
    Private Sub t47_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t47.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t46.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t48.Focus()
        End If
    End Sub
    Private Sub t48_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t48.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t47.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t49.Focus()
        End If
    End Sub
    Private Sub t49_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t49.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t48.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t50.Focus()
        End If
    End Sub
    Private Sub t50_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t50.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t49.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t51.Focus()
        End If
    End Sub
    Private Sub t51_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t51.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t50.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t52.Focus()
        End If
    End Sub
    Private Sub t52_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t52.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t51.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t53.Focus()
        End If
    End Sub
    Private Sub t53_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t53.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t52.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t54.Focus()
        End If
    End Sub
    Private Sub t54_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t54.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t53.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t55.Focus()
        End If
    End Sub
    Private Sub t55_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t55.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t54.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t56.Focus()
        End If
    End Sub
    Private Sub t56_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t56.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t55.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t57.Focus()
        End If
    End Sub

    ''' <summary>
    ''' As the last box in the chain, Enter or Down here moves the user onto the toolbar button.
    ''' </summary>
    Private Sub t57_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles t57.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.t56.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The form's active control is set to BindingNavigator1 before
            ' ToolStripButton1.Select(). This puts keyboard focus on the strip and then highlights
            ' the button inside it, so a following Enter can trigger it.
            Me.ActiveControl = Me.BindingNavigator1
            Me.ToolStripButton1.Select()
        End If
    End Sub

#Region "onWin_Calendar"
    ''' <summary>
    ''' Mirrors t27 into t28 and then reformats t27 as a slash-separated date. The raw text is
    ''' copied before formatting, so t28's handler formats its own copy. Reassigning t27.Text raises
    ''' this handler again, which copies the formatted value a second time.
    ''' </summary>
    Private Sub t277_TextChanged(sender As System.Object, e As System.EventArgs) Handles t27.TextChanged
        Me.t28.Text = t27.Text
        ' Slashes are stripped and the rest is read with Val, then Format places the digits from
        ' the right into "####/##/##". For example, typing 14020115 gives 1402/01/15, while
        ' partial input such as 12345 gives 1/23/45. Non-digit text reads as 0.
        Me.t27.Text = Format(Val(Replace(Me.t27.Text, "/", "")), "####/##/##")
        ' Setting Text moves the caret to the start, so it is put back at the end; without this,
        ' the next digit would be inserted in front of the date.
        Me.t27.SelectionStart = Len(t27.Text)
    End Sub
    ''' <summary>
    ''' The "to" box of a date pair only formats itself. It copies nothing back, so editing it alone
    ''' leaves t27 unchanged. When this handler runs again on its own formatted text, it produces
    ''' the same string.
    ''' </summary>
    Private Sub t288_TextChanged(sender As System.Object, e As System.EventArgs) Handles t28.TextChanged
        Me.t28.Text = Format(Val(Replace(Me.t28.Text, "/", "")), "####/##/##")
        Me.t28.SelectionStart = Len(t28.Text)
    End Sub

    ''' <summary>
    ''' Same pattern as t27/t28: the raw text is copied into t36, then t35 is reformatted as a date
    ''' with the caret at the end.
    ''' </summary>
    Private Sub t35_TextChanged(sender As System.Object, e As System.EventArgs) Handles t35.TextChanged
        Me.t36.Text = t35.Text
        Me.t35.Text = Format(Val(Replace(Me.t35.Text, "/", "")), "####/##/##")
        Me.t35.SelectionStart = Len(t35.Text)
    End Sub
    ''' <summary>
    ''' Formats t36 only; it receives t35's text but never writes back to t35.
    ''' </summary>
    Private Sub t36_TextChanged(sender As System.Object, e As System.EventArgs) Handles t36.TextChanged
        Me.t36.Text = Format(Val(Replace(Me.t36.Text, "/", "")), "####/##/##")
        Me.t36.SelectionStart = Len(t36.Text)
    End Sub

    ''' <summary>
    ''' Date pair t44/t45: the copy goes to t45 first, then t44 reformats itself.
    ''' </summary>
    Private Sub t44_TextChanged(sender As System.Object, e As System.EventArgs) Handles t44.TextChanged
        Me.t45.Text = t44.Text
        Me.t44.Text = Format(Val(Replace(Me.t44.Text, "/", "")), "####/##/##")
        Me.t44.SelectionStart = Len(t44.Text)
    End Sub
    ''' <summary>
    ''' "To" side of t44/t45; it formats in place and does not copy.
    ''' </summary>
    Private Sub t45_TextChanged(sender As System.Object, e As System.EventArgs) Handles t45.TextChanged
        Me.t45.Text = Format(Val(Replace(Me.t45.Text, "/", "")), "####/##/##")
        Me.t45.SelectionStart = Len(t45.Text)
    End Sub

    ''' <summary>
    ''' "To" side of the t52/t53 pair. It appears here before its source handler, but event wiring,
    ''' not file order, decides when each runs.
    ''' </summary>
    Private Sub t53_TextChanged(sender As System.Object, e As System.EventArgs) Handles t53.TextChanged
        Me.t53.Text = Format(Val(Replace(Me.t53.Text, "/", "")), "####/##/##")
        Me.t53.SelectionStart = Len(t53.Text)
    End Sub
    ''' <summary>
    ''' Date pair t52/t53: the raw text is copied into t53, then t52 formats itself.
    ''' </summary>
    Private Sub t52_TextChanged(sender As System.Object, e As System.EventArgs) Handles t52.TextChanged
        Me.t53.Text = t52.Text
        Me.t52.Text = Format(Val(Replace(Me.t52.Text, "/", "")), "####/##/##")
        Me.t52.SelectionStart = Len(t52.Text)
    End Sub

    ''' <summary>
    ''' Date pair t31/t32, following the same copy-then-format order as the other date pairs.
    ''' </summary>
    Private Sub t31_TextChanged(sender As System.Object, e As System.EventArgs) Handles t31.TextChanged
        Me.t32.Text = t31.Text
        Me.t31.Text = Format(Val(Replace(Me.t31.Text, "/", "")), "####/##/##")
        Me.t31.SelectionStart = Len(t31.Text)
    End Sub
    ''' <summary>
    ''' Formats t32 in place; changes here do not flow back to t31.
    ''' </summary>
    Private Sub t32_TextChanged(sender As System.Object, e As System.EventArgs) Handles t32.TextChanged
        Me.t32.Text = Format(Val(Replace(Me.t32.Text, "/", "")), "####/##/##")
        Me.t32.SelectionStart = Len(t32.Text)
    End Sub

    ''' <summary>
    ''' Date pair t40/t41: t41 receives t40's text before t40 is reformatted.
    ''' </summary>
    Private Sub t40_TextChanged(sender As System.Object, e As System.EventArgs) Handles t40.TextChanged
        Me.t41.Text = t40.Text
        Me.t40.Text = Format(Val(Replace(Me.t40.Text, "/", "")), "####/##/##")
        Me.t40.SelectionStart = Len(t40.Text)
    End Sub
    ''' <summary>
    ''' "To" side of t40/t41; it formats only.
    ''' </summary>
    Private Sub t41_TextChanged(sender As System.Object, e As System.EventArgs) Handles t41.TextChanged
        Me.t41.Text = Format(Val(Replace(Me.t41.Text, "/", "")), "####/##/##")
        Me.t41.SelectionStart = Len(t41.Text)
    End Sub

    ''' <summary>
    ''' Date pair t48/t49, same copy-then-format order.
    ''' </summary>
    Private Sub t48_TextChanged(sender As System.Object, e As System.EventArgs) Handles t48.TextChanged
        Me.t49.Text = t48.Text
        Me.t48.Text = Format(Val(Replace(Me.t48.Text, "/", "")), "####/##/##")
        Me.t48.SelectionStart = Len(t48.Text)
    End Sub
    ''' <summary>
    ''' "To" side of t48/t49; it formats only.
    ''' </summary>
    Private Sub t49_TextChanged(sender As System.Object, e As System.EventArgs) Handles t49.TextChanged
        Me.t49.Text = Format(Val(Replace(Me.t49.Text, "/", "")), "####/##/##")
        Me.t49.SelectionStart = Len(t49.Text)
    End Sub

    ''' <summary>
    ''' Date pair t56/t57, the last dated pair in the keyboard chain.
    ''' </summary>
    Private Sub t56_TextChanged(sender As System.Object, e As System.EventArgs) Handles t56.TextChanged
        Me.t57.Text = t56.Text
        Me.t56.Text = Format(Val(Replace(Me.t56.Text, "/", "")), "####/##/##")
        Me.t56.SelectionStart = Len(t56.Text)
    End Sub
    ''' <summary>
    ''' "To" side of t56/t57; it formats only.
    ''' </summary>
    Private Sub t57_TextChanged(sender As System.Object, e As System.EventArgs) Handles t57.TextChanged
        Me.t57.Text = Format(Val(Replace(Me.t57.Text, "/", "")), "####/##/##")
        Me.t57.SelectionStart = Len(t57.Text)
    End Sub

    ''' <summary>
    ''' Non-date pairs are mirrored as plain text with no formatting, so the second box starts with
    ''' whatever was typed into the first. Changing the second box afterwards does not affect the
    ''' first.
    ''' </summary>
    Private Sub t25_TextChanged(sender As System.Object, e As System.EventArgs) Handles t25.TextChanged
        Me.t26.Text = t25.Text
    End Sub

    Private Sub t29_TextChanged(sender As System.Object, e As System.EventArgs) Handles t29.TextChanged
        Me.t30.Text = t29.Text
    End Sub

    Private Sub t33_TextChanged(sender As System.Object, e As System.EventArgs) Handles t33.TextChanged
        Me.t34.Text = t33.Text
    End Sub

    ''' <summary>
    ''' This pair matches the navigation gap: t37 feeds t39, because no t38 takes part in the chain.
    ''' </summary>
    Private Sub t37_TextChanged(sender As System.Object, e As System.EventArgs) Handles t37.TextChanged
        Me.t39.Text = t37.Text
    End Sub

    Private Sub t42_TextChanged(sender As System.Object, e As System.EventArgs) Handles t42.TextChanged
        Me.t43.Text = t42.Text
    End Sub
    Private Sub t46_TextChanged(sender As System.Object, e As System.EventArgs) Handles t46.TextChanged
        Me.t47.Text = t46.Text
    End Sub

    Private Sub t50_TextChanged(sender As System.Object, e As System.EventArgs) Handles t50.TextChanged
        Me.t51.Text = t50.Text
    End Sub

    Private Sub t54_TextChanged(sender As System.Object, e As System.EventArgs) Handles t54.TextChanged
        Me.t55.Text = t54.Text
    End Sub

#End Region

    Private Sub LabelX29_Click(sender As System.Object, e As System.EventArgs) Handles LabelX29.Click
    End Sub

    ''' <summary>
    ''' Up picks the nearest visible control above ts: c2 if shown, otherwise c1, otherwise t8. This
    ''' way focus never goes to a hidden control. Enter or Down always moves on to t9.
    ''' </summary>
    Private Sub ts_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ts.KeyDown
        If e.KeyCode = Keys.Up Then
            If Me.c2.Visible = True Then
                Me.c2.Focus()
            ElseIf Me.c1.Visible = True Then
                Me.c1.Focus()
            Else
                Me.t8.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.t9.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Amount boxes strip their commas, read the rest as a Decimal and reformat it with thousands
    ''' grouping; for example, 1234567 becomes 1,234,567. The empty check keeps CDec from being
    ''' called on blank text. Because the pattern has only # placeholders, a value of 0 formats to
    ''' an empty string and clears the box.
    ''' </summary>
    Private Sub t58_TextChanged(sender As System.Object, e As System.EventArgs) Handles t58.TextChanged
        If Replace(Me.t58.Text, ",", "") <> "" Then
            Me.t58.Text = Format(CDec(Replace(Me.t58.Text, ",", "")), "###,###,###,###,###,###,###,###")
        End If
        ' The caret is returned to the end after Text is reassigned, so typing continues after the
        ' last digit.
        Me.t58.SelectionStart = Len(t58.Text)
        ' Unlike the date pairs, t59 is copied after formatting, so it receives the grouped text;
        ' its own handler strips and regroups it to the same value.
        Me.t59.Text = t58.Text
    End Sub
    ''' <summary>
    ''' The "to" amount box formats itself in the same way but does not copy anything back to t58.
    ''' </summary>
    Private Sub t59_TextChanged(sender As System.Object, e As System.EventArgs) Handles t59.TextChanged
        If Replace(Me.t59.Text, ",", "") <> "" Then
            Me.t59.Text = Format(CDec(Replace(Me.t59.Text, ",", "")), "###,###,###,###,###,###,###,###")
        End If
        Me.t59.SelectionStart = Len(t59.Text)
    End Sub
    ''' <summary>
    ''' One KeyPress filter serves t5, t6, t58 and t59. Any typed character that is not numeric and
    ''' not Backspace is replaced with the null char, so the box does not insert it. This keeps
    ''' typed amounts to digits that the CDec calls above can read.
    ''' </summary>
    Private Sub t5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t6.KeyPress, t5.KeyPress, t59.KeyPress, t58.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    ''' <summary>
    ''' t60 is formatted as a date before being copied, so t61 receives slash-formatted text. t61's
    ''' handler then strips the slashes and rebuilds the same layout.
    ''' </summary>
    Private Sub t60_TextChanged(sender As System.Object, e As System.EventArgs) Handles t60.TextChanged
        Me.t60.Text = Format(Val(Replace(Me.t60.Text, "/", "")), "####/##/##")
        Me.t60.SelectionStart = Len(t60.Text)
        Me.t61.Text = t60.Text
    End Sub
    ''' <summary>
    ''' "To" side of t60/t61; it reformats in place and moves the caret to the end.
    ''' </summary>
    Private Sub t61_TextChanged(sender As System.Object, e As System.EventArgs) Handles t61.TextChanged
        Me.t61.Text = Format(Val(Replace(Me.t61.Text, "/", "")), "####/##/##")
        Me.t61.SelectionStart = Len(t61.Text)
    End Sub
End Class
