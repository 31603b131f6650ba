' Posts, reverses and deletes warehouse asset-receipt forms (noe 'b') in SQL Server through one
' shared connection, Form_voroda.con. The connection moves between the warehouse database
' (DatabaseNameAnbar) and the accounting database (databaseName), so each path switches back to
' the warehouse database before it leaves. b_sabt reverses a posted form: it checks the fiscal
' year, sales use, voucher locks and voucher state, then removes the voucher lines and clears the
' sabt flags. del removes an unposted form that no transfer uses, and del_k prunes incomplete
' detail lines and then any header left without lines.
Imports DevComponents.DotNetBar


Imports System.Math
Imports calriro.ClsFunction
Imports System.Data.SqlClient
Imports commen.NetConvert
Imports Fensaro
Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that TextBox3_TextChanged can bind to it with a Handles clause.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Removes incomplete g_anbar2 lines for the form identified by TextBox7 (code_a) and TextBox1
    ''' (code_g), then removes the g_anbar1 header if no lines remain. It never calls
    ''' ChangeDatabase, so the tables resolve in whatever database the shared connection was last
    ''' switched to.
    ''' </summary>
    Private Sub del_k()
        'ertabat
        Dim cmd1 As New SqlCommand
        ' shartsalmalideh is joined directly in front of "code_a=" in every statement here, so it
        ' must be empty or end with a connective such as "and".
        cmd1.Connection = Form_voroda.con


        Dim dt As New DataTable
        ' Any row in sabt_asnad with ShAmval='1' selects the variants that also treat sh_amval=0
        ' as incomplete.
        dt = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='" & "1" & "' ", DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ' With SystemAvSanad on, a line is also incomplete when g1 or g2 is 0. It is also
            ' incomplete when code_h1 or code_h2 matches an ertabat_zirgroh_vabaste link (ertabat
            ' '1', code_groh > 0) for that side's group, type and fiscal year while v11 or v12 is
            ' 0.
            If set_narmafzar.SystemAvSanad = True Then

                ' ertabat_zirgroh_vabaste is qualified with set_data.databaseName, so it is read
                ' from that database whichever one is current.
                cmd1.CommandText = " delete from  g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and    ( mab_v='" & "0" & "' or mab_v is null  or code_k=" & 0 & " or code_k is null or tadad=" & 0 & " or tadad is null or  mab_v=" & 0 & "" & " or mab_v is null or" & _
                                    "  sh_darkhast=" & 0 & " or  sh_amval=" & 0 & " or g1=0 or g2=0 " & _
                                    " or (code_h1 in (select code_h from " & _
                                    set_data.databaseName & ".dbo.ertabat_zirgroh_vabaste  where  ertabat='1" & "' and code_groh >0 and g_anbar2.g1=code_g " & _
                                    " and g_anbar2.k1=code_k and   g_anbar2.m1=code_m " & _
                                    " and g_anbar2.t11=code_t  and g_anbar2.t21=code_t2 and" & _
                                    "   g_anbar2.salmali=salmali)and v11='0')  " & _
                                    " or (code_h2 in (select code_h from " & _
                                    set_data.databaseName & ".dbo.ertabat_zirgroh_vabaste  where  ertabat='1" & "' and code_groh >0 and g_anbar2.g2=code_g " & _
                                    " and g_anbar2.k2=code_k and   g_anbar2.m2=code_m " & _
                                    " and g_anbar2.t12=code_t  and g_anbar2.t22=code_t2 and" & _
                                    "   g_anbar2.salmali=salmali) and v12=0)  " & _
                                    "   )  and noe='" & "b" & "' "
            Else
                ' Without SystemAvSanad, only a missing or zero amount, item code, quantity,
                ' request number or asset number counts as incomplete.
                cmd1.CommandText = " delete from  g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and    ( mab_v='" & "0" & "' or mab_v is null  or code_k=" & 0 & " or code_k is null or tadad=" & 0 & " or tadad is null or  mab_v=" & 0 & "" & " or mab_v is null or" & _
                             "  sh_darkhast=" & 0 & " or  sh_amval=" & 0 & "     )  and noe='" & "b" & "' "

            End If
        Else
            If set_narmafzar.SystemAvSanad = True Then

                cmd1.CommandText = " delete from  g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and    ( mab_v='" & "0" & "' or mab_v is null  or code_k=" & 0 & " or code_k is null or tadad=" & 0 & " or tadad is null or  mab_v=" & 0 & "" & " or mab_v is null or" & _
                                    "  sh_darkhast=" & 0 & " or g1=0 or g2=0 " & _
                                    " or (code_h1 in (select code_h from " & _
                                    set_data.databaseName & ".dbo.ertabat_zirgroh_vabaste  where  ertabat='1" & "' and code_groh >0 and g_anbar2.g1=code_g " & _
                                    " and g_anbar2.k1=code_k and   g_anbar2.m1=code_m " & _
                                    " and g_anbar2.t11=code_t  and g_anbar2.t21=code_t2 and" & _
                                    "   g_anbar2.salmali=salmali)and v11='0')  " & _
                                    " or (code_h2 in (select code_h from " & _
                                    set_data.databaseName & ".dbo.ertabat_zirgroh_vabaste  where  ertabat='1" & "' and code_groh >0 and g_anbar2.g2=code_g " & _
                                    " and g_anbar2.k2=code_k and   g_anbar2.m2=code_m " & _
                                    " and g_anbar2.t12=code_t  and g_anbar2.t22=code_t2 and" & _
                                    "   g_anbar2.salmali=salmali) and v12=0)  " & _
                                    "   )  and noe='" & "b" & "' "
            Else
                cmd1.CommandText = " delete from  g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and    ( mab_v='" & "0" & "' or mab_v is null  or code_k=" & 0 & " or code_k is null or tadad=" & 0 & " or tadad is null or  mab_v=" & 0 & "" & " or mab_v is null or" & _
                                    "  sh_darkhast=" & 0 & "     )  and noe='" & "b" & "' "

            End If

        End If
        cmd1.CommandType = CommandType.Text
        cmd1.ExecuteNonQuery()

        Dim cmd As New SqlCommand
        cmd.Connection = Form_voroda.con

        ' The header goes only if its code_g no longer appears in g_anbar2. For example, if every
        ' line of form 125 was pruned above, header 125 is deleted; if one line survived, the
        ' header stays.
        cmd.CommandText = " delete from  g_anbar1 where noe='" & "b" & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and  code_g=" & Val(TextBox1.Text) & " and    code_g not in (select code_g from g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and  code_g=" & Val(TextBox1.Text) & " and noe='" & "b" & "' ) "
        cmd.CommandType = CommandType.Text
        cmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' The save button hands the work to sabt_a.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click

        sabt_a()
    End Sub

    ''' <summary>
    ''' Reverses the posting of the current form. Every check that fails shows a message and stops,
    ''' and after each stop the connection points at DatabaseNameAnbar.
    ''' </summary>
    Private Sub b_sabt()
        Try
            ' A failed switch is ignored, and the method goes on with whatever database is
            ' current.
            Form_voroda.con.ChangeDatabase(DatabaseNameAnbar)
        Catch ex As Exception

        End Try


        ' When test_bastan_salmali rejects the fiscal year in Form_main.TextBox5, the method does
        ' nothing further and shows no message.
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then



        Else

            ' Work goes ahead only when the trimmed TextBox1 equals the trimmed TextBox22.
            ' Otherwise the user is told the code is opened by namekarbar.
            If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
                Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Else

                Dim dt As New DataTable
                Dim shnoesal As String = ""
                ' With NoeMali = 3, the sales check below counts only sales from fiscal years
                ' whose code_dy matches Classfrm.code_dy. Otherwise every forosh_amval row counts.
                If set_narmafzar.NoeMali = 3 Then
                    shnoesal = "  and  salmali in(select code from  sal_mali where  code_dy='" & Classfrm.code_dy & "')   "
                End If


                ' A TextBox10 value other than empty or "-1" marks the form as posted. Empty or
                ' "-1" falls to the "not registered" message.
                If Trim(TextBox10.Text) <> "" And Trim(TextBox10.Text) <> "-1" Then
                    Dim dt1 As New DataTable
                    ' The form must have g_anbar rows in the fiscal year shown in
                    ' Form_main.TextBox5; a form from another year is refused.
                    dt1 = objDbfunctions.FunQry(" select * from g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='" & "b" & "' and code_g='" & Replace(TextBox1.Text, "'", "''") & "' and salmali=" & Val(Form_main.TextBox5.Text) & " ", DataType.DataTable)

                    If dt1.Rows.Count < 1 Then

                        Pmsgbox.ShowMessage(1, "اموال فوق مربوط به این سال مالی نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    ' Asset numbers other than '0' that already appear in a sales record
                    ' (forosh_amval) block the reversal.
                    dt = (objDbfunctions.FunQry(" select * from g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='" & "b" & "' and code_g='" & Replace(TextBox1.Text, "'", "''") & "'    and sh_amval<>'0'  and sh_amval in ( select sh_amval from  forosh_amval where 1=1 " & shnoesal & " )", DataType.DataTable))
                    If dt.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "برخی از کالاها در فروش اموال استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    'generate command

                    Dim cmd_s As New SqlCommand
                    ' From here the commands on Form_voroda.con run against the accounting
                    ' database, until the switch back.
                    Form_voroda.con.ChangeDatabase(databaseName)
                    cmd_s.Connection = Form_voroda.con

                    Dim da As New SqlDataAdapter
                    Dim ds As New DataSet
                    da.SelectCommand = New SqlCommand
                    ' The lock check uses con_Sys, a separate connection that the ChangeDatabase
                    ' calls on Form_voroda.con do not affect. Any FrmFlagShow row for Form_sanad_h
                    ' with this voucher number and fiscal year means another user has the voucher
                    ' open.
                    da.SelectCommand.Connection = con_Sys
                    da.SelectCommand.CommandText = " select * from FrmFlagShow where FrmName='" & "Form_sanad_h" & "'  and code =" & Val(TextBox9.Text) & " and salmali=" & Val(codesalmali) & "   "
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "sanad1")

                    If ds.Tables("sanad1").Rows.Count > 0 Then


                        Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & " توسط کاربر " & Trim(ds.Tables("sanad1").Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Form_voroda.con.ChangeDatabase(DatabaseNameAnbar)
                        Exit Sub

                    End If

                    Dim sabt11 As New DataTable


                    ' A voucher whose sabt_m is True must be reversed in accounting before the
                    ' form can be reversed.
                    sabt11 = objDbfunctions.FunQry("select sabt_m from sanad1 where  code_s =" & Val(TextBox9.Text) & " and salmali=" & Val(codesalmali) & "  ", DataType.DataTable)

                    If sabt11.Rows.Count > 0 Then
                        If sabt11.Rows(0).Item(0) = True Then

                            Pmsgbox.ShowMessage(1, "  سند شماره  " & TextBox9.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                            Form_voroda.con.ChangeDatabase(DatabaseNameAnbar)
                            Exit Sub

                        End If
                    End If

                    ' On Yes, three steps run in order: transfer postings are undone, the voucher
                    ' lines are deleted, and the g_anbar1 header is reset to unposted.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                        Form_voroda.con.ChangeDatabase(DatabaseNameAnbar)

                        Dim dta As New DataTable

                        ' Transfers are matched to this form through sh_gabz. Their detail rows
                        ' are deleted and their headers set back to sabt=0.
                        dta = objDbfunctions.FunQry(" select * from havale_a1 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='" & "b" & "' and sh_gabz='" & Replace(TextBox1.Text, "'", "''") & "' ", DataType.DataTable)

                        If dta.Rows.Count > 0 Then
                            objDbfunctions.FunQry("delete  from havale_a2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='" & "b" & "' and sh_gabz='" & Replace(TextBox1.Text, "'", "''") & "'  ", DataType.DataTable)
                            objDbfunctions.FunQry("update   havale_a1 set sabt=0   where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='" & "b" & "' and sh_gabz='" & Replace(TextBox1.Text, "'", "''") & "'  ", DataType.DataTable)
                        End If

                        Form_voroda.con.ChangeDatabase(databaseName)
                        ' sh_atf is built by placing "00" between the two codes. For example,
                        ' TextBox7 "3" and TextBox1 "125" give "300125", which Val turns into
                        ' 300125. Only lines whose noe_atf is the asset-receipt label are removed.
                        cmd_s.CommandText = " delete from  sanad2  where  salmali=" & Val(codesalmali) & " and noe_atf=N'قبض اموال' and  code_s=" & Val(TextBox9.Text.Trim) & " and sh_atf=" & Val(TextBox7.Text.Trim & "00" & TextBox1.Text.Trim) & " "
                        cmd_s.CommandType = CommandType.Text
                        cmd_s.Parameters.AddWithValue("@sabt", 0)
                        cmd_s.ExecuteNonQuery()

                        Form_voroda.con.ChangeDatabase(DatabaseNameAnbar)


                        Dim cmd_g1 As New SqlCommand
                        cmd_g1.Connection = Form_voroda.con

                        ' @sabt is bound to 0, which marks the form header as unposted.
                        cmd_g1.CommandText = " update g_anbar1 set sabt=@sabt where   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='" & "b" & "' and code_g=" & Val(TextBox1.Text) & " "
                        cmd_g1.CommandType = CommandType.Text
                        cmd_g1.Parameters.AddWithValue("@sabt", 0)
                        cmd_g1.ExecuteNonQuery()

                        ' An empty TextBox10 makes Val return 0, so del will afterwards accept
                        ' this form as unposted. TextBox9 loses the voucher number.
                        TextBox10.Text = ""
                        TextBox9.Clear()
                        TextBox6.Enabled = True

                    Else

                        Form_voroda.con.ChangeDatabase(DatabaseNameAnbar)

                    End If
                Else

                    Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Form_voroda.con.ChangeDatabase(DatabaseNameAnbar)

                End If

                ' Switches once more with failures ignored, so the warehouse database is current
                ' on every path that reaches here.
                Try
                    Form_voroda.con.ChangeDatabase(DatabaseNameAnbar)
                Catch ex7 As Exception

                End Try

                Dim ds_k As New DataTable

                ds_k = (objDbfunctions.FunQry("select code_h from g_anbar where code_g='" & Replace(TextBox1.Text, "'", "''") & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='" & "b" & "' ", DataType.DataTable))


                If ds_k.Rows.Count > 0 Then

                End If

            End If
        End If
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub

    ''' <summary>
    ''' Deletes the current form after the same ownership check as b_sabt. Only unposted forms whose
    ''' assets no transfer uses can be deleted.
    ''' </summary>
    Private Sub del()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            ' Val gives 0 for empty or non-numeric text, so those count as unposted; "-1" also
            ' counts as unposted, as in b_sabt.
            If Val(TextBox10.Text) = 0 Or Trim(TextBox10.Text) = "-1" Then

                Dim dt As New DataTable


                ' Asset numbers other than '0' that appear in any noe 'b' transfer (havale_a)
                ' block the deletion.
                dt = (objDbfunctions.FunQry(" select * from g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='" & "b" & "' and code_g='" & Replace(TextBox1.Text, "'", "''") & "'   and sh_amval<>'0'  and sh_amval in ( select sh_amval from  havale_a where " & shartsalmalideh & "   noe='" & "b" & "')", DataType.DataTable))
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "برخی از کالاها در حواله اموال استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                Dim da As New SqlDataAdapter
                Dim ds As New DataSet
                da.SelectCommand = New SqlCommand
                ' The query runs on the shared connection in whatever database is current, and its
                ' result decides whether the form exists.
                da.SelectCommand.Connection = Form_voroda.con
                da.SelectCommand.CommandText = "SELECT * FROM  g_anbar1  where   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='" & "b" & "' and code_g='" & Replace(TextBox1.Text, "'", "''") & "' "
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "factor_forosh1")
                If ds.Tables("factor_forosh1").Rows.Count > 0 Then

                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then

                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        ' Unlike del_k, this removes the header and all of its detail lines, not
                        ' just incomplete lines.
                        cmd.CommandText = " delete from g_anbar1 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='" & "b" & "' and code_g='" & Replace(TextBox1.Text, "'", "''") & "' "
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()

                        cmd.CommandText = " delete from g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='" & "b" & "' and code_g='" & Replace(TextBox1.Text, "'", "''") & "' "
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()

                        ' Also removes the zamayemA rows of type '15' stored under this form code
                        ' and fiscal year, with every other code set to '0'.
                        objDbfunctions.FunQry("delete  from zamayemA where  Noe='" & "15" & "" & "' and code_s =" & Val(TextBox1.Text) & " and salmali=" & codesalmali & " and code_a='" & "0" & "'  and code_sh='" & "0" & "' and code_b='" & "0" & "' and code_da='" & "0" & "' and code_dy='" & "0" & "'  ", DataType.DataTable)


                        ' TextBox1 is emptied before ne() runs.
                        TextBox1.Text = ""
                        ne()
                    End If
                Else

                    Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If

                ds = Nothing
            Else

                ' Reached when TextBox10 holds a non-zero value other than "-1", meaning the form
                ' is posted and must be reversed first.
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()

    End Sub

    ''' <summary>
    ''' A value of "0", ignoring surrounding spaces, is shown as empty. Setting Text raises
    ''' TextChanged again, but the empty text fails the test, so the handler stops after one more
    ''' call.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If Trim(TextBox3.Text) = "0" Then
            TextBox3.Text = ""
        End If
    End Sub


End Class
