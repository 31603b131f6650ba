Option Compare Text

' Side-bar and menu items of the accounting main window that had no handler: each opens the form its
' text names, as the wired items do (the user's view right under the names Fensaro's user-rights form
' gives, then the fiscal year, then the form; the treasury items also check TestDaryaft).
Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    Private Sub ButtonItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem3.Click
        If set_data.TestShow("عملیات اسناد", "کنترل اسناد") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_control_asand.ShowDialog()
    End Sub

    Private Sub ButtonItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem15.Click
        If set_data.TestShow("عملیات اسناد", "درج سند خالی") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_darj_sanad_khali1.ShowDialog()
    End Sub

    Private Sub ButtonItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem16.Click
        If set_data.TestShow("عملیات اسناد", "شماره گذاری مجدد اسناد") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_shomaregozari_asnad1.ShowDialog()
    End Sub

    Private Sub ButtonItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem20.Click
        If set_data.TestShow("عملیات اسناد", "ثبت اسناد") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_sabt_asnad_koli.ShowDialog()
    End Sub

    Private Sub ButtonItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem21.Click
        If set_data.TestShow("عملیات اسناد", "برگشت ثبت اسناد") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_bargash_sabt_asnad.ShowDialog()
    End Sub

    Private Sub ButtonItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem8.Click
        If set_data.TestShow("گزارشات اسناد", "مرور اسناد") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_moro_asnad1.ShowDialog()
    End Sub

    Private Sub ButtonItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem9.Click
        If set_data.TestShow("گزارشات اسناد", "گزارش اسناد") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_search_sanad_kol.ShowDialog()
    End Sub

    Private Sub ButtonItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem10.Click
        If set_data.TestShow("گزارشات اسناد", "چاپ اسناد") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_chape_sanad2.ShowDialog()
    End Sub

    Private Sub ButtonItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem6.Click
        If set_data.TestShow("گزارشات بودجه", "دفتر اعتبارات") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If set_narmafzar.NoeMali = 3 Then
            Form_Daftare_EtebaratDeh.ShowDialog()
        Else
            Form_Daftare_Etebarat.ShowDialog()
        End If
    End Sub

    Private Sub ButtonItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem7.Click
        If set_data.TestShow("گزارشات بودجه", "تفریغ بودجه") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Budget_Tafrig.ShowDialog()
    End Sub

    Private Sub ButtonItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem13.Click
        If set_data.TestShow("گزارشات بودجه", "آمار دآمد و هزینه") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If set_narmafzar.NoeMali = 3 Then
            Form_Amare_MahaneDeh.ShowDialog()
        Else
            Form_Amare_Mahane.ShowDialog()
        End If
    End Sub

    Private Sub ButtonItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem17.Click
        If set_data.TestShow("گزارشات بودجه", "عملکرد  درآمد و هزینه") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If set_narmafzar.NoeMali = 3 Then
            Form_Amalkard_DaramadDeh.ShowDialog()
        Else
            Form_Amalkard_Daramad.ShowDialog()
        End If
    End Sub

    Private Sub ButtonItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem11.Click
        If set_data.TestShow("گزارش دفاتر", "دفتر روزنامه") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Daftare_Rozname.ShowDialog()
    End Sub

    Private Sub ButtonItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem12.Click
        If set_data.TestShow("گزارش دفاتر", "دفتر کل") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Daftare_Kol11.ShowDialog()
    End Sub

    Private Sub ButtonItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem22.Click
        If set_data.TestShow("گزارش دفاتر", "دفتر معین") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Daftare_Moen.ShowDialog()
    End Sub

    Private Sub ButtonItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem41.Click
        If set_data.TestShow("گزارش دفاتر", "دفتر تفصیلی") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Daftare_Tafsili.ShowDialog()
    End Sub

    Private Sub ButtonItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem42.Click
        If set_data.TestShow("گزارش دفاتر", "دفتر حساب وابسته") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Daftare_Vabaste1.ShowDialog()
    End Sub

    Private Sub ButtonItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem25.Click
        If set_data.TestShow("گزارش تراز آزمایشی", "تراز کل") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Taraze_Kol.ShowDialog()
    End Sub

    Private Sub ButtonItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem26.Click
        If set_data.TestShow("گزارش تراز آزمایشی", "تراز معین") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Taraze_Moein.ShowDialog()
    End Sub

    Private Sub ButtonItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem27.Click
        If set_data.TestShow("گزارش تراز آزمایشی", "تراز تفصیلی") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Taraze_Tafzili.ShowDialog()
    End Sub

    Private Sub ButtonItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem44.Click
        If set_data.TestShow("گزارش تراز آزمایشی", "تراز حسابهای وابسته") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Taraze_Vabaste11.Tag = "0"
        Form_Taraze_Vabaste11.ShowDialog()
    End Sub

    Private Sub ButtonItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem18.Click
        If set_data.TestShow("گزارش تراز آزمایشی", "تراز حساب وابسته") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Taraze_Vabaste_Hesab.Tag = "0"
        Form_Taraze_Vabaste_Hesab.ShowDialog()
    End Sub

    Private Sub ButtonItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem19.Click
        If set_data.TestShow("گزارش تراز آزمایشی", "تراز جامع") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Taraze_Jame.ShowDialog()
    End Sub

    Private Sub ButtonItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem39.Click
        If set_data.TestShow("گزارش کاربران", "گزارش عملکرد کاربران") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_amalkard_karbar.ShowDialog()
    End Sub

    Private Sub تعریفبانکهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفبانکهاToolStripMenuItem.Click
        If set_data.TestShow("اطلاعات پایه", "تعریف بانک") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Tarif_Bank.ShowDialog()
    End Sub

    Private Sub دریافتToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دریافتToolStripMenuItem1.Click
        If set_data.TestShow("دریافت", "دریافت") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        Form_Kh_Daryaft2.ShowDialog()
        Form_Kh_Daryaft2.Dispose()
    End Sub

    Private Sub نقدToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نقدToolStripMenuItem.Click
        If set_data.TestShow("دریافت", "نقد و واگذاری اسناد دریافتنی") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        Form_Kh_Nagd.ShowDialog()
        Form_Kh_Nagd.Dispose()
    End Sub

    Private Sub وصولوبرگشتیاسناددریافتیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles وصولوبرگشتیاسناددریافتیToolStripMenuItem.Click
        If set_data.TestShow("دریافت", "وصول و برگشتی اسناد دریافتنی") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        Form_Kh_Vosol1.ShowDialog()
        Form_Kh_Vosol1.Dispose()
    End Sub

    Private Sub اولدورهاسناددریافتنینزدصندوقToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اولدورهاسناددریافتنینزدصندوقToolStripMenuItem.Click
        If set_data.TestShow("دریافت", "اول دوره اسناد دریافتنی نزد صندوق") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Sandog"
        Form_Kh_Aval_Bank_Bargashti_Sandog1.ShowDialog()
        Form_Kh_Aval_Bank_Bargashti_Sandog1.Dispose()
    End Sub

    Private Sub اولدورهاسناددریافتنینزدبانکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اولدورهاسناددریافتنینزدبانکToolStripMenuItem.Click
        If set_data.TestShow("دریافت", "اول دوره اسناد دریافتنی نزد بانک") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Bank"
        Form_Kh_Aval_Bank_Bargashti_Sandog1.ShowDialog()
        Form_Kh_Aval_Bank_Bargashti_Sandog1.Dispose()
    End Sub

    Private Sub اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem.Click
        If set_data.TestShow("دریافت", "اول دوره اسناد دریافتنی برگشتی") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Bargashti"
        Form_Kh_Aval_Bank_Bargashti_Sandog1.ShowDialog()
        Form_Kh_Aval_Bank_Bargashti_Sandog1.Dispose()
    End Sub

    Private Sub تعویضکدToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعویضکدToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_TaviezDeh.ShowDialog()
        Form_TaviezDeh.Dispose()
    End Sub

    ' "ارسال به سامانه از چکاد" (the text Form_Main_Load gives this item): sends the vouchers to the system.
    Private Sub خالیکردنپایکاهدادهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles خالیکردنپایکاهدادهToolStripMenuItem.Click
        ErsalFensaro()
    End Sub

    ' "در باره ما": the suite's About window, as Fensaro's main window and Bravara's open it.
    Private Sub دربارهماToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دربارهماToolStripMenuItem.Click
        Dim darbare As New Fensaro.Frm_darbare
        darbare.ShowDialog()
        darbare.Dispose()
    End Sub

    ' "مدیریت سال مالی" and "انتخاب سال مالی": the fiscal years, shown as set_data.LodeSalmali shows them; no year need be chosen yet.
    Private Sub ایجادسالمالیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ایجادسالمالیToolStripMenuItem.Click, انتخابسالمالیToolStripMenuItem.Click
        If set_data.TestShow("اطلاعات پایه", "مدیریت سال مالی") = False Then Exit Sub
        set_data.LodeSalmali()
    End Sub

    ' "تعریف سرفصل حساب ها": the chart of accounts checks the user's view right itself as it loads.
    Private Sub تعریفسرفصلهایحسابداریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفسرفصلهایحسابداریToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_hasab.ShowDialog()
    End Sub

    Private Sub تعریفدستهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفدستهچکToolStripMenuItem.Click
        If set_data.TestShow("اطلاعات پایه", "تعریف دسته چک") = False Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Tarife_Daste_Chek.ShowDialog()
    End Sub

    ' "مصوب درآمدها": as the approved current and development costs, once the proposed budget is saved.
    Private Sub DaramadMosavab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DaramadMosavab.Click
        If Not TestShow("بودجه نویسی", "مصوب درآمدها") Then Exit Sub
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim cmd As New System.Data.SqlClient.SqlCommand("select date_pishnahadi from budje_date where sabt_pishnahadi='1' and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        Dim dt As New DataTable
        Try
            Using da As New System.Data.SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        Catch ex As Exception
        End Try
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "بودجه پیشنهادی ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            My.Forms.Form_Budget_Mosavab_Daramad1.ShowDialog()
            My.Forms.Form_Budget_Mosavab_Daramad1.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' "Update coding" (user 110 only, like the account-code rebuild beside it): the budget codes of
    ''' the open fiscal year are brought up to date for this unit (Form_salmali.updatebodje, noe 0;
    ''' it asks first).
    ''' </summary>
    Private Sub آپدیتکدینکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles آپدیتکدینکToolStripMenuItem.Click
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_salmali.updatebodje(CStr(set_data.salmali), CStr(set_data.id_salmali), 0)
    End Sub

    ' "بازیابی نسخه پشتیبان": Frm_Restore, as the village management (Form_Tarif_Deh) opens it.
    Private Sub بازیابینسخهپشتیبانToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles بازیابینسخهپشتیبانToolStripMenuItem.Click
        Frm_Restore.ShowDialog()
    End Sub

End Class
