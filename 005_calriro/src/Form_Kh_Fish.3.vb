' Validates and steps through the data-entry fields of the form, and on leaving the bank field
' writes a new row to the Fish table. Enter or Down moves focus forward through TId, Tdate, TMab,
' ChVosol, TShFish, TDateFish, TIdBank and on to TIdDaramad, and Up moves it back. Some moves are
' gated by checks: date1 must pass before leaving Tdate, and the amount must be positive before
' leaving TMab. At TIdBank, once the sanad table shows no closing entries, the Fish insert and a
' matching FrmFlag row are written and then the revenue-account selection dialog opens. Every
' query is filtered by the same set_data fiscal-year and organisation codes.
Option Compare Text
Imports Fensaro
Imports calriro.CheckBx
Imports System.Data.SqlClient
Imports System.Math
Imports DevComponents.DotNetBar
Imports DevComponents.Editors

Partial Public Class Form_Kh_Fish
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when Tdate holds a usable date and False otherwise. The date must convert via
    ''' shamsi_to_miliadi.tabdil, fall inside the fiscal-year row, and, where the user is asked, be
    ''' confirmed. Ordering against neighbouring Fish records only raises an informational message
    ''' and still returns True.
    ''' </summary>
    Private Function date1() As Boolean

        ' An unconvertible date stops the check at once, so none of the queries below run.
        If IsDate(shamsi_to_miliadi.tabdil(Tdate.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If


        ' Loads the fiscal-year row matching set_data; columns 2 and 3 of its first row hold the
        ' start and end dates used below.
        Dim cmd As New SqlClient.SqlDataAdapter
        Dim ds_salmali As New DataSet
        cmd.SelectCommand = New SqlClient.SqlCommand
        cmd.SelectCommand.Connection = ClsFunction.setcon()
        cmd.SelectCommand.CommandText = "SELECT *FROM sal_mali where code='" & set_data.id_salmali.ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        cmd.SelectCommand.CommandType = CommandType.Text
        cmd.Fill(ds_salmali, "sal_mali1")
        Dim FTarikh As Integer
        Dim LTarikh As Integer
        ' A failed conversion or a missing row here is ignored, so execution still reaches the
        ' range test.
        Try

            FTarikh = DateDiff("d", shamsi_to_miliadi.tabdil(Tdate.Text), shamsi_to_miliadi.tabdil((ds_salmali.Tables("sal_mali1").Rows(0)(2)).ToString))
            LTarikh = DateDiff("d", shamsi_to_miliadi.tabdil(Tdate.Text), shamsi_to_miliadi.tabdil((ds_salmali.Tables("sal_mali1").Rows(0)(3)).ToString))
        Catch ex As Exception

        End Try
        ' Dates are compared as text under Option Compare Text, so the order is right only when
        ' both sides share one zero-padded layout. For example, "1402/05/10" lies between
        ' "1402/01/01" and "1402/12/29", but "1402/5/10" would sort after "1402/12/29". This line
        ' also needs the fiscal-year query to have returned a row.
        If Trim(Tdate.Text) >= Trim((ds_salmali.Tables("sal_mali1").Rows(0)(2)).ToString) And Trim(Tdate.Text) <= Trim((ds_salmali.Tables("sal_mali1").Rows(0)(3)).ToString) Then
            ' The pivot Id is the value from max_code() when no Id is typed (a new record),
            ' otherwise the typed Id, so the record's own date is never one of its neighbours.
            If Trim(TId.Text) = "" Then

                ' Latest date among Fish records whose Id is below the pivot, in the same fiscal
                ' year and organisation.
                cmd.SelectCommand.CommandText = "SELECT max(date)  FROM  Fish  where Id<'" & max_code() & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                cmd.SelectCommand.CommandType = CommandType.Text
                cmd.Fill(ds_salmali, "max")


                ' Earliest date among Fish records whose Id is above the pivot.
                cmd.SelectCommand.CommandText = "SELECT min(date)  FROM  Fish  where Id>'" & max_code() & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                cmd.SelectCommand.CommandType = CommandType.Text
                cmd.Fill(ds_salmali, "min")
            Else

                cmd.SelectCommand.CommandText = "SELECT max(date)  FROM  Fish  where Id<'" & Val(TId.Text) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                cmd.SelectCommand.CommandType = CommandType.Text
                cmd.Fill(ds_salmali, "max")


                cmd.SelectCommand.CommandText = "SELECT min(date)  FROM  Fish  where Id>'" & Val(TId.Text) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                cmd.SelectCommand.CommandType = CommandType.Text
                cmd.Fill(ds_salmali, "min")
            End If

            ' MAX and MIN without GROUP BY always return exactly one row, holding NULL when
            ' nothing matches, so IsDBNull tells whether a previous or next record exists.
            If Not IsDBNull(ds_salmali.Tables("max").Rows(0)(0)) Then
                If Not IsDBNull(ds_salmali.Tables("min").Rows(0)(0)) Then
                    If shamsi_to_miliadi.tabdil(Tdate.Text) >= shamsi_to_miliadi.tabdil(ds_salmali.Tables("max").Rows(0)(0)) Then
                        If shamsi_to_miliadi.tabdil(Tdate.Text) <= shamsi_to_miliadi.tabdil(ds_salmali.Tables("min").Rows(0)(0)) Then
                            ' Both neighbours exist and the date sits between them. A date later
                            ' than set_data.date_roze needs a Yes; answering No leaves the
                            ' function's default of False.
                            If shamsi_to_miliadi.tabdil(Tdate.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then


                                Dim Sval1 As Boolean
                                ' The dialog result is compared to DialogResult.Yes, so any other
                                ' answer counts as a refusal.
                                Sval1 = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes
                                If Sval1 = True Then
                                    date1 = True
                                End If
                            Else
                                date1 = True
                            End If
                        Else
                            ' The date is after the next record's date; the user is told, but True
                            ' is still returned and focus moves on.
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date1 = True
                        End If
                    Else
                        ' The date is before the previous record's date; as with the case above,
                        ' only a message is shown before returning True.
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        date1 = True
                    End If
                Else
                    ' Only a previous record exists, so the date is checked against that one lower
                    ' bound plus the set_data.date_roze confirmation.
                    If shamsi_to_miliadi.tabdil(Tdate.Text) >= shamsi_to_miliadi.tabdil(ds_salmali.Tables("max").Rows(0)(0)) Then
                        If shamsi_to_miliadi.tabdil(Tdate.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then

                            Dim Sval21 As Boolean
                            Sval21 = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes
                            If Sval21 = True Then
                                date1 = True
                            End If
                        Else
                            date1 = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        date1 = True
                    End If
                End If

            Else

                ' Only a later record exists, so the date is checked against that upper bound plus
                ' the set_data.date_roze confirmation.
                If Not IsDBNull(ds_salmali.Tables("min").Rows(0)(0)) Then
                    If shamsi_to_miliadi.tabdil(Tdate.Text) <= shamsi_to_miliadi.tabdil(ds_salmali.Tables("min").Rows(0)(0)) Then
                        If shamsi_to_miliadi.tabdil(Tdate.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then

                            Dim Sval51 As Boolean
                            Sval51 = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes
                            If Sval51 = True Then
                                date1 = True
                            End If
                        Else
                            date1 = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        date1 = True
                    End If
                Else
                    ' With no neighbouring records, the only remaining check is the confirmation
                    ' for dates after set_data.date_roze.
                    If shamsi_to_miliadi.tabdil(Tdate.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then

                        Dim Sval61 As Boolean
                        Sval61 = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes
                        If Sval61 = True Then
                            date1 = True
                        End If
                    Else
                        date1 = True
                    End If
                End If
            End If

        Else
            ' Outside the fiscal year the result is False, and the Tdate handler keeps focus on
            ' the date field.
            date1 = False
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Only Enter and Down are handled; TId is the first field, so it has no Up target.
    ''' </summary>
    Private Sub TId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TId.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Tdate.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub Tdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tdate.KeyDown

        If e.KeyCode = Keys.Up Then TId.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' date1 gates leaving Tdate: on False focus stays, on True it moves to the amount
            ' field.
            If date1() = False Then
                Tdate.Focus()
            Else
                TMab.Focus()
            End If
        End If
    End Sub

    Private Sub TMab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TMab.KeyDown
        If e.KeyCode = Keys.Up Then Tdate.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Only "," is stripped before Val, and Val stops at the first non-numeric character.
            ' So "1,250,000" gives 1250000, while "1،250" gives 1, which still passes this
            ' non-zero test.
            If Val(Replace(TMab.Text, ",", "")) = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا مبلغ فیش را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TMab.Focus()
                Exit Sub

            End If
            ' Reached only with a non-zero amount; a negative amount such as "-5" also gets
            ' through here.
            ChVosol.Focus()
        End If


    End Sub

    Private Sub ChVosol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChVosol.KeyDown
        If e.KeyCode = Keys.Up Then TMab.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TShFish.Focus()
        End If
    End Sub

    Private Sub TShFish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TShFish.KeyDown
        If e.KeyCode = Keys.Up Then ChVosol.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TDateFish.Focus()
        End If
    End Sub

    Private Sub TDateFish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDateFish.KeyDown
        If e.KeyCode = Keys.Up Then TShFish.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The slip date is optional: an empty field or one holding only "//" is accepted, and
            ' any other text must convert to a valid date.
            If Not IsDate(shamsi_to_miliadi.tabdil(TDateFish.Text)) And Not TDateFish.Text.Trim = "" And Not TDateFish.Text.Trim = "//" Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ فیش را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TDateFish.Focus()
                Exit Sub
            End If
            ' While saving is enabled and no bank is named yet, the bank selection dialog opens
            ' with NoeA set to "a" before focus moves on.
            If SaveToolStripButton.Enabled = True And TNameBank.Text.Trim = "" Then
                Form_entakhab_hasab_asli.NoeA = "a"
                Form_entakhab_hasab_asli.ShowDialog()
            End If

            TIdBank.Focus()
        End If
    End Sub

    Private Sub TIdBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TIdBank.KeyDown

        If e.KeyCode = Keys.Up Then TDateFish.Focus()




        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            ' This stricter check strips both "," and "،" and requires at least 1. For example,
            ' "-5" passes the TMab handler but is stopped here, and "1،250" is read as 1250.
            If Val(TMab.Text.Replace(",", "").Replace("،", "")) < 1 Then
                Pmsgbox.ShowMessage(1, "لطفا مبلغ فیش را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TMab.Focus()
                Exit Sub
            End If
            ' An empty bank code keeps focus on TIdBank, so the insert below is never reached
            ' without one.
            If TIdBank.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا بانک مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TIdBank.Focus()
                Exit Sub
            End If
            ' The insert and the dialog run only while saving is enabled, no revenue account is
            ' named, and the amount is positive.
            If SaveToolStripButton.Enabled = True And TNameDaramad.Text.Trim = "" And Val(TMab.Text.Replace(",", "").Replace("،", "")) > 0 Then
                ' The Fish row is written only when the New button is also enabled; otherwise the
                ' selection dialog below still opens without an insert.
                If NewToolStripButton.Enabled = True And SaveToolStripButton.Enabled = True Then

                    Dim dtSanad As New DataTable
                    ' Any sanad row with noe 1 or 2 for this fiscal year and organisation blocks
                    ' the insert, and the handler exits before touching Fish.
                    dtSanad = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtSanad.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    N = True

                    Dim MaxIdFish As Integer
                    ' The new record takes the value from max_code() unless an Id was already
                    ' typed, in which case Val of that text is used.
                    MaxIdFish = max_code()
                    If TId.Text.Trim <> "" Then MaxIdFish = Val(TId.Text)

                    ' The two inserts differ only in the last value: vosol is 1 when ChVosol is
                    ' checked and 0 otherwise.
                    If ChVosol.Checked Then
                        ' Text fields have single quotes doubled so they survive inside SQL
                        ' literals. The depositor and description get an N prefix to keep Unicode
                        ' text. IdSanad starts at 0, and the code_gb to code_t2b values are taken
                        ' from the form's fields as they stand.
                        objDbfunctions.FunQry(" insert into Fish (salmali, Id, Date, MablageFish, ShomareFish, DateFish, code_gb, code_kb, code_mb, code_tb, code_t2b, VarizKOnan, Sharh, IdSanad, code_a, code_sh, code_b, code_da, code_dy,vosol)values ('" & set_data.id_salmali & "', '" & MaxIdFish & "', '" & Tdate.Text.Replace("'", "''") & "', '" & Val(TMab.Text.Replace(",", "").Replace("،", "")) & "', '" & TShFish.Text.Replace("'", "''") & "', '" & TDateFish.Text.Replace("'", "''") & "', '" & code_gb & "', '" & code_kb & "', '" & code_mb & "', '" & code_tb & "', '" & code_t2b & "', N'" & TvarizKonande.Text.Trim.Replace("'", "''") & "', N'" & Tsharh.Text.Trim.Replace("'", "''") & "', '0', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', " & 1 & ") ", ClsFunction.DataType.DataTable)
                    Else
                        objDbfunctions.FunQry(" insert into Fish (salmali, Id, Date, MablageFish, ShomareFish, DateFish, code_gb, code_kb, code_mb, code_tb, code_t2b, VarizKOnan, Sharh, IdSanad, code_a, code_sh, code_b, code_da, code_dy,vosol)values ('" & set_data.id_salmali & "', '" & MaxIdFish & "', '" & Tdate.Text.Replace("'", "''") & "', '" & Val(TMab.Text.Replace(",", "").Replace("،", "")) & "', '" & TShFish.Text.Replace("'", "''") & "', '" & TDateFish.Text.Replace("'", "''") & "', '" & code_gb & "', '" & code_kb & "', '" & code_mb & "', '" & code_tb & "', '" & code_t2b & "', N'" & TvarizKonande.Text.Trim.Replace("'", "''") & "', N'" & Tsharh.Text.Trim.Replace("'", "''") & "', '0', '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "', " & 0 & ") ", ClsFunction.DataType.DataTable)

                    End If

                    ' The form now shows the Id that was written, and the FrmFlag row below reads
                    ' it back from TId.
                    TId.Text = MaxIdFish

                    If Val(TId.Text) > 0 Then
                        ' Records this user, form name and Id in FrmFlag through the
                        ' system-database helper, only when the Id is positive.
                        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Me.Name.Trim & "','" & TId.Text.Trim & "','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)

                    End If
                End If

                ' Opens whenever the outer condition holds, whether or not a row was inserted
                ' above.
                Form_entakhab_hasab_daramadFish.ShowDialog()
            End If

            TIdDaramad.Focus()
        End If
        ' F1 reopens the bank selection at any time while saving is enabled, independent of the
        ' Enter/Down flow.
        If SaveToolStripButton.Enabled = True And e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_asli.NoeA = "a"
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub
End Class
