Imports System.IO
' Handlers of Form_main's base-data menu (اطلاعات پایه), its user menu and its clock, which the
' designer declares but nothing joined.
Partial Public Class Form_main

    ''' <summary>True when a fiscal year is shown (ToolStripTextBox5 from char 11), as every document
    ''' menu checks; otherwise tells the user to pick one.</summary>
    Private Function salmali_entekhab() As Boolean
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام " _
                  , System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Return True
    End Function

    Private Sub anbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anbar.Click
        If salmali_entekhab() Then Form_tarif_anbar_a1.ShowDialog()
    End Sub

    Private Sub vahad_kala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vahad_kala.Click
        If salmali_entekhab() Then Form_vahad_kala_a.ShowDialog()
    End Sub

    Private Sub tarif_kala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tarif_kala.Click
        If salmali_entekhab() Then Form_tarif_kala_a.ShowDialog()
    End Sub

    Private Sub tarif_sarfasl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tarif_sarfasl.Click
        If salmali_entekhab() Then Form_tarif_hasab_a.ShowDialog()
    End Sub

    ''' <summary>مدیریت سال مالی: the fiscal-year list (Form_entakhab_salmali_a) sets the year shown
    ''' (ToolStripTextBox5, TextBox5); the module's year (codesalmali, namesalmali, sal) follows it, as
    ''' Form2_Shown sets them for the latest year.</summary>
    Private Sub sal_mali_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sal_mali.Click
        Form_entakhab_salmali_a.ShowDialog()
        If Trim(TextBox5.Text) = "" Or Trim(TextBox5.Text) = Trim(codesalmali & "") Then Exit Sub
        Dim adpt As New SqlClient.SqlDataAdapter("SELECT code, name, substring(shoro,1,4) FROM sal_mali WHERE code=@code", Form_voroda.con)
        adpt.SelectCommand.Parameters.AddWithValue("@code", Val(TextBox5.Text))
        Dim dt As New DataTable
        adpt.Fill(dt)
        If dt.Rows.Count > 0 Then
            ToolStripStatusLabel5.Text = "سال مالی :" & Trim(dt.Rows(0).Item(1).ToString)
            codesalmali = Trim(dt.Rows(0).Item(0).ToString)
            namesalmali = "سال مالی :" & Trim(dt.Rows(0).Item(1).ToString)
            sal = Trim(dt.Rows(0).Item(2).ToString)
        End If
    End Sub

    Private Sub tarif_karbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tarif_karbar.Click
        Form_tarif_karbar_a.ShowDialog()
    End Sub

    Private Sub exit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exit1.Click
        Me.Close()
    End Sub

    ''' <summary>Picks a picture for the main window and stores it as the user's vorod.arm, which
    ''' Form2_Shown loads; the delete item above writes an empty one the same way.</summary>
    Private Sub entakhab_backgrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles entakhab_backgrand.Click
        dlgFileOpenBackground.FileName = ""
        dlgFileOpenBackground.Filter = "Image files (*.jpg;*.jpeg;*.bmp;*.png;*.gif)|*.jpg;*.jpeg;*.bmp;*.png;*.gif|All files (*.*)|*.*"
        If dlgFileOpenBackground.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim bt As Byte() = File.ReadAllBytes(dlgFileOpenBackground.FileName)
        Try
            PictureBox1.Image = Image.FromStream(New MemoryStream(bt))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "فایل انتخاب شده عکس نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Dim com As New SqlClient.SqlCommand
        com.Connection = Form_voroda.con
        com.CommandText = " update vorod set arm=@arm where code=@code and ramze=@ramze"
        com.Parameters.AddWithValue("@code", Trim(Form_voroda.TextBox3.Text))
        com.Parameters.AddWithValue("@ramze", Fensaro.Form_tarif_karbar_a.Translate(Trim(Form_voroda.TextBox2.Text)))
        com.Parameters.AddWithValue("@arm", bt)
        Dim opened As Boolean = False
        If com.Connection.State <> ConnectionState.Open Then com.Connection.Open() : opened = True
        Try
            com.ExecuteNonQuery()
        Finally
            If opened Then com.Connection.Close()
        End Try
    End Sub

    ''' <summary>The clock: keeps info (and the minute and second strings m and s, which the backup
    ''' file name uses) at the local time and shows it in ToolStripTextBox2.</summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim now As DateTime = DateTime.Now
        info.wYear = now.Year : info.wMonth = now.Month : info.wDay = now.Day
        info.wDayOfWeek = now.DayOfWeek
        info.wHour = now.Hour : info.wMinute = now.Minute : info.wSecond = now.Second
        m = Format(info.wMinute, "00")
        s = Format(info.wSecond, "00")
        ToolStripTextBox2.Text = Format(info.wHour, "00") & ":" & m & ":" & s
    End Sub

    ''' <summary>مشخصات شرکت: the company-details window of the suite (calriro's Form_moshakhasat_shercat,
    ''' the table sharcat), on this program's database, whose sharcat Form2_Shown reads the name from:
    ''' the company connection is switched to it while the window is open, as this program switches
    ''' its own connection between the two databases; the name shown follows what was stored.</summary>
    Private Sub moshakhasat_shercat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles moshakhasat_shercat.Click
        Dim con As SqlClient.SqlConnection = Fensaro.set_data.con
        ' A start of this program on its own opens no company connection: the window gets the
        ' sign-in's for as long as it is open.
        Dim own As Boolean = con.ConnectionString = ""
        If own Then con.ConnectionString = Form_voroda.con.ConnectionString
        If con.State <> ConnectionState.Open Then con.Open()
        Dim database As String = con.Database
        con.ChangeDatabase(Fensaro.set_data.DatabaseNameAnbar)
        Dim frm As New calriro.Form_moshakhasat_shercat
        Try
            frm.ShowDialog()
        Finally
            frm.Dispose()
            If own Then
                con.Close()
                con.ConnectionString = ""
            Else
                con.ChangeDatabase(database)
            End If
        End Try
        Dim dt As DataTable = objDbfunctions.FunQry("SELECT name FROM sharcat", ClsFunction.DataType.DataTable)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            nameshekat = RTrim(dt.Rows(0).Item(0).ToString)
            ToolStripTextBox4.Text = nameshekat
            ToolStripStatusLabel4.Text = nameshekat
        End If
    End Sub

    ''' <summary>تغییر رمز کاربر: the suite's password change (Fensaro's Frm_takheir_ramze_karbar), which
    ''' also stores the new password in this program's vorod (Form_tarif_karbar_a.Translate) through
    ''' Fensaro's warehouse connection con_Anbar: where nothing has pointed that at this program's
    ''' database yet, it gets the sign-in's connection string.</summary>
    Private Sub tagiir_ramze_karbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tagiir_ramze_karbar.Click
        If Fensaro.modPublic.con_Anbar.State = ConnectionState.Closed AndAlso Fensaro.modPublic.con_Anbar.ConnectionString = "" Then
            Fensaro.modPublic.con_Anbar.ConnectionString = Form_voroda.con.ConnectionString
        End If
        Dim frm As New Fensaro.Frm_takheir_ramze_karbar
        Try
            frm.ShowDialog()
        Finally
            frm.Dispose()
        End Try
    End Sub
End Class
