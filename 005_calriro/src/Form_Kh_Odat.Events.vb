Option Compare Text
Imports System.Data.SqlClient
' New/filter/move/load handlers of Form_Kh_Odat (cheques handed back, odat_chek_dayafti1/2), after
' its twins Form_Kh_Vosol1 and Form_Kh_PardakhtAmaliyat, calling the form's own db_show, endedie,
' set_sabt, print and test_shabake.
Partial Public Class Form_Kh_Odat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' New (F2, Shown): an empty document numbered on its first tick, dated today.
    ''' </summary>
    Private Sub reset()
        t1.Text = " "
        t1.Clear()
        t2.Focus()
        ListBox1.Clear()
        ListBox2.Clear()
        ListBox3.Clear()
        ListBox4.Clear()
        ListBox5.Clear()
        ListBox6.Clear()
        If c1.Items.Count > 0 Then c1.SelectedIndex = 0
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        If Not NewToolStripButton.Enabled Then Return
        reset()
    End Sub

    ''' <summary>
    ''' Filter (F3): refused while another user holds the document.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        Form_Kh_Odat_Filter.ShowDialog()
        Form_Kh_Odat_Filter.Dispose()
    End Sub

    ''' <summary>
    ''' Remove filter: lists the document's cheques again (db_show takes no filter condition).
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        db_show()
    End Sub

    ''' <summary>
    ''' True when the current document may be left: it has a voucher, or no number, or no ticked
    ''' cheque; else the user is told it is not saved.
    ''' </summary>
    Private Function MayLeave() As Boolean
        If Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Val(Replace(t5.Text, ",", "")) = 0 Then Return True
        Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Return False
    End Function

    ''' <summary>
    ''' The document number that the aggregate (min/max) picks among this year's documents, with
    ''' the extra condition cond on @code; Nothing when there is none.
    ''' </summary>
    Private Function OdatCode(ByVal agg As String, ByVal cond As String) As Object
        Dim cmd As New SqlCommand("SELECT " & agg & "(code) FROM odat_chek_dayafti1 where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy" & cond, ClsFunction.setcon())
        AddOdatKeys(cmd)
        Dim v As Object = cmd.ExecuteScalar()
        If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
        Return v
    End Function

    ''' <summary>First, previous, next and last document.</summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = OdatCode("min", "")
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = If(Trim(t1.Text) = "", OdatCode("max", ""), OdatCode("max", " and code<@code"))
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = OdatCode("min", " and code>@code")
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = OdatCode("max", "")
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    ''' <summary>
    ''' Runs a FrmFlag statement (system database) for document code of this form and user.
    ''' </summary>
    Private Sub OdatFlag(ByVal sql As String, ByVal code As String)
        Dim cmd As New SqlCommand(sql, ClsFunction.setconsys())
        cmd.Parameters.AddWithValue("@frm", Name.Trim)
        cmd.Parameters.AddWithValue("@karbar", Val(set_data.code))
        cmd.Parameters.AddWithValue("@code", Val(code))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' A new document number: the one held so far (TextBox22) is let go (its FrmFlag row), the
    ''' new one is marked open for this user unless another holds it, and its header (date t2,
    ''' voucher t3, narration t4) and cheques are shown; an unknown number starts a new document
    ''' dated today.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Const FlagKeys As String = " FrmName=@frm and CodeKarbar=@karbar and code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Try
            If Trim(t1.Text) <> Trim(TextBox22.Text) AndAlso Trim(TextBox22.Text) <> "" Then
                OdatFlag("delete from FrmFlag where" & FlagKeys, TextBox22.Text)
                TextBox22.Clear()
            End If
            Dim found As Boolean = False
            If Val(t1.Text) > 0 AndAlso test_shabake() Then
                OdatFlag("if not exists (select 1 from FrmFlag where" & FlagKeys & ") insert into FrmFlag(CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy) values(@karbar, @frm, @code, @salmali, @code_a, @code_sh, @code_b, @code_da, @code_dy)", t1.Text)
                TextBox22.Text = t1.Text
                Dim cmd As New SqlCommand("SELECT date, code_s, sharh FROM odat_chek_dayafti1 where code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
                AddOdatKeys(cmd)
                Dim dt As New DataTable
                Call New SqlDataAdapter(cmd).Fill(dt)
                If dt.Rows.Count > 0 Then
                    t2.Text = Trim(dt.Rows(0)("date").ToString)
                    t3.Text = Trim(dt.Rows(0)("code_s").ToString)
                    t4.Text = Trim(dt.Rows(0)("sharh").ToString)
                    found = True
                End If
            End If
            If Not found Then
                t2.Text = set_data.date_roze
                t3.Clear()
                t4.Clear()
                t5.Clear()
                ListBox1.Clear()
                ListBox2.Clear()
                ListBox3.Clear()
                ListBox4.Clear()
                ListBox5.Clear()
                ListBox6.Clear()
            End If
            db_show()
            set_sabt()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Leaving a typed number warns when another user holds that document.
    ''' </summary>
    Private Sub t1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Leave
        If Not test_shabake() Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returnable cheques (0) or only this document's (1).
    ''' </summary>
    Private Sub c1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        db_show()
    End Sub

    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        If Val(t3.Text) > 0 Then
            If Form_sanad_ha1a.Visible = False Then Form_sanad_ha1a.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' A tick changed (column 7) joins or drops the cheque (endedie); a click on the tick column
    ''' commits it at once.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        endedie()
    End Sub

    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 7 Then DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        For index As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(index).Cells(0).Value = index + 1
        Next
    End Sub

    Private Sub ListBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.Enter, ListBox4.Enter, ListBox6.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

End Class
