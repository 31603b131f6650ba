' Part of a Windows Forms form class whose constructor builds the form's designer-defined
' controls.
Imports System.Data.SqlClient
Imports System.Math
Imports Janus.Windows.GridEX
Imports DevComponents.DotNetBar

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Dim tarikh_form As String = ""

    ''' <summary>
    ''' InitializeComponent runs first so the designer-created controls exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form_sabt_sanada_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

    End Sub


End Class
