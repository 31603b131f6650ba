''' <summary>
''' The suite's message box: right-to-left text with the caption, buttons and icon the caller names.
''' </summary>
Public Class Pmsgbox
    Public Shared Function ShowMessage(ByVal kind As Integer, ByVal text As String, ByVal caption As String, _
            ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton, _
            ByVal options As MessageBoxOptions, ByVal style As MsgBoxStyle) As DialogResult
        Return MessageBox.Show(text, caption, buttons, icon, defaultButton, options Or MessageBoxOptions.RtlReading)
    End Function
End Class
