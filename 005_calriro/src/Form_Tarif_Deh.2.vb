' Deletes one dehyari unit, identified by five codes typed into TextBox1, 3, 5, 7 and 9, after a
' chain of checks. The checks are: every box is filled, the unit exists in dehyari with sabt='1',
' it has no sal_mali rows, the user confirms, and Miritor.set_data.TestDeletInfodeh allows it. If
' the unit is the one held in the shared code_ and name_ fields, those fields are cleared. The
' dehyari row is then marked sabt='0', and rows for the unit are deleted from many tables, keyed
' either by five code columns or by one slash-joined code_dy. Finally deletep, DeleteDehyariPay
' and reset run, in that order.
Option Compare Text
Partial Public Class Form_Tarif_Deh
    ''' <summary>
    ''' Trims the value and doubles each single quote so it can sit inside a quoted SQL literal. For
    ''' example, " a'b " becomes "a''b". Because it trims, the values it puts in SQL match the
    ''' Trim(...) values used in the message boxes and shared-field comparisons.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Trim(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Every early Exit Sub before the Yes answer leaves the database and the shared fields
    ''' untouched. Writes begin only after confirmation and the TestDeletInfodeh check.
    ''' </summary>
    Private Sub del()
        ' Declared at method level so that the later Catch err assigns into this variable instead
        ' of declaring a new one.
        Dim err As Exception

        ' The five required-box checks run in order TextBox1, 3, 5, 7, 9. The first empty one
        ' shows its message, receives focus and ends the Sub. Trim makes a box of only spaces
        ' count as empty.
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا استان مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If

        If Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شهرستان مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            Exit Sub
        End If

        If Trim(TextBox5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا بخش مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox5.Focus()
            Exit Sub
        End If

        If Trim(TextBox7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا دهستان مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox7.Focus()
            Exit Sub
        End If

        If Trim(TextBox9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد دهیاری را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox9.Focus()
            Exit Sub
        End If

        dtab = objDbfunctions.FunQry("SELECT code_a  from dehyari  where code_b='" + SqlText(TextBox5.Text) + "' and code_sh='" + SqlText(TextBox3.Text) + "' and  code_a='" + SqlText(TextBox1.Text) + "' and code_da ='" + SqlText(TextBox7.Text) + "' and code_dy ='" + SqlText(TextBox9.Text) + "' and sabt='1'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        ' Any sal_mali row for the five codes blocks the delete, and sabt is not part of this
        ' filter. Focus goes back to TextBox1.
        dtab = objDbfunctions.FunQry("SELECT code_a  from sal_mali  where code_b='" + SqlText(TextBox5.Text) + "' and code_sh='" + SqlText(TextBox3.Text) + "' and  code_a='" + SqlText(TextBox1.Text) + "' and code_da ='" + SqlText(TextBox7.Text) + "' and code_dy ='" + SqlText(TextBox9.Text) + "' ", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای دهیاری مورد نظر سال مالی تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        ' The prompt shows TextBox9's text. Only DialogResult.Yes continues; any other answer
        ' falls through to End Sub with nothing changed.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " + TextBox9.Text + " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then

            ' The key is the five trimmed codes joined by "/", so codes 01, 02, 03, 04, 05 give
            ' "01/02/03/04/05". A False result ends the Sub before the shared fields, sabt or any
            ' table is touched.
            If Miritor.set_data.TestDeletInfodeh(Trim(TextBox1.Text) + "/" + Trim(TextBox3.Text) + "/" + Trim(TextBox5.Text) + "/" + Trim(TextBox7.Text) + "/" + Trim(TextBox9.Text)) = False Then
                Pmsgbox.ShowMessage(1, "برای دهیاری مورد نظر در سیستم مدیریت اطلاعات دهیاری،اطلاعات تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If

            ' Compares the shared current-unit codes with the trimmed boxes under Option Compare
            ' Text. All five must match, so a unit that differs in any single code leaves the
            ' shared fields as they are.
            If code_a = Trim(TextBox1.Text) And code_sh = Trim(TextBox3.Text) And code_b = Trim(TextBox5.Text) And code_da = Trim(TextBox7.Text) And code_dy = Trim(TextBox9.Text) Then
                Try
                    ' Any exception from clearing this text box on Form_Main_mali_a1 is swallowed,
                    ' so the field reset below always runs once the codes match.
                    Form_Main_mali_a1.ToolStripTextBox4.Text = ""
                Catch ex As Exception

                End Try
                ' Zeroes the five codes and blanks the six names, so the shared state no longer
                ' refers to the unit being removed.
                code_a = 0
                code_sh = 0
                code_b = 0
                code_da = 0
                code_dy = 0
                name_shercat = ""
                name_da = ""
                name_b = ""
                name_sh = ""
                name_a = ""
                name_dy = ""
            End If

            ' This update sits outside any Try. An exception here leaves del before the deletes,
            ' deletep, DeleteDehyariPay and reset.
            objDbfunctions.FunQry(" update dehyari set sabt='0' where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)
            ' One Try covers every delete below. The first exception skips all the deletes after
            ' it, and the exception message is shown. No transaction is shown, so rows already deleted
            ' stay deleted, and sabt is already '0' by this point.
            Try
                ' This group filters on the five separate code columns and goes through
                ' FunQryCalriRoRAD. The order within the Try matters only for which deletes are
                ' skipped after a failure.
                objDbfunctions.FunQryCalriRoRAD(" delete from Budget_Omrani_Vahed where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQryCalriRoRAD(" delete from budje_date where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)

                objDbfunctions.FunQryCalriRoRAD(" delete from budje_pishnahadi_daramad where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQryCalriRoRAD(" delete from budje_pishnahadi_hazinejari where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQryCalriRoRAD(" delete from budje_pishnahadi_hazineomrani where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQryCalriRoRAD(" delete from budje_pishnahadi_hazineomrani_amaliatproge where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQryCalriRoRAD(" delete from budje_pishnahadi_hazineomrani_manabetamin where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)

                ' Coding uses CodeA/CodeSh/CodeB/CodeDa/CodeDy column names. The extra
                ' CodeDy<>'00' condition means rows whose CodeDy is '00' are never removed here.
                ' If TextBox9 holds "00", the two CodeDy conditions cannot both hold and no Coding
                ' rows are deleted.
                objDbfunctions.FunQryCalriRoRAD(" delete from Coding where CodeDy<>'00' and CodeA='" + SqlText(TextBox1.Text) + "'  and CodeSh='" + SqlText(TextBox3.Text) + "' and CodeB='" + SqlText(TextBox5.Text) + "' and CodeDa='" + SqlText(TextBox7.Text) + "' and CodeDy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQryCalriRoRAD(" delete from sal_mali where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQryCalriRoRAD(" delete from sanad1 where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQryCalriRoRAD(" delete from sanad2 where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQryCalriRoRAD(" delete from zirgroh_vabaste where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQryCalriRoRAD(" delete from Budget_Omrani_Amaliat where code_a='" + SqlText(TextBox1.Text) + "'  and code_sh='" + SqlText(TextBox3.Text) + "' and code_b='" + SqlText(TextBox5.Text) + "' and code_da='" + SqlText(TextBox7.Text) + "' and code_dy='" + SqlText(TextBox9.Text) + "'", ClsFunction.DataType.DataTable)

                ' These tables store the whole path in their single code_dy column, not five
                ' separate columns. The string is built from each segment passed through SqlText,
                ' which matches the trimmed key used in TestDeletInfodeh. These deletes go through
                ' FunQry, while the group above goes through FunQryCalriRoRAD.
                objDbfunctions.FunQry(" delete from Table_Amalkard where " & _
                                      " code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)

                objDbfunctions.FunQry(" delete from Table_AR_Am_Arse where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_Am_Arse_Daftarche where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_Am_Arse_Darsad where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_Am_Arse_Darsad_Zarib where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_Am_Ayan where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_Am_Ayan_Daftarche where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_Avaledore where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_Blok where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_M_Avarez where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_M_Avarez_Formul where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_M_Avarez_nahvemohasebe where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_Mohasebe where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_Mohasebe_ZirList where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_AR_ZirBlok where " & _
                                       "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_EP_Tarif where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_ER_Adavat where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_ER_Amaken_Kh where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_ER_Amaken_Om where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_ER_Khanevar where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_ER_Khanevar_Afrad where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_ER_Parvane where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_ER_Zamin where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_ER_Zamin_Chah where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from Table_ER_Zamin_Sanad where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)
                ' Last of the slash-keyed deletes. If it or any earlier statement in the Try
                ' throws, control jumps to the Catch, and deletep still runs afterwards.
                objDbfunctions.FunQry(" delete from Table_P_zamayem where " & _
                                      "  code_dy = '" & SqlText(TextBox1.Text) & "/" & SqlText(TextBox3.Text) & "/" & SqlText(TextBox5.Text) & "/" & SqlText(TextBox7.Text) & "/" & SqlText(TextBox9.Text) & "' ", ClsFunction.DataType.DataTable)

            Catch ex As Exception
                ' Shows only the exception text and does not exit. Execution continues to deletep,
                ' DeleteDehyariPay and reset even when some deletes were skipped.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
            ' Runs after the table deletes whether they all succeeded or one threw, because it
            ' sits after the Try block.
            Call deletep()

            ' Payroll data is removed by the five trimmed codes passed separately. Any failure is
            ' caught into err and its message shown, and reset still runs.
            Try
                Miritor.set_data.DeleteDehyariPay(Trim(TextBox1.Text), Trim(TextBox3.Text), Trim(TextBox5.Text), Trim(TextBox7.Text), Trim(TextBox9.Text))
            Catch err
                ' Uses the err variable declared at the top of del.
                Pmsgbox.ShowMessage(1, err.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
            ' Runs on every path that reached the confirmed-delete branch without an uncaught
            ' exception, including after a caught failure in either Try.
            Call reset()
        End If
    End Sub

End Class
