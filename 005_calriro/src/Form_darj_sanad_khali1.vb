Option Compare Text
''' <summary>
''' Form_darj_sanad_khali1: blank vouchers inserted after a voucher (درج سند خالی), as
''' Form_darj_sanad_khaliSoratRiz inserts blank item-list sheets: the vouchers numbered above the
''' start TextBox1 move up by the count TextBox2, with the tables that name a voucher number, as
''' the renumbering's shift (Form_shomaregozari_asnad1) moves them; the start keeps its number.
''' </summary>
Public Class Form_darj_sanad_khali1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents ButtonX1 As Button
    Friend WithEvents ButtonX2 As Button
    Friend WithEvents DataGridView1 As DataGridView

    ' The tables and columns that hold a voucher number, as the renumbering shifts them.
    Private Shared ReadOnly Numbered()() As String = {
        ({"sanad1", "code_s"}), ({"sanad2", "code_s"}), ({"sanad2", "CodeSEtebar"}), ({"zamayem", "code_s"}), ({"daryaft1", "sanad"}),
        ({"daramad1", "sanad"}), ({"nagde_vagozari_daryafty1", "code_s"}), ({"vosol_bargashti1", "code_s"}), ({"odat_chek_dayafti1", "code_s"}),
        ({"SoratAglam1", "IdSanad"}), ({"SoratAglam2", "code_ssanad"}), ({"DaramadTax1", "IdSanad"}), ({"DaramadTax2", "code_ssanad"}),
        ({"sanad2markazhazine", "code_s"}), ({"sanadmadarekpayvast", "code_s"}), ({"p_As_Pardakht_alalhasab", "sh_sanad"}),
        ({"p_As_Pardakht_Hogog_sarbarg", "sh_sanad"}), ({"P_SanadPardakhtMaliyat", "IdSanad"}), ({"darkhast1", "sanad"}), ({"Takhsis1", "sanad"}),
        ({"pardakht1", "sanad"}), ({"PardakhtAmaliyat1", "code_s"})}

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        TextBox1 = FormParts.Field(row, "TextBox1", "بعد از سند شماره", New TextBox, 80)
        TextBox2 = FormParts.Field(row, "TextBox2", "تعداد سند خالی", New TextBox, 60)
        ButtonX1 = FormParts.Btn(row, "ButtonX1", "درج")
        ButtonX2 = FormParts.Btn(row, "ButtonX2", "بازگشت")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "Form_darj_sanad_khali1"
        Text = "درج سند خالی"
    End Sub

    Private Sub bar()
        FormParts.Show(DataGridView1, ParamTable("select code_s, date_s from sanad1 where salmali=@salmali and " & UnitWhere & " order by code_s"), "شماره سند", "تاریخ")
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox1.Focus()
    End Sub

    Private Sub Form_darj_sanad_khali1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        bar()
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX2.Click
        Close()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX1.Click
        If Val(TextBox1.Text) <= 0 Or Val(TextBox2.Text) <= 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim count As Integer = CInt(Val(TextBox2.Text))
        If Val(ParamValue("select max(code_s) from sanad1 where salmali=@salmali and " & UnitWhere) & "") + count > 999999 Then
            Pmsgbox.ShowMessage(1, "شماره سند بزرگتر از 6 رقم می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' As its siblings: not while another user has the module open on this year and unit.
        Dim others As DataTable = objDbfunctions.FunQry_sys(" select NameKarbar from FrmFlagShow where FrmName='FormMali' and CodeKarbar <>" & Val(set_data.code) & " and salmali='" & Val(set_data.id_salmali) & "' and code_a='" & set_data.code_a & "' and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If others.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نرم افزار فوق توسط کاربر " & String.Join(" / ", others.Rows.Cast(Of DataRow).Select(Function(r) Trim(r(0).ToString))) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید سند خالی درج شوند؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        Dim batch As String = String.Join(vbLf, Numbered.Select(Function(t) "update " & t(0) & " set " & t(1) & "=" & t(1) & "+@count where " & t(1) & ">@code_s and salmali=@salmali and " & UnitWhere))
        If Fensaro.set_data.conImage IsNot Nothing AndAlso Fensaro.set_data.conImage.State = ConnectionState.Open Then
            batch &= vbLf & "update " & Fensaro.set_data.conImage.Database & ".dbo.zamayem set code_s=code_s+@count where code_s>@code_s and salmali=@salmali and " & UnitWhere
        End If
        ' As the renumbering shifts them: daramadIRSabt keeps only the village code, and the payroll's
        ' benefits header is moved where the database has it.
        batch &= vbLf & "update daramadIRSabt set code_s=code_s+@count where code_s>@code_s and salmali=@salmali and code_dy=@code_dy"
        batch &= vbLf & "if object_id('p_As_Pardakht_HogogMazya_sarbarg') is not null update p_As_Pardakht_HogogMazya_sarbarg set sh_sanad=sh_sanad+@count where sh_sanad>@code_s and salmali=@salmali and " & UnitWhere
        ' One transaction, so a statement that fails leaves no table shifted.
        Dim cmd As SqlClient.SqlCommand = ParamCommand(batch, {"@count", count, "@code_s", CInt(Val(TextBox1.Text))})
        cmd.Transaction = cmd.Connection.BeginTransaction()
        Try
            cmd.ExecuteNonQuery()
            cmd.Transaction.Commit()
        Catch ex As Exception
            If cmd.Transaction.Connection IsNot Nothing Then cmd.Transaction.Rollback()
            Pmsgbox.ShowMessage(1, "درج سند انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        objDbfunctions.funNonQry("insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali, code_a, code_sh, code_b, code_da, code_dy)values( " & Val(set_data.code) & " , '" & Trim(set_data.name_karbar).Replace("'", "''") & "' , 'سند' , " & Val(TextBox1.Text) & " , '" & count & "' , 'درج سند' , '" & Convert.ToString(set_data.date_roze).Replace("'", "''") & "' , '" & Trim(Form_Main_mali_a1.ToolStripTextBox2.Text).Replace("'", "''") & "',''," & Val(set_data.id_salmali) & ", '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "' ) ")
        bar()
    End Sub
End Class
