Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a query on sheet TextBox1 of the open year and unit (@code_s, @salmali and the five unit
    ''' codes are added here).
    ''' </summary>
    Private Function SoratTable(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Using cmd As New SqlCommand(sql, ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@code_s", CInt(Val(TextBox1.Text)))
            cmd.Parameters.AddWithValue("@salmali", id_salmali)
            cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
            cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
            cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
            cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    Private Const SoratKey As String = " code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

    ''' <summary>
    ''' Shows sheet TextBox1 (as Form_soratvazyat.db_show does for its sheets): its lines in the grid,
    ''' in the columns sabt2 reads back, the totals, and the voucher it was booked in (t4, which locks
    ''' the header). Moving to another sheet also brings its header (SoratAglam1) into the boxes.
    ''' </summary>
    Sub db_show()
        Try
            If Val(TextBox1.Text) <> id Then
                Dim dt_sarbarg As DataTable = SoratTable("select a.*, (select top(1) name_m from code_hasab c where c.salmali=a.salmali and c.code_g=a.code_g and c.code_k=a.code_k and c.code_m=a.code_m and c.code_t=a.code_t and c.code_t2=a.code_t2 and c.code_a=a.code_a and c.code_sh=a.code_sh and c.code_b=a.code_b and c.code_da=a.code_da and c.code_dy=a.code_dy) as name_h from SoratAglam1 a where" & SoratKey.Replace(" code_", " a.code_").Replace("salmali=", "a.salmali="))
                If dt_sarbarg.Rows.Count > 0 Then
                    id = Val(TextBox1.Text)
                    Dim r As DataRow = dt_sarbarg.Rows(0)
                    TextBox2.Text = Trim(r("date_s").ToString)
                    TextBox3.Text = Trim(r("sharh").ToString)
                    TIdBank.Text = Trim(r("code_h").ToString)
                    TNameBank.Text = Trim(r("name_h").ToString)
                    TextBoxX3.Text = Trim(r("id_moshtari").ToString)
                    TextBoxX4.Text = Trim(r("nam_moshtari").ToString)
                    ComboBox19.Text = Trim(r("noe_kala").ToString)
                    ComboBox1.Text = Trim(r("noe_moamele").ToString)
                    g1 = Val(r("code_g").ToString) : k1 = Val(r("code_k").ToString) : m1 = Val(r("code_m").ToString)
                    t1 = Val(r("code_t").ToString) : t2 = Val(r("code_t2").ToString)
                    gv = Val(r("gv").ToString) : zv = Val(r("zv").ToString)
                    mv1 = Val(r("mv1").ToString) : mv2 = Val(r("mv2").ToString) : mv3 = Val(r("mv3").ToString)
                    CheckBoxX1.Checked = Val(IIf(TypeOf r("arzieshafodeh") Is Boolean, IIf(r("arzieshafodeh"), 1, 0), r("arzieshafodeh")).ToString) <> 0
                End If
            End If

            Dim dtab_d As DataTable = SoratTable(" select *, ROW_NUMBER() OVER(ORDER BY r) AS Row, isnull(tadad,0)*isnull(mab_bad,0) as mab_kol from SoratAglam2 where" & SoratKey & " order by r")
            Dim names() As String = {"Row", "Entekhab", "code_h", "code_mh", "NameKala", "VahedKala", "sharh_articl", "tadad", "mab_bad", "mab_kol", "Takhfif", "mab_khales",
                                     "mab_arzesh", "mab_pardakht", "code_g", "code_k", "code_m", "code_t", "code_t2", "code_goroh", "code_zirgoroh", "r", "code_hP", "",
                                     "date_s", "code_ssanad", "code_gP", "code_kP", "code_mP", "code_tP", "code_t2P", "RSanad", "noe_kala", "noe_moamele",
                                     "code_m1", "code_m2", "code_m3", "gv", "zv", "mv1", "mv2", "mv3"}
            DataGridView1.DataSource = Nothing
            DataGridView1.AutoGenerateColumns = False
            For c As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
                DataGridView1.Columns(c).DataPropertyName = names(c)
            Next
            DataGridView1.DataSource = dtab_d
            TextBox2.ReadOnly = False
            If DataGridView1.Rows.Count > 0 Then
                Try
                    DataGridView1.CurrentRow.Selected = False
                Catch ex As Exception
                End Try
            End If

            ' Totals of the sheet: amount, discount, net, value added, payable (saved as SumMAb) and count.
            Dim sums() As Decimal = {0, 0, 0, 0, 0, 0}
            For Each r As DataRow In dtab_d.Rows
                sums(0) += Val(r("mab_kol").ToString)
                sums(1) += Val(r("Takhfif").ToString)
                sums(2) += Val(r("mab_khales").ToString)
                sums(3) += Val(r("mab_arzesh").ToString)
                sums(4) += Val(r("mab_pardakht").ToString)
                sums(5) += Val(r("tadad").ToString)
            Next
            TextboxX_fensaro5.Text = Math.Round(sums(0))
            TextboxX_fensaro2.Text = Math.Round(sums(1))
            TextboxX_fensaro1.Text = Math.Round(sums(2))
            TextboxX_fensaro3.Text = Math.Round(sums(3))
            TextboxX_fensaro4.Text = Math.Round(sums(4))
            TextboxX_fensaro6.Text = Math.Round(sums(5))

            Dim st As New DataGridViewCellStyle
            st.BackColor = Color.WhiteSmoke
            DataGridView1.AlternatingRowsDefaultCellStyle = st

            Dim dts As DataTable = SoratTable(" select IdSanad from SoratAglam1 where" & SoratKey)
            t4.Text = ""
            If dts.Rows.Count > 0 AndAlso Val(dts.Rows(0)(0).ToString) <> 0 Then t4.Text = Val(dts.Rows(0)(0).ToString)
            Dim open As Boolean = (t4.Text.Trim = "")
            TextBox2.Enabled = open
            TextBoxX4.Enabled = open
            TIdBank.Enabled = open
            ComboBox19.Enabled = open
            ComboBox1.Enabled = open
            TextBox3.Enabled = open
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the form for a new sheet.
    ''' </summary>
    Sub ne()
        id = 0
        TextBox1.Clear()
        ListBox1.Items.Clear()
        TextBox2.Text = date_roze
        TextBox3.Clear()
        TIdBank.Clear()
        TNameBank.Clear()
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        ComboBox19.Text = ""
        ComboBox1.Text = ""
        t4.Clear()
        DataGridView1.DataSource = Nothing
        For Each t As Object In New Object() {TextboxX_fensaro1, TextboxX_fensaro2, TextboxX_fensaro3, TextboxX_fensaro4, TextboxX_fensaro5, TextboxX_fensaro6}
            t.Text = ""
        Next
        g1 = 0 : k1 = 0 : m1 = 0 : t1 = 0 : t2 = 0
        gv = 0 : zv = 0 : mv1 = 0 : mv2 = 0 : mv3 = 0
        RSanad = 0
        TextBox2.Enabled = True
        TextBoxX4.Enabled = True
        TIdBank.Enabled = True
        ComboBox19.Enabled = True
        ComboBox1.Enabled = True
        TextBox3.Enabled = True
        ActiveControl = TextBox2
    End Sub

    ''' <summary>
    ''' Deletes sheet TextBox1 (header and lines) after asking; a sheet already booked in a voucher
    ''' (t4) is refused.
    ''' </summary>
    Private Sub del()
        If Val(TextBox1.Text) = 0 Then Exit Sub
        If Not set_data.TestDelete("ثبت اسناد", "صورت ریز اقلام") Then Exit Sub
        If t4.Text.Trim <> "" Then
            Pmsgbox.ShowMessage(1, "برگه شماره " & TextBox1.Text & " در سند " & t4.Text & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید برگه شماره " & TextBox1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        SoratTable(" delete from SoratAglam2 where" & SoratKey)
        SoratTable(" delete from SoratAglam1 where" & SoratKey)
        ne()
    End Sub

    ''' <summary>
    ''' Undoes the booking of sheet TextBox1, as Form_soratvazyat.b_sabt does for its sheets: while its
    ''' voucher (t4) is neither posted nor open elsewhere, the voucher's lines of this sheet (noe_atf
    ''' صورت اقلام, sh_atf = sheet number) are deleted and the sheet and its lines lose the voucher
    ''' number, so the sheet can be edited and booked again.
    ''' </summary>
    Private Sub b_sabt()
        If t4.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, " برگه شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            If SoratTable("select top(1) code_s from sanad where (noe='1' or noe='2') and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and @code_s=@code_s").Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim sanad As Integer = CInt(Val(t4.Text))
            Dim flag As DataTable = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='Form_sanad_h' and code=" & sanad & " and salmali=" & Val(id_salmali) & " and code_a='" & SqlText(code_a) & "' and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
            If flag.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " سند شماره " & sanad & " توسط کاربر " & Trim(flag.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim key As String = " code_s=" & sanad & " and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            Dim dt_sanad As DataTable = SoratTable("select sabt_m from sanad1 where" & key & " and @code_s=@code_s")
            If dt_sanad.Rows.Count < 1 Then Exit Sub
            If Val(IIf(TypeOf dt_sanad.Rows(0)(0) Is Boolean, IIf(dt_sanad.Rows(0)(0), 1, 0), dt_sanad.Rows(0)(0)).ToString) <> 0 Then
                Pmsgbox.ShowMessage(1, "  سند شماره  " & sanad & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید برگه شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            SoratTable(" delete from sanad2 where" & key & " and sh_atf=@code_s and noe_atf=N'صورت اقلام'")
            SoratTable(" update SoratAglam1 set IdSanad=0, RSanad=0 where" & SoratKey)
            SoratTable(" update SoratAglam2 set RSanad=0, code_ssanad=0 where code_ssanad=" & sanad & " and" & SoratKey)
            t4.Text = ""
            RSanad = 0
            db_show()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the sheet's itemised list (the SorratMasraf report of صورت جلسه مصرف).
    ''' </summary>
    Private Sub print()
        صورتجلسهمصرفToolStripMenuItem_Click(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' True when the year's accounts are closed, which keeps the blank-sheet and renumbering
    ''' windows shut (as Form_sanad_ha1Del does with bastab_hasab.test).
    ''' </summary>
    Private Function test() As Boolean
        Return bastab_hasab.test()
    End Function
End Class
