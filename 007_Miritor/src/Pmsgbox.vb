''' <summary>
''' The suite's message box (as fensaro.Pmsgbox): right-to-left text with the caption, buttons and
''' icon the caller names. The first argument names the kind of message; the icon shows it.
''' </summary>
Public Class Pmsgbox
    Public Enum MessageType
        Cros = 1
    End Enum
    Public Enum InfoMessage
        Warning = 1
    End Enum
    Public Enum MsgMode
        ErrorMsg = 1
    End Enum
    Public Enum MsgboxPrefix
        Info = 1
    End Enum

    Public Shared Function ShowMessage(ByVal kind As Integer, ByVal text As String, ByVal caption As String, _
            Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK, _
            Optional ByVal icon As MessageBoxIcon = MessageBoxIcon.None, _
            Optional ByVal defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1, _
            Optional ByVal options As MessageBoxOptions = MessageBoxOptions.RightAlign, _
            Optional ByVal style As MsgBoxStyle = MsgBoxStyle.OkOnly) As DialogResult
        Return MessageBox.Show(text, caption, buttons, icon, defaultButton, options Or MessageBoxOptions.RtlReading)
    End Function
End Class
