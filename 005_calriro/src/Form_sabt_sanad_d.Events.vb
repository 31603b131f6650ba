Option Compare Text
Imports System.Data.SqlClient

' The voucher dialog that a receipt's Save opens (انتخاب سند): its list and buttons, joined as on
' its twin Form_sabt_sanada (dg_show, new_sabt and the handlers of Form_sabt_sanada.19.vb) for the
' forms this dialog posts (receipts, deposits, collections, returns).
Partial Public Class Form_sabt_sanad_d
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the open (unposted) vouchers of the form's date, the one of the receipt's date chosen.
    ''' </summary>
    Private Sub dg_show()
        Dim tarikh_form As String = FormDate()
        Dim cmd As New SqlCommand("SELECT code_s,date_s FROM  sanad1  where sabt_m='false' and date_s =@date_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@date_s", tarikh_form)
        cmd.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        DataGridView2.AutoGenerateColumns = False
        Dim dv As New DataView(dt)
        dv.Sort = "code_s"
        DataGridView2.DataSource = dv
        DataGridView2.Columns(0).DataPropertyName = "code_s"
        DataGridView2.Columns(1).DataPropertyName = "date_s"
        Me.ActiveControl = DataGridView2
    End Sub

    ''' <summary>The date of the form being posted, else today.</summary>
    Private Function FormDate() As String
        Dim tarikh_form As String = ""
        If Form_Kh_Daryaft2.Visible Then tarikh_form = Trim(Form_Kh_Daryaft2.t2.Text)
        If Form_Kh_Nagd.Visible Then tarikh_form = Trim(Form_Kh_Nagd.t2.Text)
        If Form_Kh_Vosol1.Visible Then tarikh_form = Trim(Form_Kh_Vosol1.t2.Text)
        If Form_Kh_Odat.Visible Then tarikh_form = Trim(Form_Kh_Odat.t2.Text)
        If tarikh_form = "" Then tarikh_form = date_roze
        Return tarikh_form
    End Function

    ''' <summary>
    ''' New voucher (F2): after the fiscal-year and closed-accounts checks, each visible form posts
    ''' into a voucher of its own; the dialog closes once every routine has succeeded.
    ''' </summary>
    Private Sub new_sabt()
        If Microsoft.VisualBasic.Mid(FormDate(), 1, 4) <> set_data.salmali.ToString() Then
            Pmsgbox.ShowMessage(1, "تاریخ روز در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("select * from sanad where (noe='1' or noe='2') and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Form_Kh_Daryaft2.Visible Then
            sabt_new = True
            If Not sabt_Form_Kh_Daryaft() Then Exit Sub
        End If
        If Form_Kh_Nagd.Visible Then
            sabt_new = True
            If Not sabt_Form_Kh_Nagd() Then Exit Sub
        End If
        If Form_Kh_Vosol1.Visible Then
            sabt_new = True
            If Not sabt_Form_Kh_Vosol() Then Exit Sub
        End If
        If Form_Kh_Odat.Visible Then
            sabt_new = True
            If Not sabt_Form_Kh_Odat() Then Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub Form_sabt_sanad_d_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        dg_show()
    End Sub

    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        DataGridView2.CurrentRow.Selected = True
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Try
            DataGridView2.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
        sabt()
    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Then
            sabt_new = False
            sabt()
        End If
    End Sub

    ''' <summary>F12 posts into the chosen voucher, F2 makes a new one, Escape closes.</summary>
    Private Sub Form_sabt_sanad_d_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then sabt_new = False : sabt()
        If e.KeyCode = Keys.F2 Then new_sabt()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        sabt()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        new_sabt()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
End Class
