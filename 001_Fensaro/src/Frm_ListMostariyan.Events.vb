' The customer list's opening event, which no file handled: it shows the customers.
Partial Public Class Frm_ListMostariyan
    Private Sub Frm_ListMostariyan_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_m_show()
    End Sub
End Class

' The rest of the customer list's handlers: new (F2), save (F4), delete (F5), close (Esc), the
' function keys of its boxes and the Enter/Down/Up moves between the boxes in their TabIndex order.
Partial Public Class Frm_ListMostariyan

    ' Which column of Table_MoshtariyanShow() each box shows: the indexes DataGridView1_CurrentCellChanged
    ' reads, so a save writes each box back to the column it came from (tt7 and TId are display-only).
    Private Function SabtBoxes() As Dictionary(Of Integer, Object)
        Dim m As New Dictionary(Of Integer, Object)
        m(0) = Trim(tt1.Text) : m(1) = Trim(tt2.Text) : m(2) = Trim(tt3.Text) : m(3) = Trim(tt8.Text)
        m(4) = Trim(tt14.Text) : m(5) = Trim(tt15.Text) : m(6) = Replace(Trim(tt12.Text), ",", "")
        m(7) = Trim(tt4.Text) : m(8) = Trim(tt5.Text) : m(9) = Trim(tt6.Text)
        Dim ch() As CheckBox = {ch1, ch2, ch3, ch4, ch5, ch6, ch7, ch8, ch9}
        For i As Integer = 0 To 8
            m(10 + i) = ch(i).Checked
        Next
        m(19) = Trim(tt11.Text) : m(20) = Trim(tt9.Text) : m(21) = Trim(tt17.Text) : m(22) = Trim(tt18.Text)
        m(23) = Trim(tt16.Text) : m(24) = Trim(tt19.Text) : m(25) = Trim(tt13.Text) : m(26) = Trim(tt10.Text)
        m(29) = CheckBox2.Checked : m(30) = CheckBox3.Checked : m(31) = CheckBox4.Checked
        m(35) = Trim(cc1.Text) : m(37) = C1.SelectedIndex + 1
        Return m
    End Function

    Private Sub ne()
        For Each t As Control In New Control() {tt1, tt2, tt3, tt4, tt5, tt6, tt7, tt8, tt9, tt10, tt11, tt12, tt13, tt14, tt15, tt16, tt17, tt18, tt19, TId}
            t.Text = ""
        Next
        For Each c As CheckBox In New CheckBox() {ch1, ch2, ch3, ch4, ch5, ch6, ch7, ch8, ch9, CheckBox1, CheckBox2, CheckBox3, CheckBox4}
            c.Checked = False
        Next
        cc1.Text = ""
        C1.SelectedIndex = -1
        tt1.Focus()
    End Sub

    ' Saves the boxes: a new customer (no TId, or CheckBox1 "ایجاد" ticked) is inserted, else the
    ' row of IdAsli TId is updated.
    Private Sub sabt()
        Dim dt As DataTable = TryCast(DataGridView1.DataSource, DataTable)
        If dt Is Nothing OrElse dt.Columns.Count < 38 Then
            Call Pmsgbox.ShowMessage(1, "ارتباط با چکاد برقرار نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(tt1.Text) = "" Or Trim(tt2.Text) = "" Or Trim(tt3.Text) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt1.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim cms As New SqlClient.SqlCommand("", cone)
        Dim cols As String = "", vals As String = "", sets As String = ""
        For Each kv As KeyValuePair(Of Integer, Object) In SabtBoxes()
            Dim col As String = "[" & dt.Columns(kv.Key).ColumnName & "]"
            cols &= If(cols = "", "", ", ") & col
            vals &= If(vals = "", "", ", ") & "@p" & kv.Key
            sets &= If(sets = "", "", ", ") & col & "=@p" & kv.Key
            cms.Parameters.AddWithValue("@p" & kv.Key, kv.Value)
        Next
        If Trim(TId.Text) = "" Or CheckBox1.Checked Then
            cms.CommandText = "insert into Table_Moshtariyan (" & cols & ") values (" & vals & ")"
        Else
            cms.CommandText = "update Table_Moshtariyan set " & sets & " where IdAsli=@IdAsli"
            cms.Parameters.AddWithValue("@IdAsli", Val(TId.Text))
        End If
        cms.ExecuteNonQuery()
        db_m_show()
        ne()
    End Sub

    Private Sub del()
        If Trim(TId.Text) = "" Then
            Call Pmsgbox.ShowMessage(1, "ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید ردیف انتخابی حذف شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim cms As New SqlClient.SqlCommand("delete from Table_Moshtariyan where IdAsli=@IdAsli", cone)
        cms.Parameters.AddWithValue("@IdAsli", Val(TId.Text))
        cms.ExecuteNonQuery()
        db_m_show()
        ne()
    End Sub

    Private Sub Frm_ListMostariyan_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ne()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        del()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles BindingNavigator1.KeyUp, Button1.KeyUp, tt2.KeyUp, tt3.KeyUp
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
    End Sub

    ' The code is a number: only digits.
    Private Sub tt2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles tt2.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = Chr(0)
    End Sub

    Private Sub Boxes_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tt2.KeyDown, tt3.KeyDown, tt4.KeyDown, tt5.KeyDown, tt6.KeyDown, tt8.KeyDown, tt9.KeyDown, tt11.KeyDown, tt13.KeyDown, tt14.KeyDown, tt15.KeyDown, tt18.KeyDown, tt19.KeyDown, ch1.KeyDown, ch2.KeyDown, ch3.KeyDown, ch4.KeyDown, ch5.KeyDown, ch6.KeyDown, ch7.KeyDown, ch8.KeyDown, ch9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Up Then
            Me.SelectNextControl(CType(sender, Control), False, True, True, True)
            e.Handled = True
        End If
    End Sub
End Class
