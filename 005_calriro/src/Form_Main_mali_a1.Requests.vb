Option Compare Text

Imports System.IO
Imports System.Net

Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts the bytes to the address and returns the answer's text (as Form_Tarif_Deh's own copy).
    ''' </summary>
    Private Function SendRequest(ByVal uri As Uri, ByVal jsonDataBytes As Byte(), ByVal contentType As String, ByVal method As String) As String
        Return SendRequestHed(uri, jsonDataBytes, contentType, method, "")
    End Function

    ''' <summary>
    ''' As SendRequest, with the token the PostToken call returned sent as a bearer authorization
    ''' header; an empty token sends no header.
    ''' </summary>
    Private Function SendRequestHed(ByVal uri As Uri, ByVal jsonDataBytes As Byte(), ByVal contentType As String, ByVal method As String, ByVal token As String) As String
        Dim request As WebRequest = WebRequest.Create(uri)
        request.ContentLength = jsonDataBytes.Length
        request.ContentType = contentType
        request.Method = method
        If Not String.IsNullOrEmpty(token) Then
            request.Headers.Add("Authorization", "Bearer " & token)
        End If
        Using requestWriter As Stream = request.GetRequestStream()
            requestWriter.Write(jsonDataBytes, 0, jsonDataBytes.Length)
        End Using
        Using responseStream As Stream = request.GetResponse().GetResponseStream()
            Using reader As New StreamReader(responseStream)
                Return reader.ReadToEnd()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The receipt, revenue and payment windows work on the treasury's data: they open (and save) only when
    ''' the receipt or the revenue subsystem is on for this session (set by Fensaro at start).
    ''' </summary>
    Public Function TestDaryaft() As Boolean
        If set_narmafzar.system_daryaft = False And set_narmafzar.system_daramad = False Then
            Pmsgbox.ShowMessage(1, "سیستم دریافت و درآمد فعال نمی باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Return True
    End Function
End Class
