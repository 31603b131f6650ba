' Event handlers for the main payroll form, driven by shared form fields such as id_salmali, the
' five code_ filters (code_a, code_sh, code_b, code_da, code_dy), dt and the timer state. When the
' form is shown, it fills the date label, reads the SabtHogogBadonSanadMAhGAbl flag and picks the
' p_sal_mali row whose start year matches today. It also sets menu visibility from code_karbar and
' the database host. Timer1 refreshes the clock and re-reads the selected fiscal year row on every
' tick, and Timer2 reveals sa in ToolStripStatusLabel10 a prefix at a time. Most menu and button
' handlers call setNoeNarmafzar and then open a modal form, and some of them refuse to open while
' id_salmali is 0.
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports Microsoft.Win32
Imports Calriro
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports Fensaro


Partial Public Class Frm_Main_payroll
    Inherits System.Windows.Forms.Form

#Region "Defs"
    ''' <summary>
    ''' Sequential layout keeps the eight Short fields in declaration order, 16 bytes in all, which
    ''' is the field order of the Win32 SYSTEMTIME structure, so the fields must not be reordered if
    ''' the structure is marshalled.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure SYSTEMTIME
        Public wYear As Short
        Public wMonth As Short
        Public wDayOfWeek As Short
        Public wDay As Short
        Public wHour As Short
        Public wMinute As Short
        Public wSecond As Short
        Public wMilliseconds As Short
    End Structure

#End Region

#Region "Evnt"

    Private Sub Frm_Main_payroll_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll
    End Sub

    Private Sub Form_Main_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Maps dRemoteDate's day of week to a Persian day name with a leading space, so the label
        ' reads as the day name, then " : ", then the date text; for example a Saturday gives "
        ' شنبه : " followed by the date.
        Select Case dRemoteDate.DayOfWeek
            Case DayOfWeek.Saturday
                s2 = " شنبه"
                GoTo out
            Case DayOfWeek.Sunday
                s2 = " یکشنبه"
                GoTo out
            Case DayOfWeek.Monday
                s2 = " دوشنبه"
                GoTo out
            Case DayOfWeek.Tuesday
                s2 = " سه شنبه"
                GoTo out
            Case DayOfWeek.Wednesday
                s2 = " چهار شنبه"
                GoTo out
            Case DayOfWeek.Thursday
                s2 = " پنج شنبه"
                GoTo out
            Case DayOfWeek.Friday
                s2 = " جمعه"
                GoTo out
        End Select
out:

        ' The date label and date_r are set inside a Try, so if MiladiToShamsi.tabdil throws here,
        ' both keep their previous values and the form still opens.
        Try
            ToolStripTextBox1.Text = s2 & " : " & MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
            date_r = (MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        Catch exp As Exception


        End Try

        ' Only the first row's first column of shercat is read; an empty result leaves
        ' SabtHogogBadonSanadMAhGAbl False, the same as a stored False.
        dt = objDbfunctions.FunQry_sys("select SabtHogogBadonSanadMAhGAbl from  shercat ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                SabtHogogBadonSanadMAhGAbl = True
            Else
                SabtHogogBadonSanadMAhGAbl = False
            End If
        Else

            SabtHogogBadonSanadMAhGAbl = False
        End If

        ' The first four characters of the tabdil result are matched against the first four
        ' characters of p_sal_mali.shoro, so the fiscal year is chosen by that year prefix plus
        ' the five code_ filters.
        Dim s As String = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)

        s = Mid(s, 1, 4)

        dt = objDbfunctions.FunQry(" SELECT code,name FROM p_sal_mali where substring(shoro,1,4)='" & s & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
        ' When several rows match, only the first is used; when none match, id_salmali keeps
        ' whatever value it already had and the fiscal year labels are not touched.
        If dt.Rows.Count > 0 Then
            id_salmali = Val(dt.Rows(0).Item(0).ToString)
            ' setcodingavamelSharhdari runs only after id_salmali has been set from the matched
            ' row.
            setcodingavamelSharhdari()
            ToolStripTextBox5.Text = "سال مالی :" & Trim(dt.Rows(0).Item(1).ToString)
            ToolStripStatusLabel5.Text = "سال مالی :" & Trim(dt.Rows(0).Item(1).ToString)

        End If
        ' Only code_karbar 110 gets the loan menu, ToolStripMenuItem1 and the date text box.
        If code_karbar = 110 Then
            ToolStripMenuItem1.Visible = True
            ToolStripTextBox1.Visible = True
            وامToolStripMenuItem.Visible = True

        Else
            ' A failure in the host check is swallowed, and then ToolStripTextBox1 keeps its
            ' current visibility.
            Try
                ' Keeps only the host part of the connection's DataSource, the text before the
                ' first backslash (all of it when there is none), so "HOST\INSTANCE" is compared
                ' as "HOST".
                If calriro.ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) <> My.Computer.Name Then
                    ToolStripMenuItem1.Visible = False
                    ToolStripTextBox1.Visible = False
                End If


            Catch exp1 As Exception

            End Try
            وامToolStripMenuItem.Visible = False
            ' In this branch ToolStripMenuItem1 ends up hidden whatever the host check found, so
            ' the host comparison only decides whether ToolStripTextBox1 is hidden.
            ToolStripMenuItem1.Visible = False
        End If
    End Sub


    Private Sub مراکزهزینهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مراکزهزینهToolStripMenuItem.Click
        ' An id_salmali of 0 means no fiscal year is selected, so cost-center definitions are
        ' blocked until one is.
        If id_salmali = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی مورد نظر را انتخاب نمائید", "خطا ", _
               MessageBoxButtons.OK, _
             MessageBoxIcon.Error, _
             MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, _
             MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Each of these handlers shows the default form instance modally and then disposes it, so
        ' the next access to that default instance creates a fresh form with no state left over
        ' from the last use.
        Form_Tarif_Markaz_Hazine.ShowDialog()
        Form_Tarif_Markaz_Hazine.Dispose()
    End Sub

    Private Sub بروزرسانیپایگاهدادهToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles بروزرسانیپایگاهدادهToolStripMenuItem.Click
        Update_Db.ShowDialog()
        Update_Db.Dispose()
    End Sub

    ''' <summary>
    ''' The clock comes from set_data.ServerName through GetNetRemoteTOD rather than from the local
    ''' machine.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim today As String = DateShamsi()
        info = Fensaro.ClassGetDateServer.GetNetRemoteTOD(set_data.ServerName)
        ' Seconds and minutes under 10 get a leading zero and hours do not; for example hour 9,
        ' minute 5, second 7 display as "9:05:07".
        If info.Second < 10 Then
            s = 0 & info.Second
        Else
            s = info.Second
        End If

        If info.Minute < 10 Then
            m = 0 & info.Minute
        Else
            m = info.Minute
        End If
        ToolStripTextBox2.Text = info.Hour & ":" & m & ":" & s

        ' The selected fiscal year is re-read on every tick; if its row no longer matches
        ' id_salmali and the five code_ filters, both fiscal year labels are cleared, while
        ' id_salmali itself is left unchanged.
        dt = objDbfunctions.FunQry(" SELECT code, name FROM p_sal_mali where    code ='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            id_salmali = Val(dt.Rows(0).Item(0).ToString)
            ToolStripTextBox5.Text = "سال مالی :" & Trim(dt.Rows(0).Item(1).ToString)
            ToolStripStatusLabel5.Text = "سال مالی :" & Trim(dt.Rows(0).Item(1).ToString)
        Else
            ToolStripTextBox5.Text = ""
            ToolStripStatusLabel5.Text = ""

        End If


    End Sub

    Private Sub sanadeHogog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sanadeHogog.Click
        ' setNoeNarmafzar is called before each payroll form opens, so the form sees the state it
        ' sets.
        setNoeNarmafzar()
        M_Frm_As_Asnad_Riz.ShowDialog()
        M_Frm_As_Asnad_Riz.Dispose()
    End Sub

    Private Sub AsnadSadershodeh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsnadSadershodeh.Click
        setNoeNarmafzar()
        M_Frm_As_Asnad.ShowDialog()
        M_Frm_As_Asnad.Dispose()
    End Sub
    Private Sub PardakhteHogog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PardakhteHogog.Click
        setNoeNarmafzar()
        M_Frm_As_Pardakht_Hogog1A.ShowDialog()
        M_Frm_As_Pardakht_Hogog1A.Dispose()
    End Sub

    Private Sub پرداختحقوقToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles پرداختحقوقToolStripMenuItem.Click
    End Sub

    Private Sub وروداطلاعاتماهانهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles وروداطلاعاتماهانهToolStripMenuItem.Click
        ' Errors raised while opening this form are shown in a right-aligned error box instead of
        ' escaping the handler, and the Finally block disposes the form on both paths.
        Try

            setNoeNarmafzar()
            F_Frm_Ev_Etelaate_Mahane_Fardi2.ShowDialog()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", _
               MessageBoxButtons.OK, _
             MessageBoxIcon.Error, _
             MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, _
             MsgBoxStyle.OkOnly)
        Finally
            If F_Frm_Ev_Etelaate_Mahane_Fardi2 IsNot Nothing Then F_Frm_Ev_Etelaate_Mahane_Fardi2.Dispose()
        End Try
    End Sub

    Private Sub حکمکارگزینیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حکمکارگزینیToolStripMenuItem.Click
        setNoeNarmafzar()
        F_Frm_Ev_Ahkam.ShowDialog()
        F_Frm_Ev_Ahkam.Dispose()

    End Sub

    Private Sub حکمکسوروتعهداتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حکمکسوروتعهداتToolStripMenuItem.Click
        setNoeNarmafzar()
        F_Frm_Ev_Hokm_Kosor.ShowDialog()
        F_Frm_Ev_Hokm_Kosor.Dispose()

    End Sub

    Private Sub معرفیوامToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles معرفیوامToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' One handler serves three menu entries, so all three open the same on-account payment form.
    ''' </summary>
    Private Sub سندپرداختعلیالحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles سندپرداختعلیالحسابToolStripMenuItem.Click, pardakhteBinemah.Click, پرداختبینماهToolStripMenuItem.Click
        setNoeNarmafzar()
        M_Frm_As_Pardakht_alalhasab.ShowDialog()
        M_Frm_As_Pardakht_alalhasab.Dispose()

    End Sub

    Private Sub لیستحقوقجهتبانکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles لیستحقوقجهتبانکToolStripMenuItem.Click
        setNoeNarmafzar()
        G_Frm_list_hogog_bang.ShowDialog()
        G_Frm_list_hogog_bang.Dispose()

    End Sub

    Private Sub سازمانهایمرتبطToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles سازمانهایمرتبطToolStripMenuItem1.Click
        B_Frm_sazeman.ShowDialog()
        B_Frm_sazeman.Dispose()
    End Sub

    Private Sub انواعاستخدامToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انواعاستخدامToolStripMenuItem1.Click
        B_Frm_Estekhtam.ShowDialog()
        B_Frm_Estekhtam.Dispose()
    End Sub

    Private Sub اصلاحاطلاعاتورودیماهانهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اصلاحاطلاعاتورودیماهانهToolStripMenuItem.Click
        ' Follows the same pattern as the monthly entry handler: errors are reported through
        ' Pmsgbox and the form is disposed in Finally.
        Try
            setNoeNarmafzar()
            F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi.ShowDialog()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", _
               MessageBoxButtons.OK, _
             MessageBoxIcon.Error, _
             MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, _
             MsgBoxStyle.OkOnly)
        Finally
            If F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi IsNot Nothing Then F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Both the arrears report item and the arrears calculation item open G_Frm_M_Mohasebe_moavage.
    ''' </summary>
    Private Sub گزارشمعوقهحقوقToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گزارشمعوقهحقوقToolStripMenuItem.Click, محاسبهمعوقهToolStripMenuItem.Click
        Try
            setNoeNarmafzar()
            G_Frm_M_Mohasebe_moavage.ShowDialog()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", _
               MessageBoxButtons.OK, _
             MessageBoxIcon.Error, _
             MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, _
             MsgBoxStyle.OkOnly)
        Finally
            If G_Frm_M_Mohasebe_moavage IsNot Nothing Then G_Frm_M_Mohasebe_moavage.Dispose()
        End Try

    End Sub

    Private Sub ButtonItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem16.Click
        setNoeNarmafzar()
        G_Frm_M_gozaresh_Hogog01a.ShowDialog()
        G_Frm_M_gozaresh_Hogog01a.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the same bank payroll list form as the bank list menu item.
    ''' </summary>
    Private Sub ButtonItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem26.Click
        setNoeNarmafzar()
        G_Frm_list_hogog_bang.ShowDialog()
        G_Frm_list_hogog_bang.Dispose()

    End Sub

    Private Sub ButtonItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem18.Click
        setNoeNarmafzar()
        G_Frm_M_gozaresh_Hogog3.ShowDialog()
        G_Frm_M_gozaresh_Hogog3.Dispose()
    End Sub

    Private Sub ButtonItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem17.Click
        setNoeNarmafzar()
        G_Frm_M_gozaresh_Hogog2.ShowDialog()
        G_Frm_M_gozaresh_Hogog2.Dispose()
    End Sub

    Private Sub ButtonItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem19.Click
        setNoeNarmafzar()
        G_Frm_M_gozaresh_Hogog1.ShowDialog()
        G_Frm_M_gozaresh_Hogog1.Dispose()
    End Sub

    ''' <summary>
    ''' The help page path is built from buffer plus HelpHogog\help_hogoog.htm; if the file or its
    ''' handler is missing, Process.Start throws and the error is ignored silently.
    ''' </summary>
    Private Sub راهنماToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles راهنماToolStripMenuItem.Click
        Try
            Call System.Diagnostics.Process.Start((buffer & "\HelpHogog\" & "help_hogoog.htm"))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub rahnema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rahnema.Click
        Try
            Call System.Diagnostics.Process.Start((buffer & "\HelpHogog\" & "help_hogoog.htm"))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem23.Click
        ' With no fiscal year selected, the user is warned, the fiscal year label is reset to an
        ' empty caption and the insurance list stays closed.
        If id_salmali = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالي را انتخاب نمائيد", "خطا", _
               MessageBoxButtons.OK, _
             MessageBoxIcon.Error, _
             MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, _
             MsgBoxStyle.OkOnly)

            ToolStripTextBox5.Text = "سال مالي :   "
            Exit Sub
        End If
        setNoeNarmafzar()
        ' This form is not disposed after it closes, so the default instance is reused on the next
        ' click with whatever state it kept.
        G_Frm_M_ListBime2.ShowDialog()

    End Sub

    Private Sub pardakhteMaliat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pardakhteMaliat.Click, پرداختمالیاتToolStripMenuItem.Click
        setNoeNarmafzar()
        Form_P_Pardakhte_Maliat.ShowDialog()

    End Sub

    Private Sub pardakhteBime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pardakhteBime.Click, پرداختبیمهToolStripMenuItem.Click
        setNoeNarmafzar()
        Form_P_Pardakhte_Bime.ShowDialog()

    End Sub

    ''' <summary>
    ''' ButtonItem24 and ButtonItem25 both open the tax list form.
    ''' </summary>
    Private Sub ButtonItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem25.Click, ButtonItem24.Click
        setNoeNarmafzar()
        G_Frm_M_ListMaliyat.ShowDialog()
    End Sub

    Private Sub ButtonItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem22.Click
        setNoeNarmafzar()
        M_Frm_As_Pardakht_Hogog1A.ShowDialog()
    End Sub

    Private Sub ButtonItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem28.Click
        setNoeNarmafzar()
        G_Frm_M_ListBimeBazneshashtegi.ShowDialog()
    End Sub

    Private Sub ButtonItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem31.Click
        setNoeNarmafzar()
        Frm_KososoiyatAvamel.ShowDialog()

    End Sub

    ''' <summary>
    ''' Unlike ButtonItem31, this button opens Frm_KososoiyatAvamel without calling setNoeNarmafzar
    ''' first.
    ''' </summary>
    Private Sub ButtonItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem32.Click
        Frm_KososoiyatAvamel.ShowDialog()
    End Sub

    Private Sub اطلاعاتگروهیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub عیدیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles عیدیToolStripMenuItem.Click
        setNoeNarmafzar()
        F_Frm_Ev_Etelaate_Eide.ShowDialog()
        F_Frm_Ev_Etelaate_Eide.Dispose()

    End Sub

    ''' <summary>
    ''' The group monthly entry menu item and ButtonItem20 share this handler.
    ''' </summary>
    Private Sub وروداطلاعاتماهانهگروهیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles وروداطلاعاتماهانهگروهیToolStripMenuItem.Click, ButtonItem20.Click
        setNoeNarmafzar()
        F_Frm_Ev_Etelaate_Mahane2.ShowDialog()
        F_Frm_Ev_Etelaate_Mahane2.Dispose()
    End Sub

    Private Sub خصوصیاتعواملحقوقیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles خصوصیاتعواملحقوقیToolStripMenuItem.Click
        setNoeNarmafzar()
        Frm_KososoiyatAvamel.ShowDialog()

    End Sub

    ''' <summary>
    ''' The animation runs only while sa is non-empty and the label is red. Each tick shows the
    ''' first ia characters of sa, and once the label holds all of sa it is cleared. For example,
    ''' with sa "abc" and ia 1, the ticks show "a", "ab", "abc", then "", then "ab", because ia is
    ''' reset to 1 and then incremented in the same tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If sa <> "" And ToolStripStatusLabel10.ForeColor = Color.Red Then
            ToolStripStatusLabel10.Text = ToolStripStatusLabel10.Text

            ' Mid returns the whole string when ia is larger than the length of sa, so the label
            ' never holds more than sa.
            If Len(ToolStripStatusLabel10.Text) <> Len(sa) Then
                ToolStripStatusLabel10.Text = Mid(Me.sa, 1, ia)
            Else
                ToolStripStatusLabel10.Text = ""
                ia = 1
            End If
            ia += 1
        End If

    End Sub

    Private Sub حکمماموریتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حکمماموریتToolStripMenuItem.Click
        setNoeNarmafzar()
        F_Frm_Ev_AhkamMaMoriyat.ShowDialog()
    End Sub

    Private Sub ButtonItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem33.Click
        setNoeNarmafzar()
        G_Frm_M_ListBankMelliPasAndaz.ShowDialog()
    End Sub

    Private Sub اطلاعاتپرسنلToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اطلاعاتپرسنلToolStripMenuItem1.Click
        setNoeNarmafzar()
        C_Frm_Etlate_persnel12.ShowDialog()
        C_Frm_Etlate_persnel12.Dispose()
    End Sub

    Private Sub ButtonItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem34.Click
        ' Follows the same fiscal year guard as ButtonItem23 before the insurance list opens.
        If id_salmali = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالي را انتخاب نمائيد", "خطا", _
               MessageBoxButtons.OK, _
             MessageBoxIcon.Error, _
             MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, _
             MsgBoxStyle.OkOnly)
            ToolStripTextBox5.Text = "سال مالي :   "
            Exit Sub
        End If
        setNoeNarmafzar()
        G_Frm_M_ListBime1ali.ShowDialog()
    End Sub

    Private Sub سازمانهایمرتبطToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles سازمانهایمرتبطToolStripMenuItem.Click
        B_Frm_sazeman.ShowDialog()
        B_Frm_sazeman.Dispose()
    End Sub

    Private Sub SideBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SideBar1.Click

    End Sub

    ''' <summary>
    ''' Only user 110 sees this menu item, because the Shown handler hides it for every other
    ''' code_karbar.
    ''' </summary>
    Private Sub وامToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles وامToolStripMenuItem.Click
        D_Frm_Av_Vam_Fardi.ShowDialog()
        D_Frm_Av_Vam_Fardi.Dispose()
    End Sub

    Private Sub تعرفسنواتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعرفسنواتToolStripMenuItem.Click
        Form_p_Tarif_Sanavat.ShowDialog()
        Form_p_Tarif_Sanavat.Dispose()
    End Sub

    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        ' Settings need a selected fiscal year. After this check, the row is looked up again,
        ' because it may have been deleted since id_salmali was set.
        If id_salmali = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالي را انتخاب نمائيد", "خطا", _
               MessageBoxButtons.OK, _
             MessageBoxIcon.Error, _
             MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, _
             MsgBoxStyle.OkOnly)
            ToolStripTextBox5.Text = "سال مالي :   "
            Exit Sub
        End If

        Dim dtt As New DataTable
        dtt = objDbfunctions.FunQry("Select code from p_sal_mali where code ='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'        and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' No matching row means the selected year no longer exists; the message reports it as
        ' deleted by another user and settings do not open.
        If dtt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "سال مالی انتخاب شده توسط کاربر دیگری حذف شده است", "خطا", _
               MessageBoxButtons.OK, _
             MessageBoxIcon.Error, _
             MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, _
             MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        ' set_data_mali_shardari runs before Form_Tanzimat1 is created. That form is a new
        ' instance rather than the default one, so it is disposed right after it closes.
        set_data_mali_shardari()
        Dim frm_tanzimat As New Form_Tanzimat1
        frm_tanzimat.ShowDialog()
        frm_tanzimat.Dispose()

    End Sub

    ''' <summary>
    ''' The benefit payment item, pardakhteEydi and the bonus payment menu item all open
    ''' M_Frm_As_Pardakht_Hogog1.
    ''' </summary>
    Private Sub سندپرداختمزایاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles سندپرداختمزایاToolStripMenuItem.Click, pardakhteEydi.Click, پرداختعیدیToolStripMenuItem.Click
        setNoeNarmafzar()
        M_Frm_As_Pardakht_Hogog1.ShowDialog()
        M_Frm_As_Pardakht_Hogog1.Dispose()
    End Sub
#End Region


End Class
