' Handles data entry for one record of the Gharadad_sorat table: the form moves keyboard focus
' along text boxes 101 to 116, keeps boxes 112 to 115 grouped with thousands separators, and sabt1
' writes the entered values. sabt1 first rejects a row that is already marked sabt, then requires
' an amount in TextboxX103 and asks for confirmation. It then inserts or updates the row and calls
' ne1, and it ends by calling db_show1. Every query is limited to set_data.id_salmali and the five
' set_data code values, so those must be set before saving. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text
Imports Fensaro
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class Form_Tarife_Gharardad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the text on each change: commas are removed, Val reads the leading number and
    ''' Format groups it. For example, typing 7 after "123,456" gives "1234567", which becomes
    ''' "1,234,567". The pattern has no decimal places, so any fraction is rounded away. A zero or
    ''' empty value formats to an empty string, so the box clears. Val stops at the first
    ''' non-numeric character, so "12a3" becomes "12".
    ''' </summary>
    Private Sub TextboxX112_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextboxX112.TextChanged
        TextboxX112.Text = Format(Val(Replace(TextboxX112.Text, ",", "")), "###,###,###,###,###,###")
        ' Setting Text moves the caret, so it is put back at the end for the next typed digit.
        TextboxX112.SelectionStart = Len(TextboxX112.Text)
    End Sub

    ''' <summary>
    ''' Uses the same grouping as TextboxX112. The Replace only undoes the grouping if Format's
    ''' separator is a comma, as it is under the current culture's default grouping.
    ''' </summary>
    Private Sub TextboxX113_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextboxX113.TextChanged
        TextboxX113.Text = Format(Val(Replace(TextboxX113.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX113.SelectionStart = Len(TextboxX113.Text)
    End Sub

    ''' <summary>
    ''' Uses the same handling as TextboxX112 and TextboxX113; sabt1 stores this box as kosorat.
    ''' </summary>
    Private Sub TextboxX114_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextboxX114.TextChanged
        TextboxX114.Text = Format(Val(Replace(TextboxX114.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX114.SelectionStart = Len(TextboxX114.Text)
    End Sub


    ''' <summary>
    ''' Uses the same handling as the other grouped boxes; sabt1 stores this box as mab_khales.
    ''' </summary>
    Private Sub TextboxX115_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextboxX115.TextChanged
        TextboxX115.Text = Format(Val(Replace(TextboxX115.Text, ",", "")), "###,###,###,###,###,###")
        TextboxX115.SelectionStart = Len(TextboxX115.Text)
    End Sub

    ''' <summary>
    ''' Starts the entry chain. In each KeyDown handler below, Return or Left moves focus to the
    ''' next numbered box and Up moves it back by one. TextboxX101 has no previous box, so it
    ''' handles only the forward keys.
    ''' </summary>
    Private Sub TextBoxX101_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX101.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX102.Focus()
        End If
    End Sub

    Private Sub TextBoxX102_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX102.KeyDown
        ' Moving back needs no valid date, so only the forward keys are checked below.
        If e.KeyCode = Keys.Up Then
            TextboxX101.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            ' Focus moves forward only when ShamsiToMiladi applied to the trimmed text yields a
            ' value that IsDate accepts. Otherwise the error is shown and focus stays in the date
            ' box.
            If Not IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(TextboxX102.Text))) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX102.Focus()
            Else
                TextboxX103.Focus()
            End If
        End If
    End Sub

    Private Sub TextBoxX103_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX103.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX102.Focus()
        End If
        ' Entering an amount here and moving on satisfies the only mandatory field that sabt1
        ' checks.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX104.Focus()
        End If
    End Sub

    Private Sub TextBoxX104_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX104.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX103.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX105.Focus()
        End If
    End Sub

    Private Sub TextBoxX105_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX105.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX104.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX106.Focus()
        End If
    End Sub

    Private Sub TextBoxX106_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX106.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX105.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX107.Focus()
        End If
    End Sub

    Private Sub TextBoxX107_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX107.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX106.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX108.Focus()
        End If
    End Sub

    Private Sub TextBoxX108_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX108.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX107.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX109.Focus()
        End If
    End Sub

    Private Sub TextBoxX109_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX109.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX108.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX110.Focus()
        End If
    End Sub

    Private Sub TextBoxX110_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX110.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX109.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX111.Focus()
        End If
    End Sub

    Private Sub TextBoxX111_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX111.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX110.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            ' Focus enters the first of the grouped boxes, whose TextChanged handlers reformat
            ' their values as the user types.
            TextboxX112.Focus()
        End If
    End Sub

    Private Sub TextBoxX112_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX112.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX111.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX113.Focus()
        End If
    End Sub

    Private Sub TextBoxX113_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX113.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX112.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX114.Focus()
        End If
    End Sub

    Private Sub TextBoxX114_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX114.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX113.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            TextboxX115.Focus()
        End If
    End Sub

    Private Sub TextBoxX115_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX115.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX114.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            ' TextboxX116 holds the free-text description, which sabt1 saves trimmed as sharh.
            TextboxX116.Focus()
        End If
    End Sub

    Private Sub TextBoxX116_KeyDown_1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextboxX116.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX115.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            ' Focus ends on the save button after the last box; Select only focuses the button and
            ' does not run the save.
            SaveToolStripButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Saves the current entry. The already-registered check and the empty-amount check exit
    ''' without writing anything. After a confirmed write that does not fail, ne1 runs. db_show1
    ''' runs on every path that does not exit early, including when the user answers No.
    ''' </summary>
    Private Sub sabt1()
        Dim dt1 As New DataTable
        ' Looks for a row with the same id and r (taken from TextBoxX19 and TextBoxX20) that
        ' already has sabt set. VB turns True into the text "True" in this string, which SQL
        ' Server converts to bit 1.
        dt1 = objDbfunctions.FunQry("SELECT r  FROM Gharadad_sorat where   id = '" & Val(TextBoxX19.Text) & "' and r = '" & Val(TextBoxX20.Text) & "' and sabt = '" & True & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "  صورت وضعیت فوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' TextboxX103 is the only value required here; the other amount boxes may be left
            ' empty.
            If Trim(TextboxX103.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا مبلغ صورت وضعیت را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX103.Focus()
                Exit Sub
            End If
            Dim dt2 As New DataTable
            Dim dt As New DataTable
            Dim shamaresanad As String
            shamaresanad = set_data.code_dy

            ' Answering No skips the write and ne1 but still reaches db_show1 below.
            If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                ' sabt_mode is set before any write and is not reset in this method, even when the
                ' write later fails and the method exits.
                sabt_mode = True
                Dim dt4 As DataTable
                dt4 = New DataTable
                ' Uses the same keys as the first check but without the sabt filter, and decides
                ' between insert and update. For example, a row with sabt set to 0 is not found by
                ' the first check but is found here, so the update path is taken.
                dt4 = objDbfunctions.FunQry(" select * from Gharadad_sorat where salmali=" & set_data.id_salmali.ToString & " and id =" & Val(TextBoxX19.Text) & " and r =" & Val(TextBoxX20.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dt4.Rows.Count < 1 Then
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = set_data.con
                    cmd.CommandText = "insert into Gharadad_sorat (salmali,Id,r,sanad,date_sanad,mab_sorat,tadil,zararzeyan,pishpardakht,alalhesab,maliat,mafasa,bimeh,hosneanjam,arzeshafzodeh,kosorat,hesabpardakhti,mab_khales,sharh,code_a,code_sh,code_b,code_da,code_dy,sabt)values(@salmali,@Id,@r,@sanad,@date_sanad,@mab_sorat,@tadil,@zararzeyan,@pishpardakht,@alalhesab,@maliat,@mafasa,@bimeh,@hosneanjam,@arzeshafzodeh,@kosorat,@hesabpardakhti,@mab_khales,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sabt)"
                    cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                    ' Id comes from id_g, while both lookups use TextBoxX19, so the two must hold
                    ' the same value for later lookups to find this row.
                    cmd.Parameters.AddWithValue("@Id", id_g)
                    cmd.Parameters.AddWithValue("@r", Trim(TextBoxX20.Text))
                    cmd.Parameters.AddWithValue("@sanad", Trim(TextboxX101.Text))
                    cmd.Parameters.AddWithValue("@date_sanad", Trim(TextboxX102.Text))
                    ' Commas are stripped before CDec; an empty box gives Nothing, which CDec
                    ' reads as 0. The boxes map to columns out of their numeric order (104
                    ' pishpardakht, 105 tadil, 107 hosneanjam, 113 alalhesab), and the update
                    ' below must keep the same mapping.
                    cmd.Parameters.AddWithValue("@mab_sorat", CDec(Replace(TextboxX103.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@tadil", CDec(Replace(TextboxX105.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@zararzeyan", CDec(Replace(TextboxX106.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@pishpardakht", CDec(Replace(TextboxX104.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@alalhesab", CDec(Replace(TextboxX113.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@maliat", CDec(Replace(TextboxX109.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@mafasa", CDec(Replace(TextboxX108.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@bimeh", CDec(Replace(TextboxX111.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@hosneanjam", CDec(Replace(TextboxX107.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@arzeshafzodeh", CDec(Replace(TextboxX110.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@kosorat", CDec(Replace(TextboxX114.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@hesabpardakhti", CDec(Replace(TextboxX112.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@mab_khales", CDec(Replace(TextboxX115.Text, ",", "")))
                    cmd.Parameters.AddWithValue("@sharh", Trim(TextboxX116.Text))
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' Parameter values are built before the Try, so only errors raised by
                    ' ExecuteNonQuery reach the catch below.
                    cmd.Parameters.AddWithValue("@sabt", True)
                    ' Insert errors are shown to the user, and ne1 and db_show1 are then skipped.
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                Else
                    ' This lookup keys on cod.Text rather than TextBoxX19 and has no r condition,
                    ' so it can match a different row from the one the update targets.
                    dt = objDbfunctions.FunQry("SELECT *  FROM Gharadad_sorat where  salmali=" & set_data.id_salmali.ToString & " and id =" & Val(cod.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    If (dt.Rows.Count > 0) Then
                        ' The first column of the first returned row must read as a positive
                        ' number; otherwise nothing is written, yet ne1 still runs afterwards.
                        If (Val(dt.Rows(0)(0).ToString) > 0) Then
                            Dim cmd As New SqlClient.SqlCommand
                            cmd.Connection = set_data.con
                            With cmd
                                ' The SET list rewrites the document number, date, amounts and
                                ' description. The key columns and sabt are not in it, so the row
                                ' keeps the sabt value it already had.
                                .CommandText = " update Gharadad_sorat set sanad=@sanad,date_sanad=@date_sanad,mab_sorat=@mab_sorat,tadil=@tadil,zararzeyan=@zararzeyan,pishpardakht=@pishpardakht,alalhesab=@alalhesab,maliat=@maliat,mafasa=@mafasa,bimeh=@bimeh,hosneanjam=@hosneanjam,arzeshafzodeh=@arzeshafzodeh,kosorat=@kosorat,hesabpardakhti=@hesabpardakhti,mab_khales=@mab_khales,sharh=@sharh where salmali=@w_salmali and id = @w_id and r =@w_r  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                                .CommandType = CommandType.Text
                                ' The WHERE values are passed through Val, so a blank TextBoxX19
                                ' or TextBoxX20 becomes 0 and matches only rows keyed 0.
                                .Parameters.AddWithValue("@w_salmali", Val(set_data.id_salmali.ToString))
                                .Parameters.AddWithValue("@w_id", Val(TextBoxX19.Text))
                                .Parameters.AddWithValue("@w_r", Val(TextBoxX20.Text))
                                .Parameters.AddWithValue("@code_a", set_data.code_a)
                                .Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                .Parameters.AddWithValue("@code_b", set_data.code_b)
                                .Parameters.AddWithValue("@code_da", set_data.code_da)
                                .Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                .Parameters.AddWithValue("@sanad", Trim(TextboxX101.Text))
                                .Parameters.AddWithValue("@date_sanad", Trim(TextboxX102.Text))
                                .Parameters.AddWithValue("@mab_sorat", CDec(Replace(TextboxX103.Text, ",", "")))
                                .Parameters.AddWithValue("@tadil", CDec(Replace(TextboxX105.Text, ",", "")))
                                .Parameters.AddWithValue("@zararzeyan", CDec(Replace(TextboxX106.Text, ",", "")))
                                .Parameters.AddWithValue("@pishpardakht", CDec(Replace(TextboxX104.Text, ",", "")))
                                .Parameters.AddWithValue("@alalhesab", CDec(Replace(TextboxX113.Text, ",", "")))
                                .Parameters.AddWithValue("@maliat", CDec(Replace(TextboxX109.Text, ",", "")))
                                .Parameters.AddWithValue("@mafasa", CDec(Replace(TextboxX108.Text, ",", "")))
                                .Parameters.AddWithValue("@bimeh", CDec(Replace(TextboxX111.Text, ",", "")))
                                .Parameters.AddWithValue("@hosneanjam", CDec(Replace(TextboxX107.Text, ",", "")))
                                .Parameters.AddWithValue("@arzeshafzodeh", CDec(Replace(TextboxX110.Text, ",", "")))
                                .Parameters.AddWithValue("@kosorat", CDec(Replace(TextboxX114.Text, ",", "")))
                                .Parameters.AddWithValue("@hesabpardakhti", CDec(Replace(TextboxX112.Text, ",", "")))
                                .Parameters.AddWithValue("@mab_khales", CDec(Replace(TextboxX115.Text, ",", "")))
                                .Parameters.AddWithValue("@sharh", Trim(TextboxX116.Text))
                                .Parameters.AddWithValue("@sabt", True)
                                ' Update errors are handled in the same way as insert errors.
                                Try
                                    cmd.ExecuteNonQuery()
                                Catch ex As Exception
                                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    Exit Sub
                                End Try
                            End With
                        End If
                    End If
                End If
                ' ne1 runs only after a confirmed save attempt that did not fail, whether it was
                ' an insert or an update.
                ne1()
            End If
            ' Refreshes the display after a write or after the user declines the confirmation. The
            ' early exits (already registered, empty amount, write error) skip this call.
            db_show1()
        End If
    End Sub


End Class
