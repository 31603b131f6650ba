Option Compare Text
' print: the body was missing; the form's print button (ToolStripButton1) holds the printing.
Partial Public Class Form_ChapChek1a
    Inherits System.Windows.Forms.Form

    Private Sub print()
        ToolStripButton1_Click(Me, EventArgs.Empty)
    End Sub
End Class
