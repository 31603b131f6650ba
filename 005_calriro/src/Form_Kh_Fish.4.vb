' Handles keyboard movement between the slip form's entry fields, and loads or prepares a slip
' whenever the slip number in TId changes. Up moves focus to the previous field, and Enter or Down
' moves it to the next, ending on the save button. F1 in the revenue field creates the slip row,
' records it in FrmFlag and opens the revenue account picker. Creating the row sets N and writes
' the new number to TId, so TId_TextChanged reloads the row and, seeing N, leaves it editable
' instead of read-only. Every query carries id_salmali and the five code_ fields shared with the
' rest of the form.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Fish
    Inherits System.Windows.Forms.Form

    Private Sub TIdDaramad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TIdDaramad.KeyDown
        If e.KeyCode = Keys.Up Then
            TIdBank.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TvarizKonande.Focus()
        End If
        ' A row is created only when New and Save are both enabled, that is, while the form is in
        ' entry mode. The picker below opens on every other F1, unless the closed-accounts check
        ' exits first.
        If e.KeyCode = Keys.F1 Then
            If NewToolStripButton.Enabled And SaveToolStripButton.Enabled Then
                Dim dt As New DataTable
                ' Any sanad row of kind 1 or 2 for this year and these codes blocks both the
                ' insert and the picker.
                dt = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' N is set before TId is written, so the TextChanged reload below treats the slip
                ' as just created.
                N = True

                ' The number comes from max_code() unless the user typed one, which Val reads
                ' leniently, so "12a" gives 12.
                Dim id As Integer = max_code()
                If TId.Text.Trim <> "" Then
                    id = Val(TId.Text)
                End If
                ' The two inserts differ only in the vosol column: 1 when ChVosol is checked, else
                ' 0. The amount has its commas and Arabic commas stripped before Val, so
                ' "1,250,000" is stored as 1250000. IdSanad starts as 0, text fields have their
                ' single quotes doubled, and the payer and description are trimmed and sent as N''
                ' Unicode literals.
                If ChVosol.Checked Then
                    objDbfunctions.FunQry(" insert into Fish (salmali, Id, Date, MablageFish, ShomareFish, DateFish, code_gb, " &
                                                       "code_kb, code_mb, code_tb, code_t2b, VarizKOnan, Sharh, IdSanad, code_a, code_sh, " &
                                                       "code_b, code_da, code_dy,vosol)" &
                                                       "values ('" & id_salmali & "', '" & id & "', '" & Tdate.Text.Replace("'", "''") & "', '" & Val(TMab.Text.Replace(",", "").Replace("،", "")) & "', '" & TShFish.Text.Replace("'", "''") & "', '" & TDateFish.Text.Replace("'", "''") & "', '" & code_gb & "', '" & code_kb & "', '" & code_mb & "', '" & code_tb & "', '" & code_t2b & "', N'" & TvarizKonande.Text.Trim.Replace("'", "''") & "', N'" & Tsharh.Text.Trim.Replace("'", "''") & "', '0', '" & code_a & "', '" & code_sh & "', '" & code_b & "', '" & code_da & "', '" & code_dy & "', " & 1 & ") ", ClsFunction.DataType.DataTable)
                Else
                    objDbfunctions.FunQry(" insert into Fish (salmali, Id, Date, MablageFish, ShomareFish, DateFish, code_gb, " &
                                                       "code_kb, code_mb, code_tb, code_t2b, VarizKOnan, Sharh, IdSanad, code_a, code_sh, " &
                                                       "code_b, code_da, code_dy,vosol)" &
                                                       "values ('" & id_salmali & "', '" & id & "', '" & Tdate.Text.Replace("'", "''") & "', '" & Val(TMab.Text.Replace(",", "").Replace("،", "")) & "', '" & TShFish.Text.Replace("'", "''") & "', '" & TDateFish.Text.Replace("'", "''") & "', '" & code_gb & "', '" & code_kb & "', '" & code_mb & "', '" & code_tb & "', '" & code_t2b & "', N'" & TvarizKonande.Text.Trim.Replace("'", "''") & "', N'" & Tsharh.Text.Trim.Replace("'", "''") & "', '0', '" & code_a & "', '" & code_sh & "', '" & code_b & "', '" & code_da & "', '" & code_dy & "', " & 0 & ") ", ClsFunction.DataType.DataTable)

                End If
                ' Assigning TId raises TId_TextChanged, which reloads the inserted row from
                ' FishShow and, because N is true, disables New and TId and enables Delete.
                TId.Text = id
                ' Logs the user code, this form's name and the slip number in the system
                ' database's FrmFlag. This is skipped when the number is 0 or less.
                If Val(TId.Text) > 0 Then
                    objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)" &
                    "values('" & code & "','" & Name.Trim & "','" & TId.Text.Trim & "','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)
                End If
            End If
            ' Opens the revenue account picker modally.
            Form_entakhab_hasab_daramadFish.ShowDialog()
        End If
    End Sub

    Private Sub TvarizKonande_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TvarizKonande.KeyDown
        If e.KeyCode = Keys.Up Then
            TIdDaramad.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' A blank or whitespace-only payer keeps focus here, so the user cannot move on to the
            ' description.
            If TvarizKonande.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا واریز کننده را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TvarizKonande.Focus()
                Exit Sub
            Else
                Tsharh.Focus()
            End If

        End If
        ' F1 opens the account picker only while saving is possible.
        If SaveToolStripButton.Enabled And e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_asli_vabaste.ShowDialog()
        End If
    End Sub

    Private Sub Tsharh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tsharh.KeyDown
        If e.KeyCode = Keys.Up Then
            TvarizKonande.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TColeMeli.Focus()
        End If
    End Sub

    Private Sub TColeMel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TColeMeli.KeyDown
        If e.KeyCode = Keys.Up Then
            Tsharh.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TTel.Focus()
        End If
    End Sub

    Private Sub TTel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TTel.KeyDown
        If e.KeyCode = Keys.Up Then
            TColeMeli.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The navigator strip is made the active control first, so focus leaves the form
            ' fields before the save button on the strip is selected.
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()

        End If
    End Sub

    ' The slip number last loaded. Mono raises a ToolStripTextBox's TextChanged twice, first with the
    ' text it had: loading that again would clear the slip (the amount and its last accepted value,
    ' TMab.Tag, whose change then removes the slip's revenue shares).
    Private TIdShown As String

    Private Sub TId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TId.TextChanged
        ' Under Option Compare Text this comparison ignores case.
        If TId.Text = TIdShown Then Exit Sub
        TIdShown = TId.Text
        Dim dt As New DataTable


        ' Val makes empty or non-numeric text look up Id 0. Column a is a constant false bit
        ' prepended to the view's columns.
        dt = objDbfunctions.FunQry(" select  CAST(0 AS bit) AS a,FishShow.* from FishShow" _
                                   & " where  Id='" & Val(TId.Text) & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)


        If dt.Rows.Count > 0 Then
            ' The bank account codes are kept in form fields so a later save can write them back
            ' without looking them up again.
            code_gb = Val(dt.Rows(0)("code_gb").ToString)
            code_kb = Val(dt.Rows(0)("code_kb").ToString)
            code_mb = Val(dt.Rows(0)("code_mb").ToString)
            code_tb = Val(dt.Rows(0)("code_tb").ToString)
            code_t2b = Val(dt.Rows(0)("code_t2b").ToString)
            ' The Tag is set before the Text, so it already holds the loaded amount when TMab's
            ' text changes.
            TMab.Tag = Val(dt.Rows(0)("MablageFish").ToString)
            ChVosol.Checked = Convert.ToBoolean(dt.Rows(0)("vosol"))
            Tdate.Text = Trim(dt.Rows(0)("Date").ToString)
            TSanad.Text = Val(dt.Rows(0)("IdSanad").ToString)
            TMab.Text = Val(dt.Rows(0)("MablageFish").ToString)
            Tsharh.Text = Trim(dt.Rows(0)("Sharh").ToString)
            TDateFish.Text = Trim(dt.Rows(0)("DateFish").ToString)
            TIdBank.Text = Trim(dt.Rows(0)("code_hb").ToString)
            TNameBank.Text = Trim(dt.Rows(0)("name_hb").ToString)
            TIdDaramad.Text = Trim(dt.Rows(0)("code_hd").ToString)
            TNameDaramad.Text = Trim(dt.Rows(0)("name_hd").ToString)
            TvarizKonande.Text = Trim(dt.Rows(0)("VarizKOnan").ToString)
            TShFish.Text = Trim(dt.Rows(0)("ShomareFish").ToString)
            TColeMeli.Text = Trim(dt.Rows(0)("CodeMeli").ToString)
            TTel.Text = Trim(dt.Rows(0)("Tel").ToString)

            ' N true means the slip was just inserted by F1: fields stay editable, Delete is
            ' allowed, and New and Print are off. Otherwise an existing slip is shown read-only,
            ' with Edit and Print available.
            If N Then
                NewToolStripButton.Enabled = False
                TId.Enabled = False

                DeleteBtn.Enabled = True
                PrintToolStripButton.Enabled = False
            Else
                SaveToolStripButton.Enabled = False
                PrintToolStripButton.Enabled = True
                EditeBtn.Enabled = True
                DeleteBtn.Enabled = False
                NewToolStripButton.Enabled = True
                TId.Enabled = True
                Tdate.Enabled = False
                TSanad.Enabled = False
                TMab.Enabled = False
                ChVosol.Enabled = False
                Tsharh.Enabled = False
                TDateFish.Enabled = False
                TIdBank.Enabled = False
                TNameBank.Enabled = False
                TNameDaramad.Enabled = False
                TvarizKonande.Enabled = False
                TShFish.Enabled = False
                TColeMeli.Enabled = False
                TTel.Enabled = False
            End If

        Else
            ' No row for this number: the form resets to a blank slip, clearing both the bank (b)
            ' and revenue (d) account codes and the zeroed amount Tag.
            TMab.Tag = 0
            code_gb = 0
            code_kb = 0
            code_mb = 0
            code_tb = 0
            code_t2b = 0
            TColeMeli.Clear()
            TTel.Clear()
            code_gd = 0
            code_kd = 0
            code_md = 0
            code_td = 0
            code_t2d = 0


            ChVosol.Checked = False
            ' A new slip's date defaults to date_roze.
            Tdate.Text = date_roze
            TSanad.Clear()
            TMab.Clear()
            Tsharh.Clear()
            TDateFish.Clear()
            TIdBank.Clear()
            TNameBank.Clear()
            TIdDaramad.Clear()
            TNameDaramad.Clear()
            TvarizKonande.Clear()
            TShFish.Clear()

            TColeMeli.Enabled = True
            TTel.Enabled = True

            ' With New and Save both enabled, F1 in TIdDaramad can create a slip under this
            ' number.
            SaveToolStripButton.Enabled = True
            PrintToolStripButton.Enabled = False
            EditeBtn.Enabled = False
            DeleteBtn.Enabled = False
            NewToolStripButton.Enabled = True
            TId.Enabled = True
            Tdate.Enabled = True
            TSanad.Enabled = True
            TMab.Enabled = True
            ChVosol.Enabled = True
            Tsharh.Enabled = True
            TDateFish.Enabled = True
            TIdBank.Enabled = True
            TNameBank.Enabled = False
            TNameDaramad.Enabled = False
            TvarizKonande.Enabled = True
            TShFish.Enabled = True
        End If
    End Sub

End Class
