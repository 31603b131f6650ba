''' <summary>
''' The suite's message box: right-to-left text with the caption, buttons and icon the caller names;
''' callers that name no default button or options get the first button, right-aligned.
''' </summary>
Public Class Pmsgbox
    Public Shared Function ShowMessage(ByVal kind As Integer, ByVal text As String, ByVal caption As String, _
            ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, Optional ByVal defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1, _
            Optional ByVal options As MessageBoxOptions = MessageBoxOptions.RightAlign, Optional ByVal style As MsgBoxStyle = MsgBoxStyle.OkOnly) As DialogResult
        Return MessageBox.Show(text, caption, buttons, icon, defaultButton, options Or MessageBoxOptions.RtlReading)
    End Function
End Class
