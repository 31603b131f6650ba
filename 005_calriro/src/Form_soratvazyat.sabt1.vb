Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a statement on sheet TextBox1 of the open year and unit (@code_s, @salmali and the five
    ''' unit codes are added here, further values as name/value pairs).
    ''' </summary>
    Private Function SoratTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Using cmd As New SqlCommand(sql, ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@code_s", CInt(Val(TextBox1.Text)))
            cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
            cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
            cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
            cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
            cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
            For p As Integer = 0 To values.Length - 2 Step 2
                cmd.Parameters.AddWithValue(CStr(values(p)), values(p + 1))
            Next
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    Private Const SoratKey As String = " code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

    ''' <summary>
    ''' Saves the header of the sheet this form holds (id): date, description, contractor's
    ''' account, kind of goods, kind of deal and contract amount (as Form_sorataglam2.sabt1 does
    ''' for its sheets).
    ''' </summary>
    Sub sabt1()
        Try
            If Val(TextBox1.Text) = id And id > 0 Then
                SoratTable(" update soratVazyat1 set date_s=@date_s, sharh=@sharh, code_h=@code_h, code_g=@code_g, code_k=@code_k, code_m=@code_m, code_t=@code_t, code_t2=@code_t2," &
                           " noe_kala=@noe_kala, noe_moamele=@noe_moamele, mab_peyman=@mab_peyman where" & SoratKey,
                           "@date_s", Trim(TextBox2.Text), "@sharh", TextBox3.Text.Trim, "@code_h", TIdBank.Text.Trim,
                           "@code_g", g1, "@code_k", k1, "@code_m", m1, "@code_t", t1, "@code_t2", t2,
                           "@noe_kala", ComboBox19.Text.Trim, "@noe_moamele", ComboBox1.Text.Trim,
                           "@mab_peyman", Val(TextBoxX4.Text.Replace(",", "").Replace("،", "")))
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the account of the current grid line in ListBox1: its levels from serch_hasab and its
    ''' dependent group and levels (as Form_sorataglam2.enter_moshkhat, with this grid's columns).
    ''' </summary>
    Sub enter_moshkhat()
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            If row Is Nothing Then Exit Sub
            Dim c = Function(i As Integer) Val(Trim(Convert.ToString(row.Cells(i).Value)))
            NameHesab = ""
            ListBox1.Items.Clear()
            Dim dt_hesab As DataTable = SoratTable("select code_g,name_g,code_hk,name_k,code_hm,name_m,code_ht,name_t,code_h_t2,name_t2,name_h from serch_hasab where salmali=@salmali and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy",
                                            "@g", c(8), "@k", c(9), "@m", c(10), "@t", c(11), "@t2", c(12))
            If dt_hesab.Rows.Count > 0 Then
                Dim r As DataRow = dt_hesab.Rows(0)
                ListBox1.Items.Add("گروه : " & Trim(r(0).ToString) & " - " & Trim(r(1).ToString))
                ListBox1.Items.Add("کل : " & Trim(r(2).ToString) & " - " & Trim(r(3).ToString))
                ListBox1.Items.Add("معین : " & Trim(r(4).ToString) & " - " & Trim(r(5).ToString))
                If Trim(r(7).ToString) <> "" Then ListBox1.Items.Add("تفصیل1: " & Trim(r(6).ToString) & " - " & Trim(r(7).ToString))
                If Trim(r(9).ToString) <> "" Then ListBox1.Items.Add("تفصیل2: " & Trim(r(8).ToString) & " - " & Trim(r(9).ToString))
                NameHesab = Trim(r("name_h").ToString)
            End If
            Dim dt_groh As DataTable = SoratTable("select name_m from groh_vabaste where salmali=@salmali and code_m=@goroh and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@goroh", c(13))
            If dt_groh.Rows.Count > 0 Then ListBox1.Items.Add("گروه وابسته :" & c(13) & "-" & Trim(dt_groh.Rows(0)(0).ToString))
            Dim levels() As Integer = {c(14), c(18), c(19), c(20)}
            Dim names() As String = {"سطح1 :", "سطح2 :", "سطح3 :", "سطح4 :"}
            For lv As Integer = 0 To 3
                If levels(lv) = 0 Then Exit For
                Dim dt_zirgroh As DataTable = SoratTable("select name_m from zirgroh_vabaste where salmali=@salmali and code_groh=@goroh and code_m=@zir and code_m1=@m1 and code_m2=@m2 and code_m3=@m3 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy",
                                                "@goroh", c(13), "@zir", c(14), "@m1", IIf(lv >= 1, c(18), 0), "@m2", IIf(lv >= 2, c(19), 0), "@m3", IIf(lv >= 3, c(20), 0))
                If dt_zirgroh.Rows.Count > 0 Then
                    ListBox1.Items.Add(names(lv) & levels(lv) & "-" & Trim(dt_zirgroh.Rows(0)(0).ToString))
                    NameHesab = Trim(dt_zirgroh.Rows(0)(0).ToString)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the form for a new sheet, after saving the header of the one shown.
    ''' </summary>
    Sub ne()
        sabt1()
        id = 0
        reset()
        TextBox2.Enabled = True
        TextBoxX4.Enabled = True
        TIdBank.Enabled = True
        ComboBox19.Enabled = True
        ComboBox1.Enabled = True
        TextBox3.Enabled = True
        ActiveControl = TextBox2
    End Sub

    ''' <summary>
    ''' Deletes sheet TextBox1 (header and lines) after asking; a sheet booked in a voucher (t4) is
    ''' refused until its booking is undone (b_sabt).
    ''' </summary>
    Private Sub del()
        If Val(TextBox1.Text) = 0 Then Exit Sub
        If t4.Text.Trim <> "" Then
            Pmsgbox.ShowMessage(1, "برگه شماره " & TextBox1.Text & " در سند " & t4.Text & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید برگه شماره " & TextBox1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        SoratTable(" delete from soratVazyat2 where" & SoratKey)
        SoratTable(" delete from soratVazyat1 where" & SoratKey)
        id = 0
        reset()
    End Sub

    ''' <summary>
    ''' Prints the sheet's itemised list (the SorratMasraf report of صورت جلسه مصرف).
    ''' </summary>
    Private Sub print()
        صورتجلسهمصرفToolStripMenuItem_Click(Me, EventArgs.Empty)
    End Sub
End Class
