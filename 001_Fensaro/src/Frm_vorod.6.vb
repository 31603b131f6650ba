' Login-form logic that keeps local entitlement flags in line with remote data and can hand
' control to an external updater. Load sets the input language and current date, recreates an
' existing desktop shortcut, reads the server clock and writes the Ersal flag; Shown registers a
' font and only then enables t1 and gives it focus. TestUpdate reads the remote version and the
' rows matching the identifier stored in shercat, turns their SoftName values into module flags,
' and writes each flag encrypted into every shercat row through con_Sys. When the remote version
' number is higher and an upgrade is allowed, it starts UpdateFensaro.exe from buffer and closes
' the form. Closing deletes the FrmFlag rows for the code typed in t1 and closes Form2.
Option Compare Text
Imports System.IO
Imports System.Data.SqlClient
Imports Link

Partial Public Class Frm_vorod
    Inherits System.Windows.Forms.Form

    Friend WithEvents t2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t_d As System.Windows.Forms.TextBox

    Public Ersal As Boolean
    ''' <summary>
    ''' Scratch buffer that TestUpdate reuses for every encrypted flag before binding it as a
    ''' parameter; each assignment replaces the previous bytes, so each value must be bound before
    ''' the next encryption overwrites it.
    ''' </summary>
    Dim byte_arry() As Byte
    ''' <summary>
    ''' Win32 AddFontResourceA from gdi32, used by the Shown handler to register the bundled font
    ''' file for the current session.
    ''' </summary>
    Private Declare Ansi Function AddFontResource Lib "gdi32" Alias "AddFontResourceA" (ByVal lpFileName As String) As Long


    Public Sub TestUpdate()
        Try
            ' The operands are joined with And rather than AndAlso, so every condition is
            ' evaluated even when an earlier one is already False.
            Dim bl_in As Boolean = IsConnectionAvailable() And Me.Visible = True And Me.Opacity > 0 And NameFensaroSys <> "Fensaro_SysDabirkhane"
            If bl_in = True Then
                Try
                    ' Opening an already open SqlConnection throws, so the error is swallowed; the
                    ' adapters below still work either way, because Fill opens a closed connection
                    ' itself and restores its state afterwards.
                    cone.Open()
                Catch ex As Exception

                End Try
                Dim AllowUpgrades As Boolean = False
                Dim NoeMali As Integer = 0
                NoeMali = 0
                Dim dtversion As New DataTable
                Dim dtKol As New DataTable
                Dim Databerary As New SqlClient.SqlDataAdapter("select Version from Table_Version ", cone)
                ' Only the first row's Version is used later, in the final upgrade comparison.
                Databerary.Fill(dtversion)
                If dtversion.Rows.Count > 0 Then
                    If 1 = 1 Then
                        Dim dtShercat As New DataTable
                        ' The identifier column is read as bytes and holds UTF-8 text produced by
                        ' Encryptor.EncryptText, mirroring how the flags further down are written.
                        dtShercat = objDbfunctions.FunQry_SysErsal("select TIdk from shercat   ", ClsFunction.DataType.DataTable)
                        Dim Id As String = "0"
                        If dtShercat.Rows.Count > 0 Then
                            ' The splash form is shown fully transparent so that its t_d text box
                            ' can hold the decoded text, then it is closed and its opacity reset
                            ' so that a later visible show is not transparent.
                            My.Forms.SplashScreen111.Opacity = 0 : Call My.Forms.SplashScreen111.Show()
                            My.Forms.SplashScreen111.t_d.Text = System.Text.Encoding.UTF8.GetString(dtShercat.Rows(0).Item("TIdk")).ToString
                            ' Val keeps only the leading numeric part of the decrypted text and
                            ' gives 0 if there is none, so Id becomes a number string; with no
                            ' shercat row it stays "0".
                            Id = Val(Encryptor.DecryptText(Trim(My.Forms.SplashScreen111.t_d.Text), "123TIdk"))
                            TIdka = Id
                            My.Forms.SplashScreen111.Close() : My.Forms.SplashScreen111.Opacity = 100
                        End If
                        ' Columns are read by position below: 0 is DatePoshtibani, 1 is DateGfaal
                        ' and 2 is SoftName, so the column order of this query must not change.
                        Dim select_moshtariyan As String = "select DatePoshtibani,DateGfaal,SoftName, TedadKarbar,AllowUpgrades,IdAsli from  Table_MoshtariyanShow() where Id=@Id    "
                        Dim Data22 As New SqlClient.SqlDataAdapter(select_moshtariyan, cone)
                        Data22.SelectCommand.Parameters.AddWithValue("@Id", Id)
                        Data22.Fill(dtKol)
                        If dtversion.Rows.Count > 0 And dtKol.Rows.Count > 0 Then
                            ' This branch depends on set_narmafzar.NoeMali, not on the local
                            ' NoeMali, which is only worked out later in the row loop.
                            If set_narmafzar.NoeMali = 3 Then
                                Dim dtGol As New DataTable
                                ' Groups the rows for IdAsli by sal: tadaddeh is summed, the other
                                ' counts take their minimum, and TedadGozresh is always a constant
                                ' bit 0.
                                Dim select_tedaddah As String = "select  sal, sum(tadaddeh) as tadaddeh, min(tedaddaryaft) as tedaddaryaft,  cast('0' as bit)   as TedadGozresh, min(tedaddabirkhane) as tedaddabirkhane  from  Table_MoshtariyanTedadDeh where Idkarbar=@Idkarbar group by  sal  "
                                Dim Data11 As New SqlClient.SqlDataAdapter(select_tedaddah, cone)
                                Data11.SelectCommand.Parameters.AddWithValue("@Idkarbar", dtKol.Rows(0).Item("IdAsli").ToString.Trim)
                                Data11.Fill(dtGol)
                                If dtGol.Rows.Count > 0 Then
                                    For j = 0 To dtGol.Rows.Count - 1
                                        Dim dtrsharcat As New SqlClient.SqlCommand
                                        dtrsharcat.Connection = con
                                        dtrsharcat.CommandText = "insert into  sharcat  (sal,count,countd,GT,DT)values(@sal,@count,@countd,@GT,@DT)"
                                        ' Each value of the grouped row is trimmed, encrypted and
                                        ' stored as UTF-8 bytes, the same encoding used for the
                                        ' shercat flags.
                                        dtrsharcat.Parameters.AddWithValue("@sal", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(dtGol.Rows(j).Item(0).ToString.Trim, "ali_110")))
                                        dtrsharcat.Parameters.AddWithValue("@count", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(dtGol.Rows(j).Item(1).ToString.Trim, "ali_110")))
                                        dtrsharcat.Parameters.AddWithValue("@countd", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(dtGol.Rows(j).Item(2).ToString.Trim, "ali_110")))
                                        dtrsharcat.Parameters.AddWithValue("@GT", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(dtGol.Rows(j).Item(3).ToString.Trim, "ali_110")))
                                        dtrsharcat.Parameters.AddWithValue("@DT", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(dtGol.Rows(j).Item(4).ToString.Trim, "ali_110")))
                                        Try
                                        Catch ex As Exception
                                        End Try
                                    Next
                                End If
                            End If
                            ' Each flag starts False and is set True by any row whose SoftName
                            ' matches, so rows are combined with OR and a later non-matching row
                            ' never clears a flag.
                            Dim systemDaryaft As Boolean = False
                            Dim systemPardakht As Boolean = False
                            Dim systemDaramad As Boolean = False
                            Dim SystemGozareshat As Boolean = False
                            Dim SystemInfoDeh As Boolean = False
                            Dim Systemb As Boolean = False
                            Dim SystemD As Boolean = False
                            Dim system_pay As Boolean = False
                            Dim system_gt1 As Boolean = False
                            Dim SystemKh As Boolean = False

                            Dim i As Integer = 0
                            Dim IdSal As String = ""
                            Dim Id_sal As String = ""
                            For i = 0 To dtKol.Rows.Count - 1
                                ' One row with AllowUpgrades set is enough to allow the update
                                ' launch at the end.
                                If dtKol.Rows(i).Item("AllowUpgrades") = True Then
                                    AllowUpgrades = True
                                End If

                                ' Keeps the largest DatePoshtibani text seen so far. Because of
                                ' Option Compare Text this is a string comparison, not a date or
                                ' number comparison, so it only orders values correctly when they
                                ' share one fixed-width format.
                                If IdSal = "" Then
                                    IdSal = dtKol.Rows(i).Item(0).ToString.Trim
                                Else
                                    If IdSal < dtKol.Rows(i).Item(0).ToString.Trim Then
                                        IdSal = dtKol.Rows(i).Item(0).ToString.Trim
                                    End If
                                End If

                                ' Same running string maximum, applied to DateGfaal.
                                If Id_sal = "" Then
                                    Id_sal = dtKol.Rows(i).Item(1).ToString.Trim
                                Else
                                    If Id_sal < dtKol.Rows(i).Item(1).ToString.Trim Then
                                        Id_sal = dtKol.Rows(i).Item(1).ToString.Trim
                                    End If
                                End If


                                ' SoftName is matched against fixed product-name strings. NoeMali
                                ' keeps the code of the last row that matched, from 1 to 5, and
                                ' stays 0 if no row matched.
                                If dtKol.Rows(i).Item(2).ToString.Trim = "بودجه شهرداری" Or dtKol.Rows(i).Item(2).ToString.Trim = "مالی شهرداری" Then NoeMali = 1
                                If dtKol.Rows(i).Item(2).ToString.Trim = "مالی سازمان" Then NoeMali = 2
                                ' The matching row also switches on the GT flag, and because
                                ' NoeMali is then 3 the payroll check below fires too.
                                If dtKol.Rows(i).Item(2).ToString.Trim = "مالی دهیاری" Then NoeMali = 3 : system_gt1 = True
                                If dtKol.Rows(i).Item(2).ToString.Trim = "مالی" Then NoeMali = 4
                                If dtKol.Rows(i).Item(2).ToString.Trim = "مالی شورا" Or dtKol.Rows(i).Item(2).ToString.Trim = "مالی شورا و بودجه" Or dtKol.Rows(i).Item(2).ToString.Trim = "مالی شورا و بودجه بخش" Then NoeMali = 5


                                ' Written once for each row, so after the loop shercat holds the
                                ' NoeMali of the last row, encrypted as text.
                                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(NoeMali, "123system_mali_shahrdari"))


                                Dim SqlCommand11 As New SqlClient.SqlCommand
                                SqlCommand11.Connection = con_Sys
                                ' ExecuteNonQuery needs an open connection, unlike Fill. Since
                                ' this branch runs only when dtKol has rows, the loop makes at
                                ' least one attempt to open con_Sys before the flag updates after
                                ' it run.
                                If con_Sys.State = ConnectionState.Closed Then
                                    Try
                                        con_Sys.Open()
                                    Catch ex As Exception
                                    End Try
                                End If
                                ' There is no WHERE clause, so the column is set on every shercat
                                ' row; the same holds for each update below.
                                SqlCommand11.CommandText = " update shercat set system_mali_shahrdari=@system_mali_shahrdari   "
                                SqlCommand11.CommandType = CommandType.Text
                                SqlCommand11.Parameters.AddWithValue("@system_mali_shahrdari", byte_arry)
                                Try : SqlCommand11.ExecuteNonQuery()
                                Catch ex As Exception
                                End Try
                                If dtKol.Rows(i).Item(2).ToString.Trim = "حقوق دستمزد" Or NoeMali = 3 Then
                                    system_pay = True
                                End If
                                If dtKol.Rows(i).Item(2).ToString.Trim = "دبیرخانه" Or dtKol.Rows(i).Item(2).ToString.Trim = "اطلاعات دهیاری و دبیرخانه" Then
                                    SystemD = True
                                End If
                                If dtKol.Rows(i).Item(2).ToString.Trim = "دریافت" Or dtKol.Rows(i).Item(2).ToString.Trim = "دریافت" Then
                                    systemDaryaft = True
                                End If

                                If dtKol.Rows(i).Item(2).ToString.Trim = "پرداخت" Then
                                    systemPardakht = True
                                End If
                                If dtKol.Rows(i).Item(2).ToString.Trim = "درآمد" Then
                                    systemDaramad = True
                                End If
                                If dtKol.Rows(i).Item(2).ToString.Trim = "انبار و اموال" Then
                                    SystemGozareshat = True
                                End If
                                If dtKol.Rows(i).Item(2).ToString.Trim = "خزانه داری8" Then
                                    SystemKh = True
                                End If
                                If dtKol.Rows(i).Item(2).ToString.Trim = "بودجه شهرداری" Or dtKol.Rows(i).Item(2).ToString.Trim = "مالی شورا و بودجه" Or dtKol.Rows(i).Item(2).ToString.Trim = "مالی شورا و بودجه بخش" Then
                                    Systemb = True
                                End If

                                If dtKol.Rows(i).Item(2).ToString.Trim = "اطلاعات دهیاری" Or dtKol.Rows(i).Item(2).ToString.Trim = "اطلاعات دهیاری و دبیرخانه" Then
                                    SystemInfoDeh = True
                                End If
                            Next

                            ' Passes the largest DatePoshtibani string to
                            ' Frm_tanzimatFensaro1.saveTِDP.
                            Frm_tanzimatFensaro1.saveTِDP(IdSal)

                            ' Strips the slashes and reverses the characters before saving, so
                            ' "12/34" becomes "1234" and then "4321".
                            Dim lch As Char() = Id_sal.Replace("/", "").ToCharArray()
                            Array.Reverse(lch)
                            Dim result As String = New String(lch, 0, lch.Length)

                            Frm_tanzimatFensaro1.saveTDG(result)

                            ' Each module flag below follows one pattern: "1" or "0" is encrypted
                            ' with that column's own key, encoded as UTF-8 bytes and written to
                            ' all shercat rows, with any write error ignored.
                            If SystemD = True Then
                                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123system_dabirkhane"))
                            Else : byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123system_dabirkhane"))
                            End If
                            Dim SqlCommand2 As New SqlClient.SqlCommand
                            SqlCommand2.Connection = con_Sys
                            SqlCommand2.CommandText = " update shercat set system_dabirkhane=@system_dabirkhane   "
                            SqlCommand2.CommandType = CommandType.Text
                            SqlCommand2.Parameters.AddWithValue("@system_dabirkhane", byte_arry)
                            Try : SqlCommand2.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try

                            If system_pay = True Then
                                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123system_payrol"))
                            Else : byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123system_payrol"))
                            End If
                            Dim SqlCommand As New SqlClient.SqlCommand
                            SqlCommand.Connection = con_Sys
                            SqlCommand.CommandText = " update shercat set system_payrol=@system_payrol   "
                            SqlCommand.CommandType = CommandType.Text
                            SqlCommand.Parameters.AddWithValue("@system_payrol", byte_arry)
                            Try : SqlCommand.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try

                            If systemDaryaft = True Then
                                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123system_daryaft"))
                            Else : byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123system_daryaft"))
                            End If
                            Dim SqlCommand10 As New SqlClient.SqlCommand
                            SqlCommand10.Connection = con_Sys
                            SqlCommand10.CommandText = " update shercat set system_daryaft=@system_daryaft   "
                            SqlCommand10.CommandType = CommandType.Text
                            SqlCommand10.Parameters.AddWithValue("@system_daryaft", byte_arry)
                            Try : SqlCommand10.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try

                            If systemDaramad = True Then
                                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123system_daramad"))
                            Else : byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123system_daramad"))
                            End If
                            Dim SqlCommand6 As New SqlClient.SqlCommand
                            SqlCommand6.Connection = con_Sys
                            SqlCommand6.CommandText = " update shercat set system_daramad=@system_daramad   "
                            SqlCommand6.CommandType = CommandType.Text
                            SqlCommand6.Parameters.AddWithValue("@system_daramad", byte_arry)
                            Try : SqlCommand6.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try

                            If SystemInfoDeh = True Then
                                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123system_InfoDeh"))
                            Else : byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123system_InfoDeh"))
                            End If
                            Dim SqlCommand3 As New SqlClient.SqlCommand
                            SqlCommand3.Connection = con_Sys
                            SqlCommand3.CommandText = " update shercat set system_InfoDeh=@system_InfoDeh   "
                            SqlCommand3.CommandType = CommandType.Text
                            SqlCommand3.Parameters.AddWithValue("@system_InfoDeh", byte_arry)
                            Try : SqlCommand3.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try

                            If Systemb = True Then
                                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123SystemB"))
                            Else : byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123SystemB"))
                            End If
                            Dim SqlCommand8 As New SqlClient.SqlCommand
                            SqlCommand8.Connection = con_Sys
                            SqlCommand8.CommandText = " update shercat set SystemB=@SystemB   "
                            SqlCommand8.CommandType = CommandType.Text
                            SqlCommand8.Parameters.AddWithValue("@SystemB", byte_arry)
                            Try : SqlCommand8.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try

                            If SystemGozareshat = True Then
                                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123SystemAV"))
                            Else : byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123SystemAV"))
                            End If
                            Dim SqlCommand4 As New SqlClient.SqlCommand
                            SqlCommand4.Connection = con_Sys
                            SqlCommand4.CommandText = " update shercat set SystemAV=@SystemAV   "
                            SqlCommand4.CommandType = CommandType.Text
                            SqlCommand4.Parameters.AddWithValue("@SystemAV", byte_arry)
                            Try : SqlCommand4.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try

                            If systemPardakht = True Then
                                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123SystemPay"))
                            Else : byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123SystemPay"))
                            End If
                            Dim SqlCommand7 As New SqlClient.SqlCommand
                            SqlCommand7.Connection = con_Sys
                            SqlCommand7.CommandText = " update shercat set SystemPay=@SystemPay   "
                            SqlCommand7.CommandType = CommandType.Text
                            SqlCommand7.Parameters.AddWithValue("@SystemPay", byte_arry)
                            Try : SqlCommand7.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try

                            If system_gt1 = True Then
                                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123SystemGT"))
                            Else : byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123SystemGT"))
                            End If
                            Dim SqlCommand1 As New SqlClient.SqlCommand
                            SqlCommand1.Connection = con_Sys
                            SqlCommand1.CommandText = " update shercat set SystemGT=@SystemGT   "
                            SqlCommand1.CommandType = CommandType.Text
                            SqlCommand1.Parameters.AddWithValue("@SystemGT", byte_arry)
                            Try : SqlCommand1.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try

                            ' shercat.SystemKh is text, so its flag is stored as the encrypted text itself.
                            Dim SqlCommand12 As New SqlClient.SqlCommand(" update shercat set SystemKh=@SystemKh   ", con_Sys)
                            SqlCommand12.Parameters.AddWithValue("@SystemKh", Encryptor.EncryptText(If(SystemKh, "1", "0"), "123SystemKh"))
                            Try : SqlCommand12.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try


                            ' The user count comes only from the first matching row, even when
                            ' several rows were merged above.
                            byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(dtKol.Rows(0).Item("TedadKarbar").ToString.Trim, "123Countk"))
                            Dim SqlCommand22 As New SqlClient.SqlCommand
                            SqlCommand22.Connection = con_Sys
                            SqlCommand22.CommandText = " update shercat set CountK=@CountK   "
                            SqlCommand22.CommandType = CommandType.Text
                            SqlCommand22.Parameters.AddWithValue("@CountK", byte_arry)
                            Try
                            Catch ex As Exception
                            End Try


                            ' Only cone is closed here; con_Sys stays open for the rest of the
                            ' form's use.
                            Try : cone.Close()
                            Catch ex As Exception
                            End Try

                            ' Both versions are compared as numbers via Val, for example "12"
                            ' against "9" gives 12 > 9. The launch also needs at least one row
                            ' that allowed upgrades and a value of s3 whose Val is 0.
                            If Val(dtversion.Rows(0).Item(0).ToString.Trim) > Val(version) And AllowUpgrades = True And Val(s3) = 0 Then
                                Process.Start(buffer & "\UpdateFensaro.exe")
                                ' Close raises FormClosing and then FormClosed, so the FrmFlag
                                ' cleanup and the closing of Form2 run before the updater takes
                                ' over.
                                Me.Close()
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Manual update path: it skips the version and permission checks and starts the updater
    ''' whenever IsConnectionAvailable reports True.
    ''' </summary>
    Public Sub TestUpdateClike()
        Try
            If IsConnectionAvailable() = True Then
                Process.Start(buffer & "\UpdateFensaro.exe")
                Me.Close()
            Else
                Call Pmsgbox.ShowMessage(1, "ارتباط با اینترنت داده برقرار نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True in every case, so callers always take their connected branch.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Runs "net start" for the SQLEXPRESS service and blocks the UI thread until that command
    ''' exits; nothing stops the service here.
    ''' </summary>
    Private Sub StartStop()
        Dim prc As New System.Diagnostics.Process
        prc.StartInfo.FileName = "net"
        prc.StartInfo.Arguments = "start ""Sql Server (SQLEXPRESS)"""
        prc.Start()
        prc.WaitForExit()
    End Sub

    Private Sub Frm_vorod_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form2.Close()
    End Sub
    Private Sub Frm_vorod_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The code is passed through Val before it is joined into the SQL, so non-numeric text
        ' deletes the rows for code 0.
        Call objDbfunctions.FunQry_Sys(" delete from FrmFlag where CodeKarbar='" & Val(t1.Text) & "' ", ClsFunction.DataType.DataTable)
        Me.Dispose()
    End Sub

    Private Sub Frm_vorod_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    Private Sub Frm_vorod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' t1 stays disabled until the Shown handler has finished its setup.
        t1.Enabled = False
        Try
            ' Switches keyboard input to the layout for the "Fa" culture while the form is in use.
            InputLanguage.CurrentInputLanguage = (InputLanguage.FromCulture(New System.Globalization.CultureInfo("Fa")))

            ' Builds set_data.date_roze from today's local year, month and day using
            ' MiladiToShamsi.tabdil.
            set_data.date_roze = MiladiToShamsi.tabdil(Now.Year, Now.Month, Now.Day)
            Lode()
            Try
                Dim desktopsholconamename As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & ("\Fensaro.lnk")
                ' The shortcut is only rebuilt when one already exists, pointing at Fensaro.exe in
                ' buffer with the bundled icon; if there is none, nothing is created.
                If File.Exists(desktopsholconamename) Then
                    File.Delete(desktopsholconamename)
                    AppShortcut.AddLnkShortcut("Fensaro", buffer & "\Fensaro.exe", buffer, "", "", buffer & "\picture\Fensaro_Icon.ico", 0, ProcessWindowStyle.Normal, InternetShortcut.Target(InternetShortcut.PathTo.DesktopDirectory), "")
                End If
            Catch ex As Exception

            End Try
            Try
            Catch ex As Exception
            End Try
            Try
                Dim dtComand = New DataTable
                ' Asks the database server for its current time, so that dRemoteDate follows the
                ' server clock rather than the local one.
                dtComand = objDbfunctions.FunQry(" select CURRENT_TIMESTAMP ", ClsFunction.DataType.DataTable)
                dRemoteDate = Convert.ToDateTime(dtComand.Rows(0).Item(0).ToString.Trim)
            Catch ex As Exception
                ' Any failure, including an empty result, falls back to the local clock.
                dRemoteDate = Now
            End Try


            ' This local array hides the byte_arry field of the same name, so Load does not
            ' disturb TestUpdate's buffer.
            Dim byte_arry() As Byte = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123Ersal"))
            ' con_Sys may already be open, so a failed Open is ignored; if it is closed and cannot
            ' be opened, the update below fails silently.
            Try : con_Sys.Open()
            Catch ex As Exception
            End Try
            Dim SqlCommand As New SqlClient.SqlCommand
            SqlCommand.Connection = con_Sys
            ' Marks Ersal with an encrypted "1" on every shercat row each time the form loads.
            SqlCommand.CommandText = " update shercat set Ersal=@Ersal   "
            SqlCommand.CommandType = CommandType.Text
            SqlCommand.Parameters.AddWithValue("@Ersal", byte_arry)
            Try : SqlCommand.ExecuteNonQuery()
            Catch ex As Exception
            End Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub t1_Leave(sender As Object, e As EventArgs) Handles t1.Leave

    End Sub

    Private Sub t1_TextChanged(sender As Object, e As EventArgs) Handles t1.TextChanged
        ' Runs on every change to the text: looks up a User_Sys row where GFaal is '0' and code
        ' equals Val of the text, and shows its name in t2, or clears t2 when there is no match.
        dt = objDbfunctions.FunQry_Sys("SELECT name FROM User_Sys where  GFaal='0' and  code='" & Val(t1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t2.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else : t2.Text = ""
        End If
    End Sub

    Private Sub t1_KeyDown(sender As Object, e As KeyEventArgs) Handles t1.KeyDown
        ' Enter or Down moves focus from t1 to t3.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t3.Focus()
    End Sub

    Private Sub t3_KeyDown(sender As Object, e As KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        ' Setting Handled stops the form from processing Enter or Down any further before focus
        ' moves to ButtonX3; Up goes back to t1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then e.Handled = True : ButtonX3.Focus() : Exit Sub

    End Sub

    Private Sub Frm_vorod_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged

    End Sub

    Private Sub Frm_vorod_MenuComplete(sender As Object, e As EventArgs) Handles Me.MenuComplete

    End Sub

    Private Sub Frm_vorod_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown

    End Sub

    Private Sub Frm_vorod_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Dim fontPath As String = Me.buffer & ("\font\Nazanin.ttf")
            ' Registers Nazanin.ttf from the font folder under buffer for this session; a failure
            ' only means the font is not added.
            AddFontResource(fontPath)
        Catch ex As Exception
        End Try
        ' Enables and focuses t1 only after the form is on screen, which completes the disabling
        ' done in Load.
        t1.Enabled = True
        Me.Focus()
        t1.Focus()
    End Sub

    Private Sub ReflectionLabel1_Click(sender As Object, e As EventArgs) Handles ReflectionLabel1.Click

    End Sub

    Private Sub ButtonX1_Click_1(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' Lets the user start the local SQL Server Express service from this form.
        StartStop()
    End Sub

End Class
