Option Compare Text
''' <summary>
''' Form_control_asand: the control of the year's vouchers (کنترل اسناد): each voucher (sanad1) with its
''' state and its two control marks, reviewed (barasi) and approved (tayid), which are ticked here
''' and kept at once; a voucher reviewed or approved is no longer unposted (Form_bargash_sabt_asnad).
''' A double click opens the voucher, whose window reads its number from this grid's current cell.
''' </summary>
Public Class Form_control_asand
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents ButtonShow As Button

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        ButtonShow = FormParts.Btn(row, "ButtonShow", "نمایش سند")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        DataGridView1.ReadOnly = False
        Name = "Form_control_asand"
        Text = "کنترل اسناد"
    End Sub

    Private Sub db_show()
        Dim dt As DataTable = ParamTable("select code_s, date_s, sharh, case when sabt_m=1 and sabt_g=1 then N'قطعی' when sabt_m=1 then N'موقت' else N'پیش نویس' end as vaziat," &
                                         " cast(case when barasi=1 then 1 else 0 end as bit) as barasi, cast(case when tayid=1 then 1 else 0 end as bit) as tayid from sanad1 where salmali=@salmali and " & UnitWhere & " order by code_s")
        FormParts.Show(DataGridView1, dt, "شماره سند", "تاریخ", "شرح", "وضعیت", "بررسی شده", "تایید شده")
        For c As Integer = 0 To 3
            DataGridView1.Columns(c).ReadOnly = True
        Next
    End Sub

    Private Sub Form_control_asand_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_show()
    End Sub

    ''' <summary>A mark ticked or cleared is kept on its voucher.</summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        If e.RowIndex < 0 OrElse e.ColumnIndex < 4 Then Exit Sub
        Dim mark As String = DataGridView1.Columns(e.ColumnIndex).DataPropertyName
        Dim r As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        ParamExec("update sanad1 set " & mark & "=@v where code_s=@s and salmali=@salmali and " & UnitWhere, "@v", If(CBool(r.Cells(e.ColumnIndex).Value), 1, 0), "@s", Val(r.Cells(0).Value & ""))
    End Sub

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        If DataGridView1.IsCurrentCellDirty Then DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub ShowVoucher()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        DataGridView1.CurrentCell = DataGridView1.CurrentRow.Cells(0)
        Form_sanad_ha1a.ShowDialog()
        db_show()
    End Sub

    Private Sub ButtonShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonShow.Click
        ShowVoucher()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex < 4 Then ShowVoucher()
    End Sub
End Class
