Option Compare Text
Imports System.Data.SqlClient
' Form, move, grid and keyboard handlers of Form_Kh_Pardakht1 (payments, pardakht1/pardakht2),
' after its twins Form_Kh_Daryaft2 and Form_Kh_Daramad1 and the grid handlers of
' Form_Kh_Takhsis1, calling the form's own reset, delelet, sabt2, set_ch and enter_moshkhat.
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    Private Sub Form_Kh_Pardakht1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style
    End Sub

    ''' <summary>
    ''' Delete (F5).
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        delelet()
    End Sub

    ''' <summary>
    ''' True when the current payment may be left: it has a voucher (t4), no number or no cheques
    ''' (t17); else the user is told it is not saved.
    ''' </summary>
    Private Function MayLeave() As Boolean
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If Trim(t4.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t17.Text) = "" Then Return True
        Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Return False
    End Function

    ''' <summary>
    ''' The payment number that agg (min/max) picks among this year's payments with the extra
    ''' condition cond on @w_code_d; Nothing when there is none.
    ''' </summary>
    Private Function PardakhtCode(ByVal agg As String, ByVal cond As String) As Object
        Dim cmd As New SqlCommand("SELECT " & agg & "(code_d) FROM pardakht1 where salmali=@w_salmali and code_a=@w_code_a and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy" & cond, ClsFunction.setcon())
        AddPardakhtKeys(cmd, t1.Text)
        Dim v As Object = cmd.ExecuteScalar()
        If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
        Return v
    End Function

    ''' <summary>First, previous, next and last payment.</summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = PardakhtCode("min", "")
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = If(Trim(t1.Text) = "", PardakhtCode("max", ""), PardakhtCode("max", " and code_d<@w_code_d"))
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = PardakhtCode("min", " and code_d>@w_code_d")
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = PardakhtCode("max", "")
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    ''' <summary>
    ''' The current cheque line's accounts are shown under the grid; an edited line is saved
    ''' (sabt2), as the account picker does after filling it.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter, DataGridView1.CellClick
        enter_moshkhat()
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        sabt2()
    End Sub

    ''' <summary>
    ''' A value the column cannot take (text in an amount) is refused with a message and undone.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError, DataGridView3.DataError
        Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Try
            CType(sender, DataGridView).CancelEdit()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' "Cash" (ch1) clears or opens the payer fields (set_ch).
    ''' </summary>
    Private Sub ch1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ch1.CheckedChanged
        set_ch()
    End Sub

    ''' <summary>
    ''' Enter and Down follow the payment fields by their tab order (t1, t2, t15, t24, then t5, t7,
    ''' t9, t11, t14, t13, ch1 and the grid), skipping closed ones; Up goes back.
    ''' </summary>
    Private Sub MoveOn(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal previous As Control, ByVal [next] As Control)
        If e.KeyCode = Keys.Up AndAlso previous IsNot Nothing Then previous.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Dim chain() As Control = {t1, t2, t15, t24, t5, t7, t9, t11, t14, t13, ch1, DataGridView1}
            Dim i As Integer = Array.IndexOf(chain, [next])
            While i >= 0 AndAlso i < chain.Length - 1 AndAlso Not (chain(i).Enabled AndAlso chain(i).Visible)
                i += 1
            End While
            If i >= 0 Then chain(i).Focus()
        End If
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        MoveOn(e, Nothing, t2)
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        MoveOn(e, t1, t15)
    End Sub

    Private Sub t15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t15.KeyDown
        MoveOn(e, t2, t24)
    End Sub

    Private Sub t24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t24.KeyDown
        MoveOn(e, t15, t5)
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        MoveOn(e, t24, t7)
    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        MoveOn(e, t5, t9)
    End Sub

    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown
        MoveOn(e, t7, t11)
    End Sub

    Private Sub t11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t11.KeyDown
        MoveOn(e, t9, t14)
    End Sub

    Private Sub t14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t14.KeyDown
        MoveOn(e, t11, t13)
    End Sub

    Private Sub t13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t13.KeyDown
        MoveOn(e, t14, ch1)
    End Sub

    Private Sub ch1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ch1.KeyDown
        MoveOn(e, t13, DataGridView1)
    End Sub

    ''' <summary>
    ''' A header field typed in is saved at once (sabt1), as on the twin Form_Kh_Daryaft2; the cash
    ''' amount first makes the payment header when there is an amount to pay (t17).
    ''' </summary>
    Private Sub t13_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t13.KeyUp
        If Val(Replace(t17.Text, ",", "")) > 0 Then insert()
        sabt1()
    End Sub

    Private Sub t14_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t14.KeyUp, t15.KeyUp
        sabt1()
    End Sub

End Class
