' Partial form class whose shown code closes the form from a button and, once it has closed, also
' closes Form_Entekhabe_Deh.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.IO.Compression

Partial Public Class Form_ٍErsal
   Dim Encrypt1 As New Encrypt
   Public MaxDate As String
   Public noe_narafzar As Integer

   Public Sub New()
      InitializeComponent()
   End Sub

   Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
      Me.Close()
   End Sub


   Private Sub Form_entakhab_salmali_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
      ' Any exception raised while closing the other form is swallowed, so a failure there cannot
      ' interrupt the closing of this form.
      Try
         Form_Entekhabe_Deh.Close()
      Catch ex As Exception
      End Try
   End Sub


   Private Sub Form_ٍErsal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

   End Sub
End Class
