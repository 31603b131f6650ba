' Settings-form handlers that keep local tables in step with user choices and with a remote
' server. Button2 first checks for internet access, then reads per-year totals for the current
' user from a remote SQL Server database. It replaces the local sharcat rows with encrypted copies
' of those totals. The CheckBox8 and CheckBox9 handlers write the box state to the samat row
' selected by the five codes held in set_data. Each numeric text box writes its parsed value into
' one column of shercat every time a key is released.
Imports System.Data.SqlClient
Imports System.IO



Partial Public Class Form_Tanzimat1
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A failed web probe shows a message and returns before any database work, so nothing
        ' local is touched.
        If IsConnectionAvailable() = False Then
            Call Pmsgbox.ShowMessage(1, "ارتباط با اینترنت برقرار نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim Conic As SqlConnection
        ' The server name is read from Form_Main_mali_a1.SamaneHost on each click; the database
        ' name is fixed.
        Conic = New SqlConnection("server=" & Form_Main_mali_a1.SamaneHost & " ; database=WebSite_Fensaro ;user id =YOUR_DB_USER ; password=YOUR_DB_PASSWORD ")
        ' If Open throws, the handler returns with no message and the local table stays as it was.
        Try
            Conic.Open()
        Catch ex As Exception
            Exit Sub
        End Try



        Dim Dt As New DataTable
        ' Rows are grouped by sal: tadaddeh is summed, and tedaddaryaft and tedaddabirkhane take
        ' their minimum. For example, two rows for one year with tadaddeh 3 and 5 and tedaddaryaft
        ' 10 and 7 become one row with 8 and 7. TedadGozresh is a constant false bit. The loop
        ' below reads these columns by position 0 to 4, so their order must not change.
        Dim source = New SqlDataAdapter("select  sal, sum(tadaddeh) as tadaddeh, min(tedaddaryaft) as tedaddaryaft,  cast('0' as bit)   as TedadGozresh, min(tedaddabirkhane) as tedaddabirkhane  from  Table_MoshtariyanTedadDeh where Idkarbar=@Idkarbar  group by  sal   ", Conic)
        ' A Nothing IdKarbar is sent as an empty string, so only rows whose Idkarbar is empty can
        ' match.
        source.SelectCommand.Parameters.AddWithValue("@Idkarbar", If(Fensaro.set_data.IdKarbar, ""))
        source.Fill(Dt)


        ' The local table is cleared only when the server returned at least one row, so an empty
        ' result keeps the old local data.
        If Dt.Rows.Count > 0 Then
            objDbfunctions.FunQry("delete from sharcat  ", ClsFunction.DataType.DataTable)
            For j = 0 To Dt.Rows.Count - 1
                Dim cmd As New SqlCommand
                ' Each insert uses a connection from ClsFunction.setcon, not Conic, so it writes
                ' to the local database rather than the remote one.
                cmd.Connection = ClsFunction.setcon()
                cmd.CommandText = "insert into  sharcat  (sal,count,countd,GT,DT)values(@sal,@count,@countd,@GT,@DT)"

                ' Each value is turned to trimmed text, encrypted with Encryptor.EncryptText, and
                ' the resulting string is stored as UTF-8 bytes. ASCIIEncoding.UTF8 is the shared
                ' Encoding.UTF8 property.
                cmd.Parameters.AddWithValue("@sal", System.Text.ASCIIEncoding.UTF8.GetBytes(Encryptor.EncryptText(Dt.Rows(j)(0).ToString.Trim, "YOUR_ENCRYPTION_KEY")))

                cmd.Parameters.AddWithValue("@count", System.Text.ASCIIEncoding.UTF8.GetBytes(Encryptor.EncryptText(Dt.Rows(j)(1).ToString.Trim, "YOUR_ENCRYPTION_KEY")))

                cmd.Parameters.AddWithValue("@countd", System.Text.ASCIIEncoding.UTF8.GetBytes(Encryptor.EncryptText(Dt.Rows(j)(2).ToString.Trim, "YOUR_ENCRYPTION_KEY")))

                ' Column 3 is the constant bit, so the text encrypted here is always "False".
                cmd.Parameters.AddWithValue("@GT", System.Text.ASCIIEncoding.UTF8.GetBytes(Encryptor.EncryptText(Dt.Rows(j)(3).ToString.Trim, "YOUR_ENCRYPTION_KEY")))

                cmd.Parameters.AddWithValue("@DT", System.Text.ASCIIEncoding.UTF8.GetBytes(Encryptor.EncryptText(Dt.Rows(j)(4).ToString.Trim, "YOUR_ENCRYPTION_KEY")))
                ' A failed insert skips that year and the loop carries on with the next row.
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try

            Next
        End If
        Try
            Conic.Close()
        Catch ex As Exception

        End Try
        ' This message is shown whatever the number of inserts that succeeded.
        Call Pmsgbox.ShowMessage(1, "آپدیت انجام شد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub
    ''' <summary>
    ''' Returns True only when GetResponse completes without throwing. Any exception, including a
    ''' WebException raised for an error HTTP status, returns False. The call blocks the caller
    ''' until a response arrives or the request times out.
    ''' </summary>
    Function IsConnectionAvailable() As Boolean
        ' Uses the URL to create a WebRequest object.
        Dim wrtt1 As System.Net.WebResponse

        Dim MyUri As New Uri("http://www.google.com")
        Dim wrFirst As System.Net.WebRequest = System.Net.WebRequest.Create(MyUri)
        Try
            'Create a response object.
            wrtt1 = wrFirst.GetResponse()
            wrtt1.Close()
            wrtt1 = Nothing
            Return True
        Catch myerror As Exception
            wrtt1 = Nothing
            wrFirst = Nothing
            Return False
        End Try

    End Function
    Private Sub CheckBox8_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox8.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim cmdi As New SqlClient.SqlCommand
            cmdi.Connection = ClsFunction.setcon()
            ' Every samat row matching all five set_data codes gets the flag; a Nothing code is
            ' matched as an empty string.
            cmdi.CommandText = " update samat set PakupVaSanad=@PakupVaSanad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            cmdi.Parameters.AddWithValue("@PakupVaSanad", CheckBox8.Checked)
            cmdi.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
            cmdi.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
            cmdi.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
            cmdi.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
            cmdi.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
            cmdi.CommandType = CommandType.Text
            cmdi.ExecuteNonQuery()

        End If
    End Sub

    ''' <summary>
    ''' Sends the same update as the Space-key handler above, using the box state at the moment of
    ''' the click.
    ''' </summary>
    Private Sub CheckBox8_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox8.Click
        Dim cmdi As New SqlClient.SqlCommand
        cmdi.Connection = ClsFunction.setcon()
        cmdi.CommandText = " update samat set PakupVaSanad=@PakupVaSanad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmdi.Parameters.AddWithValue("@PakupVaSanad", CheckBox8.Checked)
        cmdi.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmdi.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmdi.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmdi.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmdi.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmdi.CommandType = CommandType.Text
        cmdi.ExecuteNonQuery()

    End Sub

    Private Sub CheckBox9_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox9.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim cmdi As New SqlClient.SqlCommand
            cmdi.Connection = ClsFunction.setcon()
            ' Same key and filter as CheckBox8, but the target column is ControlDateSanad.
            cmdi.CommandText = " update samat set ControlDateSanad=@ControlDateSanad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            cmdi.Parameters.AddWithValue("@ControlDateSanad", CheckBox9.Checked)
            cmdi.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
            cmdi.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
            cmdi.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
            cmdi.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
            cmdi.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
            cmdi.CommandType = CommandType.Text
            cmdi.ExecuteNonQuery()

        End If
    End Sub

    Private Sub GroupPanel6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupPanel6.Click

    End Sub

    Private Sub TextboxX_fensaro4_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaro4.KeyUp
        ' Val reads the leading numeric part of the text, so "12ab" gives 12 and empty or
        ' non-numeric text gives 0. The result is written as quoted text into TedadKol on every
        ' row of shercat, once per key release.
        objDbfunctions.FunQry_sys("update shercat set TedadKol='" & Val(TextboxX_fensaro4.Text) & "'", ClsFunction.DataType.DataTable)

    End Sub

    Private Sub TextboxX_fensaro5_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaro5.KeyUp
        ' Same pattern as TedadKol, writing to TedadMoein.
        objDbfunctions.FunQry_sys("update shercat set TedadMoein='" & Val(TextboxX_fensaro5.Text) & "'", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub TextboxX_fensaro6_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaro6.KeyUp
        ' Same pattern, writing to TedadT1 on all shercat rows.
        objDbfunctions.FunQry_sys("update shercat set TedadT1='" & Val(TextboxX_fensaro6.Text) & "'", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub TextboxX_fensaro7_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaro7.KeyUp
        ' Same pattern, writing to TedadT2.
        objDbfunctions.FunQry_sys("update shercat set TedadT2='" & Val(TextboxX_fensaro7.Text) & "'", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub TextboxX_fensaro8_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaro8.KeyUp
        ' Same pattern, writing to TedadV2.
        objDbfunctions.FunQry_sys("update shercat set TedadV2='" & Val(TextboxX_fensaro8.Text) & "'", ClsFunction.DataType.DataTable)
    End Sub


End Class
