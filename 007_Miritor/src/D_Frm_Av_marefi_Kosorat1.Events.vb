Imports System.Data.SqlClient

''' <summary>
''' Copy/paste of deduction properties and the check-all boxes, which had no handler
''' (shared/unhandled-events.md); as the same menu items of D_Frm_Av_marefi_Taahodat_karfarma11.
''' </summary>
Partial Public Class D_Frm_Av_marefi_Kosorat1

    Private Function NewCommand(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Return cmd
    End Function

    Private Const Scope As String = " and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    ''' <summary>"کپی خصوصیات" on the property grid: the chosen employment type's property becomes the source of a paste.</summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            ' All cells are read before any copy field is set, so a missing row keeps the last copy whole.
            Dim newIdEstekhdam = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            Dim newIdKhososiyat = Val(DataGridView4.CurrentRow.Cells(10).Value.ToString)
            Dim newSal = Val(DataGridView4.CurrentRow.Cells(0).Value.ToString)
            Dim newMah = Val(DataGridView4.CurrentRow.Cells(13).Value.ToString)
            IdEstekhdamCopy = newIdEstekhdam
            IdKhososiyatCoy = newIdKhososiyat
            salcopy = newSal
            mahcopy = newMah
            NamekosoratCopy = TextBoxX7.Text.Trim
            Noekosorat = ComboBox6.SelectedIndex.ToString
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا خصوصیت مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>"جایگذاری خصوصیات": the copied property and its formulas go to every checked employment type.</summary>
    Private Sub جایگذاریخصوصیاتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریخصوصیاتToolStripMenuItem.Click
        If IdEstekhdamCopy = "" Then
            Pmsgbox.ShowMessage(1, "لطفا خصوصیات مورد نظر را کپی نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            DataGridView3.EndEdit()
        Catch ex As Exception
        End Try
        If Noekosorat <> ComboBox6.SelectedIndex.ToString Then
            Pmsgbox.ShowMessage(1, "نوع کسورات کپی شده با کسورات انتخابی برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim targets As New List(Of Integer)
        For Each row As DataGridViewRow In DataGridView3.Rows
            If row.Cells(5).Value IsNot Nothing AndAlso row.Cells(5).Value IsNot DBNull.Value AndAlso CBool(row.Cells(5).Value) Then targets.Add(CInt(Val(row.Cells(0).Value.ToString)))
        Next
        If targets.Count = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim tr As SqlTransaction = Nothing
        Try
            ' Targets that already have salaries or properties from the copied period on get the property undated.
            Dim later As New List(Of Integer)
            Dim hasSalary As Boolean = False
            For Each code As Integer In targets
                Dim c1 As SqlCommand = NewCommand("select count(*) from p_M_Mohasebe_Hogog where code_estakhdam=@e and ((sal_jari=@sal and mah_jari>=@mah) or sal_jari>@sal)" & Scope)
                c1.Parameters.AddWithValue("@e", code) : c1.Parameters.AddWithValue("@sal", Val(salcopy)) : c1.Parameters.AddWithValue("@mah", Val(mahcopy))
                Dim c2 As SqlCommand = NewCommand("select count(*) from p_av_kosorat_khososiat where name_kosorat=@n and code_estekhdam=@e and ((sale_sodor=@sal and mahe_sodor>=@mah) or sale_sodor>@sal)" & Scope)
                c2.Parameters.AddWithValue("@n", NamekosoratCopy) : c2.Parameters.AddWithValue("@e", code) : c2.Parameters.AddWithValue("@sal", Val(salcopy)) : c2.Parameters.AddWithValue("@mah", Val(mahcopy))
                Dim s As Integer = CInt(c1.ExecuteScalar())
                If s > 0 Then hasSalary = True
                If s > 0 Or CInt(c2.ExecuteScalar()) > 0 Then later.Add(code)
            Next
            Dim ask As String = "آیا می خواهید جایگذاری انجام شود؟"
            If hasSalary Then
                ask = "برای نوع استخدام انتخابی حقوق ثبت شده است آیا می خواهید جایگذاری انجام شود؟"
            ElseIf later.Count > 0 Then
                ask = "برای نوع استخدام انتخابی خصوصیات ثبت شده است آیا می خواهید جایگذاری انجام شود؟"
            End If
            If Pmsgbox.ShowMessage(1, ask, "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
            ' The inserts of all targets are one transaction: a failure writes none of them.
            tr = ClsFunction.setcon().BeginTransaction()
            For Each code As Integer In targets
                Dim m As SqlCommand = NewCommand("select isnull(max(code_makhfi),0) from p_av_kosorat_khososiat where name_kosorat=@n and code_estekhdam=@e" & Scope)
                m.Parameters.AddWithValue("@n", TextBoxX7.Text.Trim) : m.Parameters.AddWithValue("@e", code) : m.Transaction = tr
                Dim newId As Integer = CInt(Val(m.ExecuteScalar().ToString)) + 1
                If newId > 999999999 Then newId = 0
                Dim undated As Boolean = later.Contains(code)
                Dim ins As SqlCommand = NewCommand(
                    "insert into p_av_kosorat_khososiat (name_kosorat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, Sabt, geyre_faal, sal_etabar, mah_etabar, moavage_sale_jari, moavage_na_pazir, code_a, code_sh, code_b, code_da, code_dy, olaviat) " &
                    "select @name, @e, @id, " & If(undated, "0, 0, 0, 0", "sale_sodor, mahe_sodor, sale_ejra, mahe_ejra") & ", mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, " & If(undated, "0", "Sabt") & ", geyre_faal, " & If(undated, "0, 0", "sal_etabar, mah_etabar") & ", moavage_sale_jari, moavage_na_pazir, code_a, code_sh, code_b, code_da, code_dy, olaviat " &
                    "from p_av_kosorat_khososiat where name_kosorat=@src and code_estekhdam=@srcE and code_makhfi=@srcId" & Scope & "; " &
                    "insert into p_avkosorat_mohasebat (name_kosorat, code_estekhdam, code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, Sabt, mab_hadagal_bime, mab_hadaksar_bime, code_a, code_sh, code_b, code_da, code_dy) " &
                    "select @name, @e, @id, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, Sabt, mab_hadagal_bime, mab_hadaksar_bime, code_a, code_sh, code_b, code_da, code_dy " &
                    "from p_avkosorat_mohasebat where name_kosorat=@src and code_estekhdam=@srcE and code_khososiat=@srcId" & Scope)
                ins.Parameters.AddWithValue("@name", TextBoxX7.Text.Trim)
                ins.Parameters.AddWithValue("@e", code)
                ins.Parameters.AddWithValue("@id", newId)
                ins.Parameters.AddWithValue("@src", NamekosoratCopy)
                ins.Parameters.AddWithValue("@srcE", Val(IdEstekhdamCopy))
                ins.Parameters.AddWithValue("@srcId", Val(IdKhososiyatCoy))
                ins.Transaction = tr
                ins.ExecuteNonQuery()
            Next
            tr.Commit()
            tr = Nothing
            dg_show_estekhdam()
            IdEstekhdamCopy = ""
            IdKhososiyatCoy = ""
        Catch ex As Exception
            Try
                If tr IsNot Nothing Then tr.Rollback()
            Catch
            End Try
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>"کپی خصوصیات" on the deduction list: the chosen deduction becomes the source of ToolStripMenuItem6's paste.</summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try
            NamekosoratKoliCopy = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            NoekosoratCopy = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
            Dim c As SqlCommand = NewCommand("select count(*) from p_av_kosorat_khososiat where name_kosorat=@n" & Scope)
            c.Parameters.AddWithValue("@n", NamekosoratKoliCopy)
            If CInt(c.ExecuteScalar()) < 1 Then
                Pmsgbox.ShowMessage(1, "برای کسورات انتخابی خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا کسورات مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>Checks or clears the paste column (5) of every employment type.</summary>
    Private Sub CheckBx1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBx1.CheckedChanged
        For x As Integer = 0 To DataGridView3.Rows.Count - 1
            DataGridView3.Rows(x).Cells(5).Value = CheckBx1.Checked
        Next
    End Sub

    ''' <summary>Checks or clears the paste column (11) of every deduction.</summary>
    Private Sub CheckBx2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBx2.CheckedChanged
        For x As Integer = 0 To DataGridView2.Rows.Count - 1
            DataGridView2.Rows(x).Cells(11).Value = CheckBx2.Checked
        Next
    End Sub
End Class
