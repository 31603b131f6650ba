' Handles closing the main form: it clears this session's selection row, resets the status flags,
' may offer a backup, and closes the login form, while an About handler shows a modal dialog.
Imports Fensaro
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    Private Sub دربارهماToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Frm_darbare.ShowDialog()
        Frm_darbare.Dispose()
    End Sub


    Private Sub Frm_main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' When GogareshJameMostagel is True, no cleanup runs and the close goes ahead.
        If set_narmafzar.GogareshJameMostagel = True Then Exit Sub
        ' Doubling single quotes keeps IdDeh inside the SQL literal.
        objDbfunctions.FunQry_Sys(" delete from dehyarientekab where  Id='" & Replace(IdDeh, "'", "''") & "'", ClsFunction.DataType.DataTable)
        Try

            ' Without a WHERE clause, every dehyari row gets its flags reset.
            objDbfunctions.FunQry_Sys(" update dehyari set E1='0' ,SabtDy='0' , SabtOs='0' ,  SabtSh='0'  ,  SabtBa='0'    ,  SabtDa='0' ", ClsFunction.DataType.DataTable)

            If mali_shardari_in_internet = False Then
                Dim dttb1 As New DataTable

                ' Asks whether the user code typed on the login form has Bakup set to '1'.
                dttb1 = objDbfunctions.FunQry_Sys("select Bakup from User_Sys where Bakup='1' and code ='" & Frm_vorod.t1.Text.Trim.Replace("'", "''") & "' ", ClsFunction.DataType.DataTable)

                If dttb1.Rows.Count > 0 Then
                    Dim msg As Boolean = Pmsgbox.ShowMessage(1, "آیا می خواهید نسخه  پشتیبان تهیه شود ؟", "پیغام ", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes
                    If msg = True Then

                        Me.Visible = False
                        BakD()
                        ' After BakD the handler returns, so id_salmali is not reset and Frm_vorod
                        ' is not closed here.
                        Exit Sub
                    End If
                End If

            End If

            Try
                Me.Visible = False

            Catch ex As Exception

            End Try

            Dim dttb As New DataTable
            dttb = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
            If dttb.Rows.Count < 1 Then Exit Sub
        Catch ex As Exception

        End Try
        ' Also reached when the Try block throws, because its Catch is empty.
        set_data.id_salmali = 1

        Frm_vorod.Close()

    End Sub

End Class
