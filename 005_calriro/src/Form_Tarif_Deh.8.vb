' Requests a key pair from a CSR generation service for a row of the dehyari table, then saves the
' returned public key as a text file on the desktop. The ToolStripButton13 handler first checks
' that the five entered codes match a row with sabt equal to '1'. It then requires TextBox10,
' NameLatin and sh_egtasadi, posts them as JSON through SendRequest, and fills KilidKhososi and
' KilidOmomi from the reply. ButtonX7 later reads KilidOmomi and NameLatin, so it only has a key
' to write once that box holds one.
Option Compare Text

Imports System.IO

Imports System.Net
Imports System.Text
Imports calriro.modPublic.AddAndRemoveButton
Imports calriro.modPublic
Imports DevComponents.Editors
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Newtonsoft.Json
Imports Bravara
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Partial Public Class Form_Tarif_Deh
    Inherits System.Windows.Forms.Form

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If DataGridView1.Rows.Count < 1 Then
        End If
    End Sub
    Private Sub Form_Tarif_Deh_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ToolStripButton13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        Try
            Dim dt1 As DataTable = New DataTable()
            ' Each value is trimmed and its single quotes are doubled so it stays inside its SQL
            ' string literal. All five codes and sabt='1' must match for a row to come back.
            dt1 = objDbfunctions.FunQry("SELECT code_a  from dehyari  where code_b='" + Replace(Trim(TextBox5.Text), "'", "''") + "' and code_sh='" + Replace(Trim(TextBox3.Text), "'", "''") + "' and  code_a='" + Replace(Trim(TextBox1.Text), "'", "''") + "' and code_da ='" + Replace(Trim(TextBox7.Text), "'", "''") + "' and code_dy ='" + Replace(Trim(TextBox9.Text), "'", "''") + "' and sabt='1'", ClsFunction.DataType.DataTable)

            ' With no matching row, an error naming the TextBox1 code is shown and focus returns
            ' to TextBox1 so it can be corrected before retrying.
            If dt1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                TextBox1.Focus()
                Exit Sub

            End If

            ' The three required-field checks run in order and stop at the first blank one. Clear
            ' only removes whitespace left in that box.
            If TextBox10.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا نام دهیاری را وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox10.Clear()
                Exit Sub

            End If

            If NameLatin.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا نام لاتین را وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                NameLatin.Clear()
                Exit Sub

            End If
            If sh_egtasadi.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره اقتصادی را وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                sh_egtasadi.Clear()
                Exit Sub

            End If
            ' IsGovernmental is always sent as False. Only TextBox10 is trimmed here, so NameLatin
            ' and sh_egtasadi are sent with any surrounding spaces.
            Dim mvm As New ClassCsr.GenerateCSRViewModel() With {
            .CompanyName = TextBox10.Text.Trim,
            .CompanyLatinName = NameLatin.Text,
            .CompanyNationalId = sh_egtasadi.Text,
            .IsGovernmental = False
        }
            Dim postData As String = JsonConvert.SerializeObject(mvm)
            ' The endpoint is read from the calriro.CsrGenerateUrl app setting. The two-argument
            ' If falls back to the built-in local address only when that setting is absent.
            Dim uri1 As New Uri(If(System.Configuration.ConfigurationManager.AppSettings("calriro.CsrGenerateUrl"), "http://127.0.0.1:8903/api/CSR/Generate"))


            ' The body is encoded as UTF-8 bytes, so ContentLength in SendRequest is the byte
            ' count, not the character count.
            Dim jsonDataBytes As Byte() = Encoding.UTF8.GetBytes(postData)
            Dim Result As String = SendRequest(uri1, jsonDataBytes, "application/json", "POST")

            Dim ResultObject As New ClassCsr.CSRResulAlltModel()
            ' If the reply has no Data object, the next line throws and the user sees the same
            ' connection error as for a network failure.
            ResultObject = JsonConvert.DeserializeObject(Of ClassCsr.CSRResulAlltModel)(Result)


            KilidKhososi.Text = ResultObject.Data.privateKey
            KilidOmomi.Text = ResultObject.Data.PublicKey


        Catch ex As Exception

            ' Any exception after validation lands here with one generic message: from the query,
            ' the HTTP call, JSON parsing or missing fields. The key boxes keep their earlier
            ' contents.
            Pmsgbox.ShowMessage(1, "ارتباط برقرار نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try


    End Sub
    ''' <summary>
    ''' Sends the bytes as the request body and returns the whole response body as text. For HTTP
    ''' URIs, GetResponse throws WebException on error status codes, so callers only get a string
    ''' from successful replies.
    ''' </summary>
    Private Function SendRequest(ByVal uri As Uri, ByVal jsonDataBytes As Byte(), ByVal contentType As String, ByVal method As String) As String

        'create Request
        Dim SendRequestModel As WebRequest = WebRequest.Create(uri)
        SendRequestModel.ContentLength = jsonDataBytes.Length
        SendRequestModel.ContentType = contentType
        SendRequestModel.Method = method

        Using requestWriter As Stream = SendRequestModel.GetRequestStream()
            requestWriter.Write(jsonDataBytes, 0, jsonDataBytes.Length)
            ' The request body must be fully written before GetResponse is called.
            requestWriter.Close()
            'get Response
            Using responseStream As Stream = SendRequestModel.GetResponse().GetResponseStream()
                Using reader As StreamReader = New StreamReader(responseStream)
                    Return reader.ReadToEnd()
                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Writes KilidOmomi to Desktop\PublicKey\&lt;NameLatin&gt;-PublicKey.txt.
    ''' </summary>
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        If KilidOmomi.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "کلید عمومی ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try

            Try


                ' CreateDirectory does nothing if the folder already exists. Errors here are
                ' ignored and only surface when the file is written.
                Dim dir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PublicKey"
                Directory.CreateDirectory(dir)
            Catch ex As Exception


            End Try
            Try

                Dim dir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PublicKey" & "\" & NameLatin.Text.Trim & "-PublicKey.txt"
                ' Deleting first matters because the writer below opens in append mode; otherwise
                ' a second export would add the new key after the old one.
                File.Delete(dir)
            Catch ex As Exception


            End Try
            Try
                ' If the delete did not remove the file, this check is false and the method ends
                ' without writing or showing a message.
                If Not IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PublicKey" & "\" & NameLatin.Text.Trim & "-PublicKey.txt") Then
                    Dim strFilePath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PublicKey" & "\" & NameLatin.Text.Trim & "-PublicKey.txt"

                    If Not File.Exists(strFilePath) Then
                        ' File.Create returns an open stream, so it is disposed at once to release
                        ' the file for the StreamWriter.
                        File.Create(strFilePath).Dispose()
                    End If

                    Dim oSw As StreamWriter = New StreamWriter(strFilePath, True)
                    oSw.Write(KilidOmomi.Text.Trim)
                    oSw.Close()
                    Pmsgbox.ShowMessage(1, "تهیه فایل در مسیر دسکتاپ انجام شد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

            Catch ex As Exception
                ' Failures while creating or writing the file are reported here. The outer Catch
                ' swallows anything else without a message.
                Pmsgbox.ShowMessage(1, "تهیه فایل انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            End Try

        Catch ex As Exception

        End Try


    End Sub

End Class
