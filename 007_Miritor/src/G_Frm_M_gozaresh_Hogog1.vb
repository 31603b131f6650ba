''' <summary>
''' The annual list's choices (sidebar "لیست سالیانه"), read by G_Frm_M_gozaresh_Hogog_M1: year t1,
''' month c1 (index 12 the whole year), person t2 (F1 picker) with name t3, item group c2 (all,
''' benefits, deductions, employer commitments, work time), items t4 (F1 F1_Frm_AvamelHogog),
''' employment type te1 (F1), layout c3 (by month / by item). F6 or "نمایش" shows the list.
''' </summary>
Public Class G_Frm_M_gozaresh_Hogog1
    Inherits System.Windows.Forms.Form

    ''' <summary>True until the items are chosen again after the group or layout changed.</summary>
    Public Tagyer As Boolean = True
    Friend WithEvents t1 As New TextBox
    Friend WithEvents t2 As New TextBox
    Friend WithEvents t3 As New TextBox
    Friend WithEvents t4 As New TextBox
    Friend WithEvents te1 As New TextBox
    Friend WithEvents c1 As New ComboBox
    Friend WithEvents c2 As New ComboBox
    Friend WithEvents c3 As New ComboBox
    Friend WithEvents ShowButton As New Button

    Public Sub New()
        Text = "لیست سالیانه"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        KeyPreview = True
        ClientSize = New Size(420, 300)
        c1.DropDownStyle = ComboBoxStyle.DropDownList
        c2.DropDownStyle = ComboBoxStyle.DropDownList
        c3.DropDownStyle = ComboBoxStyle.DropDownList
        c1.Items.AddRange(New Object() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند", "کل سال"})
        c2.Items.AddRange(New Object() {"همه", "مزایا", "کسورات", "تعهدات کارفرما", "کارکرد"})
        c3.Items.AddRange(New Object() {"بر اساس ماه", "بر اساس آیتم"})
        t3.ReadOnly = True
        t4.ReadOnly = True
        ShowButton.Text = "نمایش (F6)"
        Dim y As Integer = 10
        For Each pair As Object() In New Object()() {New Object() {"سال", t1}, New Object() {"ماه", c1}, New Object() {"نوع استخدام (F1)", te1}, _
                New Object() {"کد پرسنلی (F1)", t2}, New Object() {"نام", t3}, New Object() {"گروه", c2}, New Object() {"آیتم (F1)", t4}, New Object() {"نوع گزارش", c3}}
            Dim l As New Label
            l.Text = CStr(pair(0))
            l.SetBounds(300, y + 3, 110, 20)
            DirectCast(pair(1), Control).SetBounds(20, y, 270, 22)
            Controls.Add(l)
            Controls.Add(DirectCast(pair(1), Control))
            y += 30
        Next
        ShowButton.SetBounds(20, y + 5, 120, 26)
        Controls.Add(ShowButton)
    End Sub

    Private Sub G_Frm_M_gozaresh_Hogog1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        t1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        c1.SelectedIndex = 12
        c2.SelectedIndex = 0
        c3.SelectedIndex = 1
        Tagyer = True
        t1.Focus()
    End Sub

    Private Sub G_Frm_M_gozaresh_Hogog1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.F6 Then print()
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.F1 Then
            F1_Frm_Av_persnel_motabar_mahane.frm_name = "G_Frm_M_gozaresh_Hogog1"
            F1_Frm_Av_persnel_motabar_mahane.ShowDialog()
            F1_Frm_Av_persnel_motabar_mahane.Dispose()
        End If
    End Sub

    ''' <summary>The person's name for a typed code (t3 empty when no one has it).</summary>
    Private Sub t2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t2.TextChanged
        Dim cmd As New SqlClient.SqlCommand("select top 1 name_p + ' ' + family_p from p_etlate_persnel where code_p=@code_p and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_p", Trim(t2.Text))
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
        t3.Text = Trim(cmd.ExecuteScalar & "")
    End Sub

    Private Sub te1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te1.KeyDown
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "G_Frm_M_gozaresh_Hogog1"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.F1 Then
            F1_Frm_AvamelHogog.ShowDialog()
        End If
    End Sub

    Private Sub c2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles c2.SelectedIndexChanged, c3.SelectedIndexChanged
        t4.Clear()
        Tagyer = True
    End Sub

    Private Sub ShowButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowButton.Click
        print()
    End Sub

    Private Sub print()
        If Len(Trim(t1.Text)) < 4 Then
            Pmsgbox.ShowMessage(1, "لطفا سال را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Tagyer Then
            Pmsgbox.ShowMessage(1, "لطفا آیتم مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            t4.Focus()
            Exit Sub
        End If
        G_Frm_M_gozaresh_Hogog_M1.ShowDialog()
        G_Frm_M_gozaresh_Hogog_M1.Dispose()
    End Sub

    ''' <summary>The month-by-month list (layout "by month") as a report of the annual list's rows.</summary>
    Public Sub PrintMah()
        Dim rep As New rep_mohasebe_hogog_saliane
        rep_set.seting(rep)
        If G_Frm_M_gozaresh_Hogog_M1.dtprint IsNot Nothing Then rep.SetDataSource(G_Frm_M_gozaresh_Hogog_M1.dtprint)
        rep.SetParameterValue("sal", Trim(t1.Text))
        rep.SetParameterValue("name_amalkar", Trim(t4.Text))
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
    End Sub
End Class
