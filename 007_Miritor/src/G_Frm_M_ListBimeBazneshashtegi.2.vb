' Carries code_a, code_sh, code_b, code_da and code_dy between set_data and this form, reading
' them on load and writing them back with DateSalentekhabi on closing, and moves focus on Enter
' from TDeh through t1 and c1 to t2.
Imports Miritor.modPublic

Partial Public Class G_Frm_M_ListBimeBazneshashtegi
   Inherits System.Windows.Forms.Form

   Friend WithEvents TextboxX_fensaroAll3 As fensaro.TextboxX_fensaroAll

   Private Sub G_Frm_M_ListBime1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      set_data.code_a = code_a
      set_data.code_sh = code_sh
      set_data.code_b = code_b
      set_data.code_da = code_da
      set_data.code_dy = code_dy
      ' DateSalentekhabi reaches set_data here, after the five codes have been copied back.
      set_data.setSalmali(DateSalentekhabi)
   End Sub

   Private Sub G_Frm_M_ListBime1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      code_a = set_data.code_a
      code_sh = set_data.code_sh
      code_b = set_data.code_b
      code_da = set_data.code_da
      code_dy = set_data.code_dy
      TDeh.Clear()
      ' TDeh starts from the main payroll form's toolbar text, so both show the same value when
      ' the list opens.
      TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
   End Sub

   Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
      If e.KeyCode = Keys.Enter Then
         t1.Focus()
      End If
      If e.KeyCode = Keys.F1 Then
         ' The dialog is modal, so this handler returns only after Form_Tarif_Deh_a closes.
         Form_Tarif_Deh_a.ShowDialog()
      End If
   End Sub

   Private Sub G_Frm_M_ListBime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
      t2.Clear()
      ' t1 gets the first four characters of the converted remote date and t2 the whole string.
      t1.Text = Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
      t2.Text = tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
      ' Characters 6 and 7 form a one-based number made zero-based: "05" selects item 4, and
      ' non-numeric text gives Val 0 and index -1.
      c1.SelectedIndex = CInt(Val(Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1)
      ' Any error from clearing ListBazneshastagi, such as a missing table, is ignored.
      Try
         DataSetBime.Tables("ListBazneshastagi").Clear()
      Catch ex As Exception

      End Try
      CheckBox2.Checked = False
      CheckBox1.Checked = False
      t1.Focus()
   End Sub

   Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
      If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
         c1.Focus()
      End If
   End Sub

   Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
      If e.KeyCode = Keys.Enter Then
         t2.Focus()
      End If
   End Sub

End Class
