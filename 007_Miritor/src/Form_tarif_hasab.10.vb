' Validates a new or edited tafsili account under the moein picked on the form, then saves it to
' tafsili_hasab for the relevant fiscal years and, optionally, copies it to other offices.
' sabt_tDeh runs a chain of checks against the parent moein, the entered number and the budget
' code. Each failed check shows a message and returns. After a Yes confirmation it does the
' copies, the per-year inserts, the bank detail rows and the Sagf update, in that order.
' Parameterized lookups on the number and budget code go through QryTafsili. The code relies on
' shared class state: code_g, code_k, code_m, code_t, the office key fields code_a to code_dy, and
' a dtab table whose value from the validation stage is read again in the copy loop.
Imports System.Data.SqlClient
Imports Miritor.ClsFunction
Imports Janus.Windows.GridEX
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run top to bottom, and each failure leaves with Exit Sub, so nothing is written
    ''' unless every check passes and the user answers Yes. The parent codes and office key fields
    ''' come from class state set before this is called. TextBoxX1 holds the tafsili number and
    ''' TextBoxX14 the budget code.
    ''' </summary>
    Private Sub sabt_tDeh()

        Dim dtab1 As DataTable
        Dim dtab5 As DataTable
        Dim dtab0 As DataTable
        Dim sql0 As String
        Dim dtab30 As DataTable
        Dim dtab31 As DataTable

        Dim dtab35 As DataTable
        ' moin holds the tail of the budget code for the hundreds check; tafs holds the tail for
        ' the tens check.
        Dim moin As Double
        Dim tafs As Integer

        ' Both the account number and its name are mandatory. Blank or whitespace-only input is
        ' refused, and focus moves to the empty box.
        If Trim(TextBoxX1.Text) = "" Then
            ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا")
            TextBoxX1.Focus()
            Exit Sub
        End If
        If Trim(TextBoxX2.Text) = "" Then
            ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا")
            TextBoxX2.Focus()
            Exit Sub
        End If

        ' A parent must be selected first. code_g and code_k must be at least 1, code_m may be 0
        ' but not negative, and TextBoxX7 must hold text.
        If code_g < 1 Or code_k < 1 Or code_m < 0 Or Trim(TextBoxX7.Text) = "" Then
            ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا")
            Exit Sub


        End If

        If CheckBoxX7.Checked = True Then

            dtab0 = QryTafsili("select code_h from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t =@code_t  and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))
            dtab1 = QryTafsili("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t =@code_t  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))

            dtab5 = QryTafsili("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t =@code_t  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))


            dtab30 = QryTafsili("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_td =@code_t  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))


            If dtab1.Rows.Count > 0 Or dtab0.Rows.Count > 0 Or dtab5.Rows.Count > 0 Or dtab30.Rows.Count > 0 Then

            End If


        End If
        ' Refuses a tafsili under a moein whose row in moein_hasab for this office has noe_vabaste
        ' set to '1'.
        dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "'and code_k ='" & code_k & "' and noe_vabaste='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)

        If dtab.Rows.Count > 0 Then
            ShowMessage(1, "برای حساب معین فوق حساب وابسته تعریف شده است", "خطا")
            Exit Sub

        End If
        ' A moein row flagged g_fahal=1 for this office also blocks adding accounts beneath it.
        dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "'and code_k ='" & code_k & "' and g_fahal=1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)

        If dtab.Rows.Count > 0 Then
            ShowMessage(1, "حساب معین فوق غیر فعال شده است", "خطا")
            Exit Sub

        End If

        ' The next check applies only while the moein has no tafsili rows in this office. In that
        ' case, any use of the moein itself in sanad2, or in daryaft_daramad or daramad_daramad
        ' with code_t_daramad '0', refuses the first tafsili.
        dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)

        If dtab.Rows.Count < 1 Then



            sql0 = ""
            sql0 = sql0 & "SELECT code_m from sanad2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
            ' UNION merges the three lookups into one result, so a single Rows.Count test covers
            ' all of them. The constant columns only give each branch something to return.
            sql0 = sql0 & " union select '1' as a from daryaft_daramad where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & "'and code_m_daramad='" & code_m & "' and code_t_daramad='0'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            sql0 = sql0 & " union select '2' as a from daramad_daramad where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & "'and code_m_daramad='" & code_m & "' and code_t_daramad='0'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

            dtab = objDbfunctions.FunQry(sql0, DataType.DataTable)

            If dtab.Rows.Count > 0 Then
                ShowMessage(1, "حساب معین فوق استفاده شده است", "خطا")
                Exit Sub

            End If
        End If
        Dim dtab11 As New DataTable
        ' Fetches the parent moein's code_boje for the current fiscal year. The budget-code checks
        ' below read its first row, so for groups 6 and 7 the moein must have a row for
        ' id_salmali.
        dtab11 = objDbfunctions.FunQry(" SELECT code_boje  from moein_hasab  where  salmali='" & id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)


        ' These are the group 6 budget code rules. MaxLength only limits further typing, so text
        ' already in the box is still checked by the Len test below.
        If code_g = 6 Then
            If NoeMali = 5 Then
                TextBoxX14.MaxLength = 5
            Else
                TextBoxX14.MaxLength = 4
            End If
            If Trim(TextBoxX14.Text) = "" Then
                ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا")
                TextBoxX14.Focus()
                Exit Sub
            End If
            ' The last three digits must be a round hundred. For example, 21300 Mod 1000 = 300 and
            ' 300 Mod 100 = 0, so it passes; 21350 gives 350 and fails. The code must also be at
            ' least four characters, begin with the same digit as the moein's code_boje, and
            ' differ from that code_boje.
            moin = (Val(TextBoxX14.Text)) Mod (1000)
            If Len(TextBoxX14.Text) < 4 Or moin Mod 100 <> 0 Or Microsoft.VisualBasic.Mid(dtab11.Rows(0).Item(0).ToString, 1, 1) <> Microsoft.VisualBasic.Mid(TextBoxX14.Text, 1, 1) Or Val(dtab11.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text) Then
                ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا")
                TextBoxX14.Focus()
                Exit Sub
            Else
                ' Rejects the budget code if another tafsili in this year and moein already
                ' carries it. Because the query requires code_t to differ from the entered number,
                ' re-saving the same account with its own code is allowed.
                dtab = QryTafsili("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "'  and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>@code_t and code_boje =@code_boje  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))

                If dtab.Rows.Count > 0 Then
                    ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا")
                    TextBoxX14.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' Group 7 with code_k 1 or 2 needs at least five characters and tests the text from the
        ' third character on. For example, 12300 gives 300, and 300 Mod 100 = 0 passes. The first
        ' digit must match the moein's code_boje, and the whole code must not equal it.
        If code_g = 7 And (code_k = 1 Or code_k = 2) Then
            TextBoxX14.MaxLength = 5
            If Trim(TextBoxX14.Text) = "" Then
                ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا")
                TextBoxX14.Focus()
                Exit Sub
            End If
            moin = Val(Microsoft.VisualBasic.Mid(TextBoxX14.Text, 3))
            If Len(TextBoxX14.Text) < 5 Or moin Mod 100 <> 0 Or Microsoft.VisualBasic.Mid(dtab11.Rows(0).Item(0).ToString, 1, 1) <> Microsoft.VisualBasic.Mid(TextBoxX14.Text, 1, 1) Or Val(dtab11.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text) Then
                ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا")
                TextBoxX14.Focus()
                Exit Sub
            Else
                dtab = QryTafsili("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "'  and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>@code_t and code_boje =@code_boje  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))

                If dtab.Rows.Count > 0 Then
                    ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا")
                    TextBoxX14.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' Group 7 with code_k 3 is stricter on the prefix and looser on the tail. The first two
        ' characters must match the moein's code_boje, and the part from the third character must
        ' be a multiple of 10. For example, 12340 gives 340 and passes, while 12345 fails.
        If code_g = 7 And code_k = 3 Then
            TextBoxX14.MaxLength = 5
            If Trim(TextBoxX14.Text) = "" Then
                ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا")
                TextBoxX14.Focus()
                Exit Sub
            End If
            tafs = CInt(Val(Microsoft.VisualBasic.Mid(TextBoxX14.Text, 3)))

            If Len(TextBoxX14.Text) < 5 Or tafs Mod 10 <> 0 Or Microsoft.VisualBasic.Mid(dtab11.Rows(0).Item(0).ToString, 1, 2) <> Microsoft.VisualBasic.Mid(TextBoxX14.Text, 1, 2) Or Val(dtab11.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text) Then
                ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا")
                TextBoxX14.Focus()
                Exit Sub
            Else
                dtab = QryTafsili("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "' and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>@code_t and code_boje =@code_boje  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))

                If dtab.Rows.Count > 0 Then
                    ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا")
                    TextBoxX14.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' Looks up this account's existing row in the current office by number. The result stays
        ' in dtab and is read again by the copy loop. The number is compared through Val, so
        ' leading zeros in the box do not matter.
        dtab = objDbfunctions.FunQry("SELECT code_boje from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "'and code_t ='" & Val(TextBoxX1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
        ' For an existing group 6 or 7 account, the budget code may change only while the account
        ' is unused. Any of these blocks the change: a nonzero balance in boje_kol, postings in
        ' sanad2 on the main columns or on the counterpart columns ending in d, rows in
        ' dasta_chek, or rows in tafsili_hasab2.
        If (code_g = 7 Or code_g = 6) And dtab.Rows.Count > 0 Then
            If Trim(dtab.Rows(0).Item(0).ToString) <> Trim(TextBoxX14.Text) Then
                dtab1 = QryTafsili("select code_h from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t=@code_t and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))

                dtab0 = QryTafsili("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t=@code_t and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))

                dtab5 = QryTafsili("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t=@code_t and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))


                dtab30 = QryTafsili("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_td=@code_t and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))

                dtab35 = QryTafsili("SELECT code_t  from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "'and code_m ='" & code_m & "'  and code_t =@code_t and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))
                If dtab1.Rows.Count > 0 Or dtab0.Rows.Count > 0 Or dtab5.Rows.Count > 0 Or dtab30.Rows.Count > 0 Or dtab35.Rows.Count > 0 Then
                    ShowMessage(1, "کد حساب " & TextBoxX1.Text & " استفاده شده است", "خطا")
                    Exit Sub
                End If
            End If
        End If


        ' Nine lookups over the p_ tables are joined with UNION and run as one query. Any row
        ' means the moein, referenced there with code_t 0, is already used, and the save is
        ' refused. p_ep_hasab is checked twice because it holds two separate sets of account
        ' columns.
        sql0 = ""
        sql0 = sql0 & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql0 = sql0 & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql0 = sql0 & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql0 = sql0 & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql0 = sql0 & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql0 = sql0 & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql0 = sql0 & "  union select '7' from p_shobe where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "


        sql0 = sql0 & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "'and code_ghp='" & code_g & "'and code_mhp='" & code_m & "'and  code_thp =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sql0 = sql0 & "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "'and code_galalhasabh='" & code_g & "'and code_malalhasabh='" & code_m & "'and  code_talalhasabh =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

        dtab31 = New DataTable

        dtab31 = objDbfunctions.FunQry(sql0, DataType.DataTable)

        If dtab31.Rows.Count > 0 Then
            ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا")
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' Only a Yes answer continues. No leaves without writing anything, even though all the
        ' checks have run.
        If ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim comm As New SqlClient.SqlCommand
            comm.Connection = setcon()
            ' Stores the number in the shared code_t field. code_hasab later receives it to build
            ' code_h for accounts outside groups 6 and 7.
            code_t = Val(TextBoxX1.Text)
            ' With CheckBox1 ticked, the account is first copied into the other offices, and then
            ' saved in the current one.
            If CheckBox1.Checked = True Then
                Dim dtab22 As New DataTable
                Dim dtab23 As New DataTable

                ' Lists every dehyari row with sabt '1' whose five key columns do not all equal
                ' the current office, which is every registered office except this one.
                dtab22 = objDbfunctions.FunQry("select code_a,code_sh,code_b,code_da,code_dy from dehyari as a where sabt='1'  and not EXISTS (select code_dy from dehyari where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy   )", DataType.DataTable)
                If dtab22.Rows.Count > 0 Then
                    Dim m As Integer = 0
                    Dim i As Integer = 0
                    For m = 0 To dtab22.Rows.Count - 1
                        ' Each fiscal year defined for that office gets its own copy, as long as
                        ' the parent moein exists there.
                        dtab23 = objDbfunctions.FunQry("select code from sal_mali where   code_a='" & dtab22.Rows(m).Item(0).ToString.Trim & "'  and code_sh='" & dtab22.Rows(m).Item(1).ToString.Trim & "' and code_b='" & dtab22.Rows(m).Item(2).ToString.Trim & "' and code_da='" & dtab22.Rows(m).Item(3).ToString.Trim & "' and code_dy='" & dtab22.Rows(m).Item(4).ToString.Trim & "' ", DataType.DataTable)
                        If dtab23.Rows.Count > 0 Then
                            For i = 0 To dtab23.Rows.Count - 1
                                Dim dtab4 As New DataTable
                                Dim dtab7 As DataTable
                                ' A year and office without the moein get no copy, so a tafsili is
                                ' never created without its parent row.
                                dtab4 = objDbfunctions.FunQry("select salmali  from moein_hasab where salmali='" & Val(dtab23.Rows(i).Item(0).ToString) & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and   code_a='" & dtab22.Rows(m).Item(0).ToString.Trim & "'  and code_sh='" & dtab22.Rows(m).Item(1).ToString.Trim & "' and code_b='" & dtab22.Rows(m).Item(2).ToString.Trim & "' and code_da='" & dtab22.Rows(m).Item(3).ToString.Trim & "' and code_dy='" & dtab22.Rows(m).Item(4).ToString.Trim & "' ", DataType.DataTable)

                                If dtab4.Rows.Count > 0 Then

                                    If code_g = 6 Or code_g = 7 Then
                                        dtab7 = New DataTable

                                        ' For groups 6 and 7, the target is skipped when a tafsili
                                        ' with the same budget code already exists in that year
                                        ' and office. This mirrors the uniqueness check done above
                                        ' for the current office.
                                        dtab7 = QryTafsili("select code_g from tafsili_hasab  where code_boje=@code_boje and   salmali='" & Val(dtab23.Rows(i).Item(0).ToString) & "' and  code_g='" & code_g & "' and code_k='" & code_k & "'   and code_m='" & code_m & "'  and   code_a='" & dtab22.Rows(m).Item(0).ToString.Trim & "'  and code_sh='" & dtab22.Rows(m).Item(1).ToString.Trim & "' and code_b='" & dtab22.Rows(m).Item(2).ToString.Trim & "' and code_da='" & dtab22.Rows(m).Item(3).ToString.Trim & "' and code_dy='" & dtab22.Rows(m).Item(4).ToString.Trim & "' ", Trim(TextBoxX1.Text), Trim(TextBoxX14.Text))
                                        If dtab7.Rows.Count > 0 Then
                                            GoTo tekrari
                                        End If
                                    End If
                                    ' Outside groups 6 and 7, an account that already exists in this office is not copied
                                    ' again.
                                    If code_g <> 6 And code_g <> 7 And dtab.Rows.Count > 0 Then
                                        ' dtab still holds the account-number lookup made before
                                        ' the confirmation, so this condition is the same on every
                                        ' pass. When it is true, no office or year gets a copy.
                                        GoTo tekrari
                                    End If
                                    Dim maxcode_Tafs As String
                                    ' Copies do not reuse the entered number. Each takes the
                                    ' highest code_t under the moein in that year and office and
                                    ' adds one; for example, a maximum of 17 gives 18. For groups
                                    ' outside 6 and 7, code_h is built from this new number.
                                    maxcode_Tafs = objDbfunctions.FunQry(" select max(code_t) as max from tafsili_hasab where salmali=" & Val(dtab23.Rows(i).Item(0).ToString) & "and code_a='" & dtab22.Rows(m).Item(0).ToString().Trim() & "'  and code_sh='" & dtab22.Rows(m).Item(1).ToString().Trim() & "' and code_b='" & dtab22.Rows(m).Item(2).ToString().Trim() & "' and code_da='" & dtab22.Rows(m).Item(3).ToString().Trim & "' and code_dy='" & dtab22.Rows(m).Item(4).ToString().Trim() & "' and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", DataType.Int16).ToString


                                    Dim new_code_t As Integer
                                    new_code_t = Val(maxcode_Tafs) + 1

                                    Dim comm03 As New SqlClient.SqlCommand
                                    comm03.Connection = setcon()
                                    comm03.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"
                                    ' Each copy gets the target year from sal_mali and the target
                                    ' office from the dehyari row. Name, flags, description,
                                    ' budget code and date come from the current form.
                                    comm03.Parameters.AddWithValue("@salmali", Val(dtab23.Rows(i).Item(0).ToString))
                                    comm03.Parameters.AddWithValue("@code_g", code_g)
                                    comm03.Parameters.AddWithValue("@code_k", code_k)
                                    comm03.Parameters.AddWithValue("@code_m", code_m)
                                    comm03.Parameters.AddWithValue("@code_t", new_code_t)

                                    ' Replaces the Arabic yeh (U+064A) with the Persian yeh
                                    ' (U+06CC), so names are stored with one form of the letter.
                                    ' Every insert and update in this method applies the same
                                    ' replacement.
                                    comm03.Parameters.AddWithValue("@name_t", (Trim(TextBoxX2.Text)).Replace("ي", "ی"))
                                    comm03.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))

                                    comm03.Parameters.AddWithValue("@m_h", 0)
                                    comm03.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))

                                    comm03.Parameters.AddWithValue("@code_a", dtab22.Rows(m).Item(0).ToString().Trim())
                                    comm03.Parameters.AddWithValue("@code_sh", dtab22.Rows(m).Item(1).ToString().Trim())
                                    comm03.Parameters.AddWithValue("@code_b", dtab22.Rows(m).Item(2).ToString().Trim())
                                    comm03.Parameters.AddWithValue("@code_da", dtab22.Rows(m).Item(3).ToString().Trim())
                                    comm03.Parameters.AddWithValue("@code_dy", dtab22.Rows(m).Item(4).ToString().Trim())
                                    ' Groups 6 and 7 store the budget code as code_h. Other groups
                                    ' get a code built by code_hasab from the parent codes and the
                                    ' new number.
                                    If code_g = 6 Or code_g = 7 Then
                                        comm03.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                    Else
                                        comm03.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, new_code_t, 0)))
                                    End If
                                    comm03.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                    comm03.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                                    comm03.Parameters.AddWithValue("@DateSabt", date_roze)

                                    Try
                                        ' A failed copy is reported, and the loops continue with
                                        ' the next year or office.
                                        comm03.ExecuteNonQuery()
                                    Catch ex As Exception
                                        ShowMessage(1, ex.Message, "خطا")
                                    End Try
                                End If
' Target of the skips above. It sits just before Next, so a skipped year moves straight on to the
' next one.
tekrari:
                            Next
                        End If
                    Next

                End If
            End If
            Dim s As Integer = 0
            ' Saves the account for each fiscal year in dtSal. Groups 6 and 7 are written only for
            ' set_data.id_salmali; every other group goes into each listed year.
            For s = 0 To dtSal.Rows.Count - 1


                If ((code_g = 6 Or code_g = 7) And set_data.id_salmali = Val(dtSal.Rows(s).Item(0).ToString)) Or (code_g <> 6 And code_g <> 7) Then

                    Dim comm0 As New SqlClient.SqlCommand
                    comm0.Connection = setcon()

                    comm0.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"
                    comm0.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(s).Item(0).ToString))
                    comm0.Parameters.AddWithValue("@code_g", code_g)
                    comm0.Parameters.AddWithValue("@code_k", code_k)
                    comm0.Parameters.AddWithValue("@code_m", code_m)

                    ' Unlike the copies, the current office keeps the number the user typed.
                    comm0.Parameters.AddWithValue("@code_t", Trim(TextBoxX1.Text))

                    comm0.Parameters.AddWithValue("@name_t", (Trim(TextBoxX2.Text)).Replace("ي", "ی"))

                    comm0.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))

                    comm0.Parameters.AddWithValue("@m_h", 0)
                    comm0.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))

                    ' The office key here comes from set_data rather than from the code_a to
                    ' code_dy fields used in the checks.
                    comm0.Parameters.AddWithValue("@code_a", set_data.code_a)
                    comm0.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    comm0.Parameters.AddWithValue("@code_b", set_data.code_b)
                    comm0.Parameters.AddWithValue("@code_da", set_data.code_da)
                    comm0.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    If code_g = 6 Or code_g = 7 Then
                        comm0.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                    Else
                        comm0.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                    End If
                    comm0.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                    ' code_boje is stored for every group. For groups 6 and 7, the same text also
                    ' goes into code_h.
                    comm0.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                    comm0.Parameters.AddWithValue("@DateSabt", date_roze)

                    Try


                        ' If the insert throws for any reason, the catch block turns the save into
                        ' an update of the row with the same number in this office.
                        comm0.ExecuteNonQuery()

                    Catch ex As Exception
                        Dim comm1 As New SqlClient.SqlCommand
                        comm1.Connection = setcon()
                        If CheckBox1.Checked = True Then
                            ' The update filter has no salmali term. It therefore rewrites name,
                            ' description, flags, nature and code_h in every year's row of this
                            ' account for the office, not only the year whose insert failed.
                            comm1.CommandText = "  update tafsili_hasab set name_t=@name_t,sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_h=@code_h,DateSabt=@DateSabt where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t=@code_t and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                        Else
                            comm1.CommandText = " update tafsili_hasab set name_t=@name_t,sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_h=@code_h,DateSabt=@DateSabt where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t=@code_t and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"

                        End If
                        comm1.CommandType = CommandType.Text

                        comm1.Parameters.AddWithValue("@name_t", (Trim(TextBoxX2.Text)).Replace("ي", "ی"))
                        comm1.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                        comm1.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))

                        comm1.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                        comm1.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                        If code_g = 6 Or code_g = 7 Then
                            comm1.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                        Else
                            ' code_hasab receives the shared code_t set before the loop, so the
                            ' rebuilt code_h follows the typed number.
                            comm1.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                        End If
                        comm1.Parameters.AddWithValue("@DateSabt", date_roze)
                        comm1.Parameters.AddWithValue("@code_t", Trim(TextBoxX1.Text))
                        comm1.ExecuteNonQuery()
                    End Try

                End If
            Next

            ' Bank details are saved only when the bank form's t8 box has text. Existing
            ' moshakhasat_bank rows for this account in the current office are deleted first. Then
            ' one row per year is inserted under the same year rule as above, so saving again
            ' replaces the bank rows instead of adding more.
            If Trim(Form_tarif_hasab_Bank.t8.Text) <> "" Then
                Dim s1 As Integer = 0

                Dim dtab2 As New DataTable
                objDbfunctions.FunQry("delete from moshakhasat_bank where   code_g=" & code_g & " and code_k=" & code_k & "  and code_m=" & code_m & " and code_t=" & Val(TextBoxX1.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                For s1 = 0 To dtSal.Rows.Count - 1
                    If ((code_g = 6 Or code_g = 7) And set_data.id_salmali = Val(dtSal.Rows(s1).Item(0).ToString)) Or (code_g <> 6 And code_g <> 7) Then
                        Dim comm0 As New SqlClient.SqlCommand
                        comm0.Connection = setcon()
                        comm0.CommandText = "insert into moshakhasat_bank(salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek ,  code_a, code_sh, code_b, code_da, code_dy)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_shobe,@shomare_hesab,@name_hesab,@noe_hasab,@format_chap_chek,@chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        comm0.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(s1).Item(0).ToString))
                        comm0.Parameters.AddWithValue("@code_g", code_g)
                        comm0.Parameters.AddWithValue("@code_k", code_k)
                        comm0.Parameters.AddWithValue("@code_m", code_m)
                        comm0.Parameters.AddWithValue("@code_t", Trim(TextBoxX1.Text))
                        ' code_t2 is always 0 for rows saved from this form.
                        comm0.Parameters.AddWithValue("@code_t2", 0)
                        comm0.Parameters.AddWithValue("@code_shobe", Val(Form_tarif_hasab_Bank.t3.Text))
                        comm0.Parameters.AddWithValue("@shomare_hesab", Trim(Form_tarif_hasab_Bank.t7.Text))
                        comm0.Parameters.AddWithValue("@name_hesab", Trim(Form_tarif_hasab_Bank.t8.Text))
                        ' The SelectedIndex of the two combo boxes is stored as noe_hasab and
                        ' format_chap_chek, so the stored numbers depend on the order of those
                        ' combo items.
                        comm0.Parameters.AddWithValue("@noe_hasab", Val(Form_tarif_hasab_Bank.c1.SelectedIndex))
                        comm0.Parameters.AddWithValue("@format_chap_chek", Val(Form_tarif_hasab_Bank.c2.SelectedIndex))
                        Dim chk As Boolean
                        chk = Form_tarif_hasab_Bank.ch1.Checked
                        comm0.Parameters.AddWithValue("@chek", chk)
                        comm0.Parameters.AddWithValue("@code_a", set_data.code_a)
                        comm0.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        comm0.Parameters.AddWithValue("@code_b", set_data.code_b)
                        comm0.Parameters.AddWithValue("@code_da", set_data.code_da)
                        comm0.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        Try


                            ' sabt_tanzimatfish runs after each successful bank insert, so it may
                            ' run once per year. A failed insert skips it and shows the error
                            ' instead.
                            comm0.ExecuteNonQuery()
                            sabt_tanzimatfish()

                        Catch ex As Exception
                            ShowMessage(1, ex.Message, "خطا")
                        End Try

                    End If
                Next
            End If

            ' Sets Sagf on the current year's row in both tafsili_hasab and tafsili_hasab2 for
            ' this office. Before Val, the amount loses its Latin and Arabic commas; for example,
            ' 1,250,000 becomes 1250000. Text that Val cannot read becomes 0.
            If CheckBox1.Checked = False Then

                QryTafsili(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t=@code_t and code_m='" & code_m & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", TextBoxX1.Text, Trim(TextBoxX14.Text))
                QryTafsili(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t=@code_t and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", TextBoxX1.Text, Trim(TextBoxX14.Text))
            Else
                QryTafsili(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t=@code_t and code_m='" & code_m & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", TextBoxX1.Text, Trim(TextBoxX14.Text))
                QryTafsili(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_t=@code_t and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", TextBoxX1.Text, Trim(TextBoxX14.Text))

            End If

            ' The grid refresh and the form reset happen only after a confirmed save.
            db_tafsli_show()
            reset_tafsili()

        End If

    End Sub

    Private Function QryTafsili(ByVal sql As String, ByVal codeT As String, ByVal codeBoje As String) As DataTable
        Dim comm As New SqlCommand(sql, setcon())
        comm.Parameters.AddWithValue("@code_t", codeT)
        comm.Parameters.AddWithValue("@code_boje", codeBoje)
        Dim result As New DataTable
        Using adapter As New SqlDataAdapter(comm)
            adapter.Fill(result)
        End Using
        Return result
    End Function




End Class
