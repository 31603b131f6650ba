''' <summary>
''' calriro's message box, as its forms call it: the message goes to the suite's message box
''' (fensaro.Pmsgbox, right-to-left); the kind the caller names picks nothing more.
''' </summary>
Public Class Pmsgbox
    Public Enum MsgType
        TypeOK = 1
        [Error] = 2
    End Enum

    Public Shared Function ShowMessage(ByVal kind As Integer, ByVal text As String, ByVal caption As String,
            Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal icon As MessageBoxIcon = MessageBoxIcon.None,
            Optional ByVal defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1,
            Optional ByVal options As MessageBoxOptions = MessageBoxOptions.RightAlign, Optional ByVal style As MsgBoxStyle = MsgBoxStyle.OkOnly) As DialogResult
        Return Global.fensaro.Pmsgbox.ShowMessage(kind, text, caption, buttons, icon, defaultButton, options, style)
    End Function
End Class

''' <summary>Message kinds some callers name instead of a number.</summary>
Public Enum PmsgIcon
    Info = 1
    [Error] = 2
End Enum

Public Class PubMsgbox
    Public Enum Ictatlat
        Info = 1
        [Error] = 2
    End Enum
End Class

Public Enum MessageTyp
    MsgInfo = 1
    MsgError = 2
End Enum
