' Saves an accounting document held in the Sanad1Del header and Sanad2Del rows after a chain of
' checks, each of which shows an error and leaves on failure. sabt commits pending grid edits,
' rejects two document types, checks permission, and for a document not yet registered validates
' linked accounts, the date and, optionally, missing check numbers. After the user confirms, it
' calls sabt1 and del_k and then checks in the database that debits equal credits, clearing the
' registered flags if they do not. On success it normalises row fields, marks the header
' registered, starts sabt_k on a background thread, and reloads, prints or begins a new document
' according to the samat settings. Queries are scoped by the code_a, code_sh, code_b, code_da and
' code_dy keys, and all but the samat query also by id_salmali.
Option Compare Text

Imports DevComponents.DotNetBar

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Registers the document whose number is in TextBox1. CheckBox2 acts as the registered flag:
    ''' it must be unchecked to enter, is set before sabt1 runs, and is cleared again if the balance
    ''' check fails.
    ''' </summary>
    Private Sub sabt()


        ' Moving the current cell away and calling EndEdit commits any value still being typed, so
        ' the database checks below see the grid's final state. Failures here are ignored.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try

        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        ' Document types at index 1 and 2 of ComboBox1 can never be saved through this path.
        If ComboBox1.SelectedIndex = 1 Or ComboBox1.SelectedIndex = 2 Then
            Pmsgbox.ShowMessage(1, "نوع سند فوق قابل ثبت نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            ' Permission check. A False result leaves silently, with no message shown here.
            If TestDastrasi("ثبت اسناد", "سند حسابداری", "ثبت") = False Then Exit Sub


            Dim dat As DataTable
            dat = New DataTable()


            If DataGridView1.Rows.Count > 0 Then


                ' An unchecked CheckBox2 means the document is not yet registered. The Else branch
                ' at the end reports that it already is.
                If CheckBox2.Checked = False Then




                    ' Not binds before And, so this reads as NoeVorod <> 1, NoeMali = 1 and
                    ' salmali greater than 1398. And does not short-circuit, so all three parts
                    ' are always evaluated.
                    If Not NoeVorod = 1 And NoeMali = 1 And salmali > 1398 Then

                        ' Any exception in these three validation queries is swallowed and saving
                        ' continues, so a failing query acts like a passing check.
                        Try

                            ' Collects the offending r values from all three queries into one
                            ' comma-separated list, so a single message names every bad row.
                            Dim asli = ""

                            Dim Strv As String
                            ' Finds group-8 rows whose debit differs from the sum of their
                            ' cost-centre amounts, or whose credit differs from the negated sum.
                            ' Example: a debit of 500 split 200 + 300 passes, while 200 alone
                            ' lists the row. A row with no cost-centre entries gets a sum of 0,
                            ' so a row with an amount is listed.
                            Strv = " SELECT         r  FROM            Sanad2Del as a WHERE    (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   (code_g = 8) AND (code_goroh = 8) AND (((mab_bad > 0) and mab_bad not in (select isnull(sum( mab),0) from   Sanad2Delmarkazhazine where a.salmali=salmali and a.code_s=code_s and a.r=r)) or ((mab_bas > 0) and mab_bas not in (select isnull(sum( - mab),0) from   Sanad2Delmarkazhazine where a.salmali=salmali and a.code_s=code_s and a.r=r))) "

                            Dim drv As DataTable
                            drv = New DataTable()
                            drv = objDbfunctions.FunQry(Strv, DataType.DataTable)
                            ' On the first pass asli is empty and i is 0, so Rows(0) is the
                            ' current row. Later rows are appended with " , ".
                            If drv.Rows.Count > 0 Then
                                For i As Integer = 0 To drv.Rows.Count - 1
                                    If asli = "" Then
                                        asli = drv.Rows(0).Item(0).ToString.Trim
                                    Else
                                        asli = asli & " , " & drv.Rows(i).Item(0).ToString.Trim
                                    End If
                                Next
                            End If


                            ' Lists cost-centre rows of this document whose code_m3 has no match
                            ' in zirgroh_vabaste for the same year, group (code_groh), subgroup
                            ' (code_m), code_m1, code_m2 and code_m3, counting only mappings with
                            ' code_m2 > 0.
                            drv = objDbfunctions.FunQry(" SELECT   r  FROM            Sanad2Delmarkazhazine as a WHERE     (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and       code_m3 not in (select  code_m3 from   zirgroh_vabaste where a.salmali=salmali and a.code_goroh=code_groh and a.code_zirgoroh=code_m  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3 and code_m2>0 )", DataType.DataTable)
                            If drv.Rows.Count > 0 Then
                                For i As Integer = 0 To drv.Rows.Count - 1
                                    If asli = "" Then
                                        asli = drv.Rows(0).Item(0).ToString.Trim
                                    Else
                                        asli = asli & " , " & drv.Rows(i).Item(0).ToString.Trim
                                    End If
                                Next
                            End If


                            ' Runs the same zirgroh_vabaste match directly on the document rows,
                            ' limited to code_goroh = 8.
                            drv = objDbfunctions.FunQry(" SELECT    r   FROM            Sanad2Del as a WHERE   (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and        code_goroh=8 and   code_m3 not in (select  code_m3 from   zirgroh_vabaste where a.salmali=salmali and a.code_goroh=code_groh and a.code_zirgoroh=code_m  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3 and code_m2>0 )", DataType.DataTable)
                            If drv.Rows.Count > 0 Then
                                For i As Integer = 0 To drv.Rows.Count - 1
                                    If asli = "" Then
                                        asli = drv.Rows(0).Item(0).ToString.Trim
                                    Else
                                        asli = asli & " , " & drv.Rows(i).Item(0).ToString.Trim
                                    End If
                                Next
                            End If


                            ' Any row from any of the three queries blocks saving. For example, r
                            ' values 3 and 7 produce the list "3 , 7" in the message.
                            If asli <> "" Then
                                Pmsgbox.ShowMessage(1, "حساب وابسته ردیف های " & asli & " درست انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub


                            End If


                        Catch ex As Exception

                        End Try

                    End If

                    ' control_sh_fish_koli is a further gate. On False the method leaves without
                    ' any message from this code.
                    If control_sh_fish_koli() = False Then Exit Sub


                    Dim dt, dt1 As DataTable
                    dt1 = New DataTable()
                    dt = New DataTable()
                    ' Finds rows that carry an amount but no code_mh, whose account (code_g, k, m,
                    ' t, t2) is flagged ertabat='1' for the same year and keys. This query reads
                    ' Sanad2Del.
                    dt = objDbfunctions.FunQry("SELECT     code_h  FROM         Sanad2Del where  (code_s= '" & Val(TextBox1.Text) & "' ) and (mab_bad>0 or  mab_bas>0)  and ( code_mh='0' or code_mh is null)and code_g in (select code_g from ertabat_zirgroh_vabaste where ertabat='1' and code_g=Sanad2Del.code_g  and code_k=Sanad2Del.code_k and code_m=Sanad2Del.code_m and code_t=Sanad2Del.code_t and code_t2=Sanad2Del.code_t2 and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_s,r", DataType.DataTable)
                    ' The same condition as the group-8 block above (salmali >= 1399 equals > 1398
                    ' for whole years). Here it also requires a code_mh on every group-8 row that
                    ' has an amount.
                    If Not NoeVorod = 1 And NoeMali = 1 And salmali >= 1399 Then
                        ' When the condition is false, dt1 stays the empty table created above, so
                        ' its Rows.Count of 0 adds nothing to the check below.
                        dt1 = objDbfunctions.FunQry("SELECT     code_h  FROM         Sanad2Del where  (code_s= '" & Val(TextBox1.Text) & "' ) and (mab_bad>0 or  mab_bas>0)  and ( code_mh='0' or code_mh is null) and code_g =8  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_s,r", DataType.DataTable)

                    End If
                    ' The code_h values from both queries are merged into one " - "-separated list
                    ' and the save stops. For example, dt giving 101 and dt1 giving 205 yields
                    ' "101 - 205".
                    If dt.Rows.Count > 0 Or dt1.Rows.Count > 0 Then
                        Dim asli = ""

                        If dt.Rows.Count > 0 Then
                            For i = 0 To dt.Rows.Count - 1
                                If i = 0 Then
                                    asli = dt.Rows(i).Item(0).ToString.Trim
                                Else
                                    asli = asli & " - " & dt.Rows(i).Item(0).ToString.Trim
                                End If

                            Next

                        End If


                        If dt1.Rows.Count > 0 Then
                            For i = 0 To dt1.Rows.Count - 1
                                If asli = "" Then
                                    asli = dt1.Rows(i).Item(0).ToString.Trim
                                Else
                                    asli = asli & " - " & dt1.Rows(i).Item(0).ToString.Trim
                                End If

                            Next

                        End If


                        Pmsgbox.ShowMessage(1, "برای کد " & asli & " حساب وابسته انخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                        Exit Sub
                    End If

                    ' Validates the date text in TextBox2. An invalid date reaches the message at
                    ' the end of this block instead of saving.
                    If chek_date(Trim(TextBox2.Text)) = True Then
                        ' When CheckBox1 is unchecked, nothing further happens and no message is
                        ' shown.
                        If CheckBox1.Checked = True Then


                            If Pmsgbox.ShowMessage(1, "آیا می خواهید سند شماره " & TextBox1.Text & " ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


                                ' When sh is True, credit rows in group 1 with code_t > 0, chek =
                                ' 1, shomare = 0 and no sh_atf block saving until a check number
                                ' is entered. shart_bank is appended to the filter as raw SQL
                                ' text.
                                If sh = True Then
                                    dat = objDbfunctions.FunQry(" select code_s from Sanad2Del where salmali='" & id_salmali & "' and mab_bas>0 and code_s='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and code_g=1 " & shart_bank & " and code_t>0 and shomare=0 and (sh_atf=0 or sh_atf is null) and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and chek=1", DataType.DataTable)
                                    If dat.Rows.Count > 0 Then


                                        Pmsgbox.ShowMessage(1, "لطفا شماره چک را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                                        Exit Sub

                                    End If
                                End If

                                ' The flag is set before sabt1 and del_k run, and stays set only
                                ' if the balance check below passes.
                                CheckBox2.Checked = True

                                sabt1()


                                del_k()

                                Dim tarazdt As DataTable
                                ' Sums debit minus credit over all rows of the saved document. For
                                ' example, 1000 debit against 1000 credit gives 0 and passes,
                                ' while 1000 against 900 gives 100 and fails.
                                tarazdt = objDbfunctions.FunQry(" select sum(mab_bad-mab_bas) from  Sanad2Del where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                                If tarazdt.Rows.Count > 0 Then

                                    If Val(tarazdt.Rows(0).Item(0).ToString) = 0 Then
                                    Else

                                        Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " تراز نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                                        ' On imbalance the form is reloaded and the header's taraz
                                        ' and sabt_m are reset to '0', so the document stays
                                        ' unregistered even though sabt1 and del_k have already
                                        ' run.
                                        db_show()

                                        objDbfunctions.FunQry(" update Sanad1Del set taraz='0',sabt_m='0'  where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                                        CheckBox2.Checked = False
                                        Exit Sub
                                    End If
                                Else
                                    Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " تراز نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                                    db_show()

                                    objDbfunctions.FunQry(" update Sanad1Del set taraz='0',sabt_m='0'  where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                                    CheckBox2.Checked = False
                                    Exit Sub
                                End If
                                ' Rows without a code_mh have their code_goroh and code_zirgoroh
                                ' zeroed, so no group link remains on rows lacking a linked
                                ' account.
                                objDbfunctions.FunQry(" update Sanad2Del set  code_goroh='0',code_zirgoroh='0'  where (code_mh='' or code_mh='0' or code_mh is null) and  code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                                ' Ersal is reset to '0' on both the rows and the header each time
                                ' the document is saved.
                                objDbfunctions.FunQry(" update Sanad2Del set  Ersal='0' where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                                objDbfunctions.FunQry(" update Sanad1Del set  Ersal='0' where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                                ' Index 3 tags every row whose noe_atf is blank as an opening
                                ' document with sh_atf = '3'. Any other type removes only that
                                ' exact tag pair, leaving other noe_atf values alone.
                                If ComboBox1.SelectedIndex = 3 Then
                                    objDbfunctions.FunQry(" update Sanad2Del set  noe_atf=N'سند افتتاحیه',sh_atf='3'   where (noe_atf='' or noe_atf is null) and  code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                                Else
                                    objDbfunctions.FunQry(" update Sanad2Del set  noe_atf=N'',sh_atf='0'   where   noe_atf=N'سند افتتاحیه'  and sh_atf='3'  and code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                                End If

                                ' Marks the header registered (sabt_m = '1') and stores the
                                ' description from TextBox3, doubling single quotes to fit the SQL
                                ' literal.
                                objDbfunctions.FunQry(" update Sanad1Del set sabt_m='1' ,  sharh=N'" & Replace(Trim(TextBox3.Text), "'", "''") & "'  where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                                CheckBox2.Checked = True

                                ' sabt_k runs on a separate thread. It receives the keys and
                                ' document number stored in a MyDetailSanad, which is needed
                                ' because TextBox1 is reset right after this.
                                If Val(TextBox1.Text) > 0 Then

                                    Dim my_d As New Form_Main_mali_a1.MyDetailSanad
                                    my_d.code_a = code_a
                                    my_d.code_sh = code_sh
                                    my_d.code_b = code_b
                                    my_d.code_da = code_da
                                    my_d.code_dy = code_dy
                                    my_d.salmali = id_salmali
                                    my_d.code_s = TextBox1.Text.Trim

                                    Dim th As New System.Threading.Thread(AddressOf sabt_k)
                                    th.Start(my_d)

                                End If


                                ' Assigning an empty value and then the same number makes the Text
                                ' actually change, so TextChanged is raised even though the final
                                ' number is unchanged.
                                Dim shsabt As String
                                shsabt = TextBox1.Text

                                TextBox1.Text = ""
                                TextBox1.Text = shsabt

                                ' samat settings for this company key decide what follows. chap =
                                ' 2 calls print(0), chap = 3 calls print(1), and new_sanad = True
                                ' starts a new document.
                                dat = objDbfunctions.FunQry(" select chap,new_sanad from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                                If dat.Rows.Count > 0 Then
                                    If Val(dat.Rows(0).Item(0).ToString) = 2 Then
                                        print(0)

                                    End If
                                    If Val(dat.Rows(0).Item(0).ToString) = 3 Then
                                        print(1)

                                    End If


                                    ' If new_sanad is DBNull, the comparison throws and the
                                    ' exception is ignored, so no new document is started.
                                    Try
                                        If dat.Rows(0).Item(1) = True Then
                                            ' The box passes through a space before Clear, so it
                                            ' ends empty through a real text change even if it was
                                            ' already blank; ne is then called.
                                            TextBox1.Text = " "
                                            TextBox1.Clear()
                                            ne()


                                        End If

                                    Catch ex As Exception

                                    End Try


                                End If

                            End If
                        End If

                    Else


                        ' Reached when chek_date rejects the date in TextBox2. Nothing has been
                        ' written to the database at this point.
                        Pmsgbox.ShowMessage(1, "تاریخ سند شماره " & TextBox1.Text & " معتبر نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                    End If

                Else
                    ' Reached when CheckBox2 is already checked, meaning the document is
                    ' registered, so no save is attempted.
                    Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                End If
            End If
        End If


    End Sub

End Class
