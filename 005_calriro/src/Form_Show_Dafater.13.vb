' Routes printing and help requests for this report form. The print toolbar button and the F6 key
' both call print with the same arguments, while the help button opens an HTML help page chosen by
' which ledger form is currently visible.
Imports System.Data.OleDb
Imports System.Threading.Thread

Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Data.SqlClient

Imports TextboxX_fensaroAll
Imports comboBox_fensaro900411
Imports CheckBx


Partial Public Class Form_Show_Dafater
   Inherits System.Windows.Forms.Form


   Private Sub PrintToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripButton.Click
      print(False, False, "")
   End Sub
   ''' <summary>
   ''' One handler serves the grid, ButtonX1 and the navigator, so F6 prints whichever of these has
   ''' focus; other keys are ignored.
   ''' </summary>
   Private Sub DataGridView1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, ButtonX1.KeyUp, BindingNavigator1.KeyUp
      If e.KeyCode = Keys.F6 Then
         print(False, False, "")
      End If
   End Sub


   Private Sub HelpToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripButton.Click
      ' Each visibility check is a separate If rather than ElseIf, so every visible form here
      ' opens its own help page.
      If Form_Daftare_Kol11.Visible = True Then
         Try
            ' Any exception from starting the page, such as a missing file, is swallowed, so the
            ' user sees no message.
            Process.Start(buffer + "\helpSh\Help_Shahrdari_files\" + "Page576.htm")
         Catch ex As Exception

         End Try
      End If

      If Form_Daftare_Moen.Visible = True Then
         Try
            Process.Start(buffer + "\helpSh\Help_Shahrdari_files\" + "Page579.htm")
         Catch ex As Exception
         End Try
      End If


      If Form_Daftare_Tafsili.Visible = True Then
         Try
            Process.Start(buffer + "\helpSh\Help_Shahrdari_files\" + "Page582.htm")
            'گزارشات تفصيلي
         Catch ex As Exception
         End Try
      End If

      If Form_Daftare_Vabaste1.Visible = True Then
         Try
            Process.Start(buffer + "\helpSh\Help_Shahrdari_files\" + "Page585.htm")
            'گزارشات وابسته
         Catch ex As Exception
         End Try
      End If



   End Sub
End Class
