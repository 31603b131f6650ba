Option Compare Text
Imports System.Data.SqlClient

''' <summary>
''' Form_Kh_moro_Daramad1: the review of the year's income (مرور درآمد) from which their voucher is
''' issued, as Form_sabt_sanada.sabt_Form_Kh_daramad reads it: one row per income slip (daramad1,
''' kind "درآمد", its lines' total) and per deposit slip (Fish, kind "فیش"), by position: 0 the
''' slip's number, 1 date, 2 narration, 3 amount, 4 voucher, 5 the tick that picks it, 6 kind,
''' 7 source. "صدور سند" opens the voucher dialog, which writes the ticked slips into a new or a
''' chosen voucher dated DateChek; Form_kh_filter_Daramad narrows the list (its Shart) and calls
''' db_show; "نمایش سند" opens the row's voucher in the voucher window.
''' </summary>
Public Class Form_Kh_moro_Daramad1
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents TextBoxDate As TextBox
    Friend WithEvents ButtonSanad As Button
    Friend WithEvents ButtonFilter As Button
    Friend WithEvents ButtonShow As Button
    Friend WithEvents ButtonBack As Button
    ''' <summary>The date of the voucher issued (TextBoxDate when it is issued).</summary>
    Public DateChek As String = ""
    ''' <summary>Posts the rows imported from the national revenue system's Excel (daramadIR); none is listed here.</summary>
    Public SabtDaramadRizIransystem As Boolean

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        TextBoxDate = FormParts.Field(row, "TextBoxDate", "تاریخ سند", New TextBox, 90)
        ButtonSanad = FormParts.Btn(row, "ButtonSanad", "صدور سند")
        ButtonFilter = FormParts.Btn(row, "ButtonFilter", "فیلتر")
        ButtonShow = FormParts.Btn(row, "ButtonShow", "نمایش سند")
        ButtonBack = FormParts.Btn(row, "ButtonBack", "بازگشت")
        GridEX1 = New Janus.Windows.GridEX.GridEX With {.Name = "GridEX1", .Dock = DockStyle.Fill, .AllowUserToAddRows = False}
        Controls.Add(GridEX1)
        GridEX1.BringToFront()
        Name = "Form_Kh_moro_Daramad1"
        Text = "مرور درآمد"
    End Sub

    Private Sub Form_Kh_moro_Daramad1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        TextBoxDate.Text = set_data.date_roze
        db_show()
    End Sub

    ''' <summary>Lists the income and deposit slips of the fiscal year that the filter's condition keeps.</summary>
    Public Sub db_show()
        Const Keys As String = " salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim cmd As New SqlCommand("select * from (select code_d, max([date]) as [date], max(sharh) as sharh, sum(isnull(mablag_chek,0)) as mablag, cast(max(Sanad) as int) as sanad," &
                                  " cast(0 as bit) as En, N'درآمد' as noe, N'' as manba from daramad_show where" & Keys & " group by code_d" &
                                  " union all select Id, [Date], Sharh, MablageFish, IdSanad, cast(0 as bit), N'فیش', N'' from Fish where" & Keys & ") as a" &
                                  " where 1=1 " & If(Form_kh_filter_Daramad.Shart, "") & " order by noe, code_d", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        GridEX1.DataSource = dt
        Dim captions() As String = {"شماره", "تاریخ", "شرح", "مبلغ", "سند", "انتخاب", "نوع", "منبع"}
        For i As Integer = 0 To captions.Length - 1
            GridEX1.RootTable.Columns(i).Caption = captions(i)
            If i <> 5 Then GridEX1.RootTable.Columns(i).EditType = Janus.Windows.GridEX.EditType.NoEdit
        Next
    End Sub

    ''' <summary>The ticked slips go into a voucher through the voucher dialog; the list then shows their voucher.</summary>
    Private Sub ButtonSanad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSanad.Click
        GridEX1.UpdateData()
        If Not GridEX1.GetRows().Any(Function(r) CBool(If(r.Cells(5).Value, False))) Then
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        DateChek = Trim(TextBoxDate.Text)
        Form_sabt_sanada.ShowDialog()
        db_show()
    End Sub

    Private Sub ButtonFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonFilter.Click
        Form_kh_filter_Daramad.ShowDialog()
    End Sub

    Private Sub ButtonShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonShow.Click
        If GridEX1.CurrentRow Is Nothing OrElse Val(GridEX1.CurrentRow.Cells(4).Value & "") = 0 Then Exit Sub
        Form_sanad_ha1a.FrmName = "Form_Kh_moro_Daramad"
        Form_sanad_ha1a.ShowDialog()
    End Sub

    ''' <summary>A deposit slip's row opens it in the deposit slip window (which reads the row's number).</summary>
    Private Sub GridEX1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles GridEX1.CellDoubleClick
        If GridEX1.CurrentRow Is Nothing OrElse Form_Kh_Fish.Visible OrElse Trim(GridEX1.CurrentRow.Cells(6).Value & "") = "درآمد" Then Exit Sub
        Form_Kh_Fish.ShowDialog()
        db_show()
    End Sub

    Private Sub ButtonBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonBack.Click
        Close()
    End Sub
End Class
