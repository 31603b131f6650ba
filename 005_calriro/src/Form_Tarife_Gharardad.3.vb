' Saves and reverts the record edited on tab TabItem2 in the Gharadad table, and the toolbar
' buttons pick between this path and sabt1 or b_sabt1 for TabItem4 by the selected tab. sabt()
' validates the form and refuses an id already flagged sabt or a shomareh_G used by another
' flagged row. After a confirmation it inserts a new row or updates the existing one with sabt set
' True. b_sabt() does the reverse: unless sanad holds rows with noe 1 or 2, it sets sabt back to
' False and re-enables the input boxes so the record can be edited and saved again. Every query
' here filters on set_data.id_salmali and the five set_data code_ values, so rows from other
' scopes are never read or changed.
Option Compare Text

Imports System.Data.OleDb
Imports ClassDataTable
Imports System.Data.SqlClient
Imports Fensaro
Imports System.Runtime.InteropServices
Imports System.Globalization.CultureInfo
Imports calriro.fensaroTexbox
Imports DevComponents.DotNetBar

Partial Public Class Form_Tarife_Gharardad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the checks in order, asks for confirmation, writes one row, then calls ne() and
    ''' db_show(). Any failed check or database error exits early, so neither ne() nor db_show()
    ''' runs on those paths.
    ''' </summary>
    Private Sub sabt()

        Dim dt = New DataTable
        ' Val(cod.Text) keeps only the leading number, so "12abc" looks up id 12 and an empty box
        ' looks up id 0. Concatenating True puts the literal text 'True' into the SQL, which SQL
        ' Server converts to bit 1 when comparing with sabt.
        dt = objDbfunctions.FunQry("SELECT id  FROM Gharadad where   id = '" & Val(cod.Text) & "' and sabt = '" & True & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        ' A row for this id that is already flagged sabt blocks saving. b_sabt() must clear the
        ' flag before the record can be saved again.
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "  قرارداد فوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Only the number and the TIdPamankar value are required. The remaining text boxes may be
        ' empty and are stored as they are.
        If Trim(TextboxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره قرارداد را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If
        If Trim(TIdPamankar.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا پیمانکار مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            Exit Sub
        End If
        Dim dt_shgh As New DataTable
        ' Doubling apostrophes keeps the literal matching the stored text, so O'Neil is sent as
        ' 'O''Neil'. The id <> condition leaves out the current record, so re-saving its own
        ' number passes. Only rows with sabt True count, so an unflagged row with the same number
        ' does not block.
        dt_shgh = objDbfunctions.FunQry("SELECT shomareh_G  FROM Gharadad where shomareh_G='" & Replace(Trim(TextboxX1.Text), "'", "''") & "' and   id <>'" & Val(cod.Text) & "' and sabt = '" & True & "' and  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt_shgh.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "این شماره قرارداد قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt_end As New DataTable
        dt_end = objDbfunctions.FunQry("select code from sal_mali where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        Dim dtpay As DataTable = New DataTable
        Dim id_pay As String = set_data.code_dy
        ' Answering No skips the write and ne(), but db_show() below still runs because it sits
        ' outside this If.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then

            ' sabt_mode is set as soon as the user confirms, before the write. It stays True even
            ' if the insert or update then fails and the method exits.
            sabt_mode = True

            Dim dt3 As New DataTable
            ' This lookup ignores sabt. A row that b_sabt() has reverted still takes the update
            ' path, and an insert happens only when no row with this id exists in the scope.
            dt3 = objDbfunctions.FunQry(" select * from Gharadad where salmali=" & set_data.id_salmali.ToString & " and id =" & Val(cod.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dt3.Rows.Count < 1 Then
                Dim cmd0 As New SqlClient.SqlCommand
                cmd0.Connection = set_data.con
                cmd0.CommandText = "insert into Gharadad (salmali,Id,shomareh_G,mozo_G,Name_P," & _
                "code_hP,Data_A,Data_sh,Data_P,mab_aval,mab_too,mab_N,Data_tahvileM,Data_tahvileD,takhir_M," & _
                "takhir_NM,Mtazmin_P,Mtazmin_T,Ttazmin_P,Ttazmin_T,karshenas," & _
                "code_a,code_sh,code_b,code_da,code_dy," & _
                "code_g,code_k,code_m,code_t,code_t2,code_groh,code_zirgroh," & _
                   "sabt,jari_pemankar)values(@salmali,@Id,@shomareh_G,@mozo_G,@Name_P," & _
                "@code_hP,@Data_A,@Data_sh,@Data_P,@mab_aval,@mab_too,@mab_N,@Data_tahvileM,@Data_tahvileD,@takhir_M," & _
                "@takhir_NM,@Mtazmin_P,@Mtazmin_T,@Ttazmin_P,@Ttazmin_T,@karshenas," & _
                 "@code_a,@code_sh,@code_b,@code_da,@code_dy," & _
                "@code_g,@code_k,@code_m,@code_t,@code_t2,@code_groh,@code_zirgroh," & _
                   "@sabt,@jari_pemankar)"
                cmd0.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                ' The new row's Id comes from max_code(), not from cod.Text. The stored id is
                ' whatever that call returns and may differ from the number shown in cod.
                cmd0.Parameters.AddWithValue("@Id", max_code())
                cmd0.Parameters.AddWithValue("@shomareh_G", Trim(TextboxX1.Text))
                cmd0.Parameters.AddWithValue("@mozo_G", Trim(TextboxX2.Text))
                cmd0.Parameters.AddWithValue("@Name_P", Trim(TNamePamankar.Text))
                cmd0.Parameters.AddWithValue("@code_hP", Trim(TIdPamankar.Text))
                cmd0.Parameters.AddWithValue("@Data_A", Trim(TextBoxX3.Text))
                cmd0.Parameters.AddWithValue("@Data_sh", Trim(TextboxX4.Text))
                cmd0.Parameters.AddWithValue("@Data_P", Trim(TextboxX5.Text))
                ' Thousands separators are removed before conversion, so "1,250,000" becomes
                ' 1250000. The TextChanged handlers keep each box a formatted number or empty (a
                ' zero shows empty), and an empty box gives Nothing here, which CDec reads as 0.
                cmd0.Parameters.AddWithValue("@mab_aval", CDec(Replace(TextboxX6.Text, ",", "")))
                cmd0.Parameters.AddWithValue("@mab_too", CDec(Replace(TextboxX7.Text, ",", "")))
                cmd0.Parameters.AddWithValue("@mab_N", CDec(Replace(TextboxX8.Text, ",", "")))
                cmd0.Parameters.AddWithValue("@Data_tahvileM", Trim(TextboxX9.Text))
                cmd0.Parameters.AddWithValue("@Data_tahvileD", Trim(TextboxX10.Text))
                cmd0.Parameters.AddWithValue("@takhir_M", Trim(TextboxX11.Text))
                cmd0.Parameters.AddWithValue("@takhir_NM", Trim(TextboxX12.Text))
                cmd0.Parameters.AddWithValue("@Mtazmin_P", CDec(Replace(TextboxX13.Text, ",", "")))
                cmd0.Parameters.AddWithValue("@Mtazmin_T", CDec(Replace(TextboxX14.Text, ",", "")))
                ' Unlike Mtazmin_P and Mtazmin_T, these two values go in as trimmed text with no
                ' comma removal or decimal conversion.
                cmd0.Parameters.AddWithValue("@Ttazmin_P", Trim(TextboxX15.Text))
                cmd0.Parameters.AddWithValue("@Ttazmin_T", Trim(TextboxX16.Text))
                cmd0.Parameters.AddWithValue("@karshenas", Trim(TextboxX17.Text))

                cmd0.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd0.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd0.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd0.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd0.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                ' code_g through code_zirgroh are form fields set elsewhere on the form. They are
                ' written exactly as they hold at save time.
                cmd0.Parameters.AddWithValue("@code_g", code_g)
                cmd0.Parameters.AddWithValue("@code_k", code_k)
                cmd0.Parameters.AddWithValue("@code_m", code_m)
                cmd0.Parameters.AddWithValue("@code_t", code_t)
                cmd0.Parameters.AddWithValue("@code_t2", code_t2)
                cmd0.Parameters.AddWithValue("@code_groh", code_groh)
                cmd0.Parameters.AddWithValue("@code_zirgroh", code_zirgroh)

                ' New rows are stored already flagged, so the first check in this method rejects a
                ' second save of the same id until it is reverted.
                cmd0.Parameters.AddWithValue("@sabt", True)
                cmd0.Parameters.AddWithValue("@jari_pemankar", Trim(TextboxX18.Text))

                ' Errors from the insert are shown and the save stops before ne() and
                ' db_show().
                Try
                    cmd0.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

            Else
                Dim dt1 As New DataTable
                ' Repeats the dt3 query so that the update decision rests on the first column of
                ' the row it returns.
                dt1 = objDbfunctions.FunQry("SELECT *  FROM Gharadad where  salmali=" & set_data.id_salmali.ToString & " and id =" & Val(cod.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If dt1.Rows.Count > 0 Then
                    ' With SELECT *, the first column follows the table's column order. If its
                    ' value is zero or not numeric, Val gives 0, no update runs, and ne() and
                    ' db_show() still run with nothing written.
                    If Val(dt1.Rows(0)(0).ToString) > 0 Then
                        Dim cmd3 As New SqlClient.SqlCommand
                        cmd3.Connection = set_data.con
                        ' The SET list leaves out salmali, Id and code_a through code_dy, so an
                        ' update never moves a row to another scope or id. The WHERE clause
                        ' inlines Val of the salmali id as a number, while the code_ values are
                        ' quoted text.
                        cmd3.CommandText = " update Gharadad set shomareh_G=@shomareh_G," & _
                                           "mozo_G=@mozo_G,Name_P=@Name_P" & _
                                           ",code_hP=@code_hP,Data_A=@Data_A" & _
                                           ",Data_sh=@Data_sh,Data_P=@Data_P" & _
                                           ",mab_aval=@mab_aval,mab_too=@mab_too" & _
                                           ",mab_N=@mab_N,Data_tahvileM=@Data_tahvileM" & _
                                           ",Data_tahvileD=@Data_tahvileD" & _
                                           ",takhir_M=@takhir_M,takhir_NM=@takhir_NM" & _
                                           ",Mtazmin_P=@Mtazmin_P" & _
                                           ",Mtazmin_T=@Mtazmin_T" & _
                                           ",Ttazmin_P=@Ttazmin_P" & _
                                           ",Ttazmin_T=@Ttazmin_T" & _
                                           ",karshenas=@karshenas" & _
                                           ",code_g=@code_g" & _
                                           ",code_k=@code_k" & _
                                           ",code_m=@code_m" & _
                                           ",code_t=@code_t" & _
                                           ",code_t2=@code_t2" & _
                                           ",code_groh=@code_groh" & _
                                           ",code_zirgroh=@code_zirgroh" & _
                                           ",sabt=@sabt" & _
                                           ",jari_pemankar=@jari_pemankar where salmali=" & Val(set_data.id_salmali.ToString) & " and id = " & Val(cod.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

                        cmd3.CommandType = CommandType.Text
                        cmd3.Parameters.AddWithValue("@shomareh_G", Trim(TextboxX1.Text))
                        cmd3.Parameters.AddWithValue("@mozo_G", Trim(TextboxX2.Text))
                        cmd3.Parameters.AddWithValue("@Name_P", Trim(TNamePamankar.Text))
                        cmd3.Parameters.AddWithValue("@code_hP", Trim(TIdPamankar.Text))
                        cmd3.Parameters.AddWithValue("@Data_A", Trim(TextBoxX3.Text))
                        cmd3.Parameters.AddWithValue("@Data_sh", Trim(TextboxX4.Text))
                        cmd3.Parameters.AddWithValue("@Data_P", Trim(TextboxX5.Text))
                        cmd3.Parameters.AddWithValue("@mab_aval", CDec(Replace(TextboxX6.Text, ",", "")))
                        cmd3.Parameters.AddWithValue("@mab_too", CDec(Replace(TextboxX7.Text, ",", "")))
                        cmd3.Parameters.AddWithValue("@mab_N", CDec(Replace(TextboxX8.Text, ",", "")))
                        cmd3.Parameters.AddWithValue("@Data_tahvileM", Trim(TextboxX9.Text))
                        cmd3.Parameters.AddWithValue("@Data_tahvileD", Trim(TextboxX10.Text))
                        cmd3.Parameters.AddWithValue("@takhir_M", Trim(TextboxX11.Text))
                        cmd3.Parameters.AddWithValue("@takhir_NM", Trim(TextboxX12.Text))
                        cmd3.Parameters.AddWithValue("@Mtazmin_P", CDec(Replace(TextboxX13.Text, ",", "")))
                        cmd3.Parameters.AddWithValue("@Mtazmin_T", CDec(Replace(TextboxX14.Text, ",", "")))
                        cmd3.Parameters.AddWithValue("@Ttazmin_P", Trim(TextboxX15.Text))
                        cmd3.Parameters.AddWithValue("@Ttazmin_T", Trim(TextboxX16.Text))
                        cmd3.Parameters.AddWithValue("@karshenas", Trim(TextboxX17.Text))
                        cmd3.Parameters.AddWithValue("@code_g", code_g)
                        cmd3.Parameters.AddWithValue("@code_k", code_k)
                        cmd3.Parameters.AddWithValue("@code_m", code_m)
                        cmd3.Parameters.AddWithValue("@code_t", code_t)
                        cmd3.Parameters.AddWithValue("@code_t2", code_t2)
                        cmd3.Parameters.AddWithValue("@code_groh", code_groh)
                        cmd3.Parameters.AddWithValue("@code_zirgroh", code_zirgroh)
                        ' Setting sabt True here puts the flag back on a row that b_sabt() had
                        ' reverted, which locks it against re-saving again.
                        cmd3.Parameters.AddWithValue("@sabt", True)
                        cmd3.Parameters.AddWithValue("@jari_pemankar", Trim(TextboxX18.Text))

                        ' As with the insert, an update error is shown and the save
                        ' stops.
                        Try
                            cmd3.ExecuteNonQuery()
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End Try


                    End If


                End If
            End If
            ' Reached after a successful insert or update, and also when the update path found a
            ' non-positive first column and wrote nothing.
            ne()
        End If
        db_show()

    End Sub

    ''' <summary>
    ''' Option Compare Text makes these tab-name comparisons case-insensitive. With any tab other
    ''' than TabItem2 or TabItem4 selected, the button does nothing.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            sabt()

        End If
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            sabt1()

        End If

    End Sub

    ''' <summary>
    ''' Routes the revert button the same way as the save button: TabItem2 goes to b_sabt() and
    ''' TabItem4 goes to b_sabt1().
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            b_sabt()

        End If
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            b_sabt1()

        End If


    End Sub
    ''' <summary>
    ''' Clears the sabt flag on the current id so that sabt() will accept it again. It does not
    ''' refresh the view through db_show(); only the text boxes are re-enabled.
    ''' </summary>
    Private Sub b_sabt()
        Dim dt_daftar As New DataTable
        Dim dt = New DataTable
        ' Any sanad row with noe 1 or 2 in the current scope blocks every revert. In that case
        ' only the error message is shown and nothing is queried or changed.
        dt_daftar = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt_daftar.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' Uses the same flagged-row lookup as sabt(). If the id has no flagged row, the method
            ' ends silently with no message.
            dt = objDbfunctions.FunQry("SELECT id  FROM Gharadad where   id = '" & Val(cod.Text) & "' and sabt = '" & True & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' The prompt shows the TextboxX1 number. Any answer other than Yes leaves the row
                ' flagged.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید قرارداد شماره " & TextboxX1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> System.Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
                Dim cmd005 As New SqlClient.SqlCommand
                cmd005.Connection = set_data.con
                ' Concatenating False writes the literal 'False' into the SQL. The id is bound as
                ' the raw cod.Text string, while the lookup above used Val(cod.Text).
                cmd005.CommandText = " update Gharadad set sabt='" & False & "' where id=@id and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                cmd005.Parameters.AddWithValue("@id", cod.Text)
                Try
                    cmd005.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ' The boxes are re-enabled only after the update succeeds. TIdPamankar becomes
                ' editable while TNamePamankar is left disabled.
                TextboxX1.Enabled = True
                TextboxX2.Enabled = True
                TextBoxX3.Enabled = True
                TextboxX4.Enabled = True
                TextboxX5.Enabled = True
                TextboxX6.Enabled = True
                TextboxX7.Enabled = True
                TextboxX8.Enabled = True
                TextboxX9.Enabled = True
                TextboxX10.Enabled = True
                TextboxX11.Enabled = True
                TextboxX12.Enabled = True
                TextboxX13.Enabled = True
                TextboxX14.Enabled = True
                TextboxX15.Enabled = True
                TextboxX16.Enabled = True
                TextboxX17.Enabled = True
                TextboxX18.Enabled = True
                TIdPamankar.Enabled = True
                TNamePamankar.Enabled = False
            End If
        End If
    End Sub
End Class
