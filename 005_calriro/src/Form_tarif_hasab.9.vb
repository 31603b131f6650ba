' Validates a new or edited detail account (a tafsili_hasab row) under the parent picked in the
' form fields code_g, code_k and code_m, then saves it, with every query scoped to the five
' organisation codes held in set_data. sabt_tDeh runs its checks in a fixed order; the first one
' that fails shows an error through Pmsgbox and leaves, so nothing is written until all checks
' pass and the user confirms. It then inserts or updates the row for each fiscal year in dtSal,
' can copy the account into other registered dehyari organisations, and rewrites the bank details
' taken from Form_tarif_hasab_Bank1. QryTable runs the statements that take named parameters, and
' objDbfunctions.FunQry runs the rest; the shared dtab and the code_t field carry values from
' earlier steps to later ones. Option Compare Text makes the = and <> string comparisons here
' text-based and case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Fensaro

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

#Region "Sub"

    ''' <summary>
    ''' Runs a statement on a connection from ClsFunction.setcon() and returns any rows it produces
    ''' as a new DataTable. It serves both the SELECT checks and the Sagf UPDATEs near the end of
    ''' sabt_tDeh, whose returned table is simply discarded.
    ''' </summary>
    Private Function QryTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim cmdq As New SqlCommand(sql, ClsFunction.setcon())
        ' The ParamArray is read as name/value pairs. For example, ("@code_t", "12", "@code_boje",
        ' "31250") has Length 4, so n takes 0 and 2 and two parameters are added. With an odd
        ' count, the last value has no partner and is skipped. With no values, the loop does not
        ' run and the statement goes out with no parameters.
        For n As Integer = 0 To values.Length - 2 Step 2
            cmdq.Parameters.AddWithValue(CStr(values(n)), values(n + 1))
        Next
        Dim tb As New DataTable
        ' Fill executes the command and loads whatever result set comes back. A statement that
        ' returns no rows, such as an UPDATE, still takes effect and leaves tb empty.
        Using da As New SqlDataAdapter(cmdq)
            da.Fill(tb)
        End Using
        Return tb
    End Function

    ''' <summary>
    ''' Validates the entered detail account against its parent (code_g, code_k, code_m) and saves
    ''' it. Several later steps read dtab or code_t as set by earlier steps, so moving a step
    ''' changes what the later ones see.
    ''' </summary>
    Private Sub sabt_tDeh()
        ' The account code (TextBoxX1) and name (TextBoxX2) must not be blank after trimming. The
        ' blank box gets the focus so the user can correct it.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus() : Exit Sub
        End If
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus() : Exit Sub
        End If

        ' A parent must be chosen. Group and kol codes must be at least 1, while a moein code of 0
        ' is accepted, and TextBoxX7 must also be filled. VB's Or evaluates every operand, which
        ' does no harm here because each one is a plain comparison.
        If code_g < 1 Or code_k < 1 Or code_m < 0 Or Trim(TextBoxX7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If CheckBoxX7.Checked = True Then
            Dim dsanad As DataTable = QryTable("select code_h from boje_kol where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t =@code_t  and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text))
            Dim dsanad2 As DataTable = QryTable("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t =@code_t  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text))
            Dim ddasta As DataTable = QryTable("select * from dasta_chek where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t =@code_t  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text))
            Dim dsanad22 As DataTable = QryTable("select code_h from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td =@code_t  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text))
            If dsanad.Rows.Count > 0 Or dsanad2.Rows.Count > 0 Or ddasta.Rows.Count > 0 Or dsanad22.Rows.Count > 0 Then

            End If

        End If
        'ــــــــــــــــــــوابستگی معین_ــــــــــــــــــــــ
        dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and noe_vabaste='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' dtab now holds the parent moein_hasab row if it is flagged noe_vabaste='1'. The message
        ' says a dependent account is already defined for that moein account, so no detail account
        ' is added beneath it.
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای حساب معین فوق حساب وابسته تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and g_fahal=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' The same parent row with g_fahal=1 is also refused. The message reports the moein
        ' account as deactivated.
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حساب معین فوق غیر فعال شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        'ــــــــــــــــــــــــــــــــــــــــــتفظیلی_ــــــــــــــ
        dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' If the parent has no detail rows yet, this account would be its first, and the parent
        ' must not already be used on its own. The UNION looks for the parent in sanad2, and with
        ' code_t_daramad='0' in daryaft_daramad and daramad_daramad. Only whether any row comes
        ' back matters, so UNION dropping duplicates does not change the outcome. When detail rows
        ' already exist, this check is skipped entirely.
        If dtab.Rows.Count < 1 Then
            Dim sql As String = ""
            sql += "SELECT code_m from sanad2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sql += " union select '1' as a from daryaft_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad='0'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
            sql += " union select '2' as a from daramad_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad='0'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
            dtab = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حساب معین فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        Dim dt As New DataTable
        ' Reads the parent's code_boje for the current fiscal year, set_data.id_salmali. The
        ' budget-code checks for groups 6 and 7 below compare the entry with the first row of this
        ' result.
        dt = objDbfunctions.FunQry(" SELECT code_boje  from moein_hasab  where  salmali='" & set_data.id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' Group 6, with any kol, needs a budget code in TextBoxX14. Changing MaxLength only limits
        ' further typing; text already in the box is not shortened.
        If code_g = 6 Then
            ' The length limit depends on set_narmafzar.NoeMali: 5 characters when it is 5,
            ' otherwise 4.
            If set_narmafzar.NoeMali = 5 Then TextBoxX14.MaxLength = 5 Else TextBoxX14.MaxLength = 4
            If Trim(TextBoxX14.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus() : Exit Sub
            End If
            ' Mod 1000 keeps the last three digits of the numeric value. The test below then
            ' requires the last two of those digits to be zero.
            Dim Abasham1 As Double = Val(TextBoxX14.Text) Mod 1000
            ' The code is rejected if it is shorter than 4 characters, does not end in 00, has a
            ' first character different from the parent's code_boje, or has the same numeric value
            ' as the parent. Example: parent 1000 and entry "1200" give length 4, 1200 Mod 1000 =
            ' 200 and 200 Mod 100 = 0, the first characters are both '1', and 1200 ≠ 1000, so the
            ' code is accepted. "1210" fails on the 10, and "1000" fails because it equals the
            ' parent.
            If Len(TextBoxX14.Text) < 4 Or Abasham1 Mod 100 <> 0 Or Mid(dt.Rows(0).Item(0).ToString, 1, 1) <> Mid(TextBoxX14.Text, 1, 1) Or Val(dt.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text) Then
                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus() : Exit Sub
            End If
            ' The budget code must be unique among the detail accounts of this parent in the
            ' current fiscal year. The code_t <> @code_t term leaves out the account being saved,
            ' so re-saving an existing account with its own code_boje passes.
            dtab = QryTable("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "'  and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>@code_t and code_boje =@code_boje  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text), "@code_boje", Trim(TextBoxX14.Text))
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus() : Exit Sub
            End If
        End If
        ' Group 7 with kol 1 or 2 always allows five characters, whatever NoeMali is.
        If code_g = 7 And (code_k = 1 Or code_k = 2) Then
            TextBoxX14.MaxLength = 5
            If Trim(TextBoxX14.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus() : Exit Sub
            End If
            ' Mid(text, 3) takes everything from the third character on. Example: "12300" gives
            ' "300", and 300 Mod 100 = 0 passes; "12345" gives 345, which leaves 45 and is
            ' rejected.
            Dim Abasham2 As Double = Val(Mid(TextBoxX14.Text, 3))
            ' The code must also be at least 5 characters long, share its first character with the
            ' parent's code_boje, and differ from the parent in value.
            If Len(TextBoxX14.Text) < 5 Or Abasham2 Mod 100 <> 0 Or Mid(dt.Rows(0).Item(0).ToString, 1, 1) <> Mid(TextBoxX14.Text, 1, 1) Or Val(dt.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text) Then
                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus() : Exit Sub
            End If
            ' This is the same uniqueness check as for group 6: another account under this parent
            ' in this year that already holds the code blocks the save.
            dtab = QryTable("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "'  and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>@code_t and code_boje =@code_boje  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text), "@code_boje", Trim(TextBoxX14.Text))
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus() : Exit Sub
            End If
        End If
        ' Group 7 with kol 3 has a stricter prefix rule (the first two characters must match the
        ' parent's) and a looser suffix rule (the code need only end in 0). Group 7 with any other
        ' kol gets no budget-code check at all.
        If code_g = 7 And code_k = 3 Then
            TextBoxX14.MaxLength = 5
            If Trim(TextBoxX14.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus() : Exit Sub
            End If
            Dim AbashamSHahrdari As Integer

            ' Val returns a Double, which is converted implicitly to the Integer. Example: parent
            ' 31000 and entry "31250" give "250" from the third character, and 250 Mod 10 = 0;
            ' "31" matches "31" and 31250 ≠ 31000, so the code is accepted. "31255" fails on the
            ' 5.
            AbashamSHahrdari = Val(Mid(TextBoxX14.Text, 3))

            If Len(TextBoxX14.Text) < 5 Or AbashamSHahrdari Mod 10 <> 0 Or Mid(dt.Rows(0).Item(0).ToString, 1, 2) <> Mid(TextBoxX14.Text, 1, 2) Or Val(dt.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text) Then
                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus() : Exit Sub
            End If
            ' Uniqueness is checked within this parent and fiscal year, leaving out the account's
            ' own code, as in the other two groups.
            dtab = QryTable("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "' and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t <>@code_t and code_boje =@code_boje  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text), "@code_boje", Trim(TextBoxX14.Text))
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus() : Exit Sub
            End If
        End If
        ' Fetches the stored code_boje of this very account, matched on the numeric value of the
        ' entered code. This dtab is kept and read again in the copy loop below to tell whether
        ' the account already exists in the current organisation.
        dtab = objDbfunctions.FunQry("SELECT code_boje from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' For groups 6 and 7, an existing account whose budget code is being changed must be
        ' unused. A new account, or one whose code is unchanged, skips these queries.
        If (code_g = 7 Or code_g = 6) And dtab.Rows.Count > 0 Then
            If Trim(dtab.Rows(0).Item(0).ToString) <> Trim(TextBoxX14.Text) Then
                'ـــــــــــــــــــــــــــــــــــــــــوابستگی ــــــــــــــ
                Dim dsanad As DataTable = QryTable("select code_h from boje_kol where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t=@code_t and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text))
                Dim dsanad2 As DataTable = QryTable("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t=@code_t and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text))
                Dim ddasta As DataTable = QryTable("select * from dasta_chek where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t=@code_t and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text))
                Dim dsanad22 As DataTable = QryTable("select code_h from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td=@code_t and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text))
                Dim deb As DataTable = QryTable("SELECT code_t  from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "'  and code_t =@code_t and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@code_t", Trim(TextBoxX1.Text))
                ' Any of these blocks the change: a boje_kol row with a non-zero sum_mande, a
                ' sanad2 posting on the account itself or in its code_kd/code_gd/code_md/code_td
                ' columns, a dasta_chek row, or a tafsili_hasab2 row.
                If dsanad.Rows.Count > 0 Or dsanad2.Rows.Count > 0 Or ddasta.Rows.Count > 0 Or dsanad22.Rows.Count > 0 Or deb.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
        End If
        ' Checks the payroll tables; the message says the code is used in the payroll system.
        ' Every branch matches the parent triple with the detail column (code_t, code_thp or
        ' code_talalhasabh) equal to 0, which means rows that point at the parent moein itself.
        ' p_ep_hasab is searched twice, once under each of its two column sets.
        Dim sql1 As String = ""
        sql1 += " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql1 += "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql1 += "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql1 += "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql1 += "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql1 += "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql1 += "  union select '7' from p_shobe where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and  code_t =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql1 += "  union select '8' from p_ep_hasab where code_khp='" & code_k & "' and code_ghp='" & code_g & "' and code_mhp='" & code_m & "' and  code_thp =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        sql1 += "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "' and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & code_m & "' and  code_talalhasabh =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        Dim dt2 As New DataTable
        dt2 = objDbfunctions.FunQry(sql1, ClsFunction.DataType.DataTable)
        ' Any hit blocks the save and puts the focus on the account code box.
        If dt2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' The user is asked to confirm only after every check has passed. Answering No leaves
        ' without writing anything.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            Dim cmd As New SqlCommand
            cmd.Connection = ClsFunction.setcon()
            ' code_t must be set here, before code_hasab reads it in the save loop to build code_h
            ' for groups other than 6 and 7.
            code_t = Val(TextBoxX1.Text)

            ' With CheckBox1 ticked, the account is also copied into other organisations before
            ' being saved in the current one.
            If CheckBox1.Checked = True Then

                Dim dt3 As New DataTable
                Dim dt4 As New DataTable

                ' dt3 lists the dehyari rows with sabt='1' other than the current organisation.
                ' The NOT EXISTS subquery matches a row exactly when all five of its codes equal
                ' set_data's, so only the current organisation drops out.
                dt3 = objDbfunctions.FunQry("select code_a,code_sh,code_b,code_da,code_dy from dehyari as a where sabt='1'  and not EXISTS (select code_dy from dehyari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy   )", ClsFunction.DataType.DataTable)
                If dt3.Rows.Count > 0 Then
                    Dim ph1 As Integer = 0
                    Dim ph2 As Integer = 0
                    For ph1 = 0 To dt3.Rows.Count - 1
                        ' dt4 holds every fiscal year (sal_mali.code) recorded for that
                        ' organisation, and each year is handled on its own.
                        dt4 = objDbfunctions.FunQry("select code from sal_mali where   code_a='" & dt3.Rows(ph1).Item(0).ToString.Trim & "'  and code_sh='" & dt3.Rows(ph1).Item(1).ToString.Trim & "' and code_b='" & dt3.Rows(ph1).Item(2).ToString.Trim & "' and code_da='" & dt3.Rows(ph1).Item(3).ToString.Trim & "' and code_dy='" & dt3.Rows(ph1).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                        If dt4.Rows.Count > 0 Then
                            For ph2 = 0 To dt4.Rows.Count - 1
                                Dim dtsalmali As DataTable = objDbfunctions.FunQry("select salmali  from moein_hasab where salmali='" & Val(dt4.Rows(ph2).Item(0).ToString) & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and   code_a='" & dt3.Rows(ph1).Item(0).ToString.Trim & "'  and code_sh='" & dt3.Rows(ph1).Item(1).ToString.Trim & "' and code_b='" & dt3.Rows(ph1).Item(2).ToString.Trim & "' and code_da='" & dt3.Rows(ph1).Item(3).ToString.Trim & "' and code_dy='" & dt3.Rows(ph1).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                                ' A copy is made only where the parent moein exists in that
                                ' organisation and year; otherwise that year is skipped.
                                If dtsalmali.Rows.Count > 0 Then
                                    If code_g = 6 Or code_g = 7 Then
                                        Dim dt54 As New DataTable
                                        ' For groups 6 and 7, the copy is skipped if a detail
                                        ' account under the same parent there already carries the
                                        ' entered budget code.
                                        dt54 = QryTable("select code_g from tafsili_hasab  where code_boje=@code_boje and   salmali='" & Val(dt4.Rows(ph2).Item(0).ToString) & "' and  code_g='" & code_g & "' and code_k='" & code_k & "'   and code_m='" & code_m & "'  and   code_a='" & dt3.Rows(ph1).Item(0).ToString.Trim & "'  and code_sh='" & dt3.Rows(ph1).Item(1).ToString.Trim & "' and code_b='" & dt3.Rows(ph1).Item(2).ToString.Trim & "' and code_da='" & dt3.Rows(ph1).Item(3).ToString.Trim & "' and code_dy='" & dt3.Rows(ph1).Item(4).ToString.Trim & "' ", "@code_boje", Trim(TextBoxX14.Text))
                                        If dt54.Rows.Count > 0 Then Continue For
                                    End If
                                    ' Outside groups 6 and 7, an account that already exists in this organisation is not
                                    ' copied again.
                                    If code_g <> 6 And code_g <> 7 And dtab.Rows.Count > 0 Then Continue For
                                    ' The copy does not reuse the entered code. It takes the
                                    ' highest code_t under the parent in that organisation and
                                    ' year and adds one, so a maximum of 4 gives code_t1 = 5.
                                    Dim dtMax_t As Object = objDbfunctions.FunQry(" select max(code_t) as max from tafsili_hasab where salmali=" & Val(dt4.Rows(ph2).Item(0).ToString) & "and code_a='" & dt3.Rows(ph1).Item(0).ToString.Trim & "'  and code_sh='" & dt3.Rows(ph1).Item(1).ToString.Trim & "' and code_b='" & dt3.Rows(ph1).Item(2).ToString.Trim & "' and code_da='" & dt3.Rows(ph1).Item(3).ToString.Trim & "' and code_dy='" & dt3.Rows(ph1).Item(4).ToString.Trim & "' and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16)
                                    Dim code_t1 As Integer = Val(dtMax_t.ToString) + 1
                                    Dim cmd3 As New SqlCommand
                                    cmd3.Connection = ClsFunction.setcon()
                                    ' This uses the same columns as the main insert in the save
                                    ' loop, but the organisation codes come from the dt3 row and
                                    ' code_t comes from code_t1.
                                    cmd3.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"

                                    cmd3.Parameters.AddWithValue("@salmali", Val(dt4.Rows(ph2).Item(0).ToString))
                                    cmd3.Parameters.AddWithValue("@code_g", code_g)
                                    cmd3.Parameters.AddWithValue("@code_k", code_k)
                                    cmd3.Parameters.AddWithValue("@code_m", code_m)
                                    cmd3.Parameters.AddWithValue("@code_t", code_t1)
                                    ' Arabic yeh (ي) is replaced with Persian yeh (ی). Every
                                    ' insert and update of name_t in this method does the same, so
                                    ' stored names use a single form.
                                    cmd3.Parameters.AddWithValue("@name_t", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                                    cmd3.Parameters.AddWithValue("@g_fahal", Val((CheckBoxX7.Checked)))
                                    cmd3.Parameters.AddWithValue("@m_h", 0)
                                    cmd3.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                                    cmd3.Parameters.AddWithValue("@code_a", dt3.Rows(ph1).Item(0).ToString)
                                    cmd3.Parameters.AddWithValue("@code_sh", dt3.Rows(ph1).Item(1).ToString)
                                    cmd3.Parameters.AddWithValue("@code_b", dt3.Rows(ph1).Item(2).ToString)
                                    cmd3.Parameters.AddWithValue("@code_da", dt3.Rows(ph1).Item(3).ToString)
                                    cmd3.Parameters.AddWithValue("@code_dy", dt3.Rows(ph1).Item(4).ToString)
                                    ' Groups 6 and 7 store the budget code as code_h. Other groups
                                    ' build code_h with code_hasab from the copy's own code_t1, so
                                    ' it matches the number actually inserted.
                                    If code_g = 6 Or code_g = 7 Then
                                        cmd3.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                    Else
                                        cmd3.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t1, 0)))
                                    End If
                                    cmd3.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                    cmd3.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                                    cmd3.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                                    ' A copy insert that throws is dropped with no message, and
                                    ' the loops go on to the next year or organisation.
                                    Try
                                        cmd3.ExecuteNonQuery()
                                    Catch ex As Exception

                                    End Try
                                End If
                            Next
                        End If

                    Next
                End If
            End If
            'ــــــــــــــــــ سرفصل حسابهای جاری _ــــــــــــــــــــــــ
            'ـــــــــــــــــ ثبت اطلاعات به صورت خودکار ــــــــــــــــــ
            For i As Integer = 0 To dtSal.Rows.Count - 1
                ' And binds tighter than Or, so this reads as (group 6 or 7 and the current fiscal
                ' year) Or (any other group). Groups 6 and 7 are saved only for the current year;
                ' every other group is saved for each year in dtSal. Example: with dtSal holding
                ' years 1 and 2 and the current year 2, group 6 writes one row (year 2) and group
                ' 3 writes two.
                If (code_g = 6 Or code_g = 7) And set_data.id_salmali = Val(dtSal.Rows(i).Item(0).ToString) Or (code_g <> 6 And code_g <> 7) Then
                    Dim cmd2 As New SqlCommand
                    cmd2.Connection = ClsFunction.setcon()
                    cmd2.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"

                    cmd2.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(i).Item(0).ToString))
                    cmd2.Parameters.AddWithValue("@code_g", code_g)
                    cmd2.Parameters.AddWithValue("@code_k", code_k)
                    cmd2.Parameters.AddWithValue("@code_m", code_m)
                    ' code_t is stored from the trimmed text of the box, while code_h below is
                    ' built from the numeric code_t field.
                    cmd2.Parameters.AddWithValue("@code_t", Trim(TextBoxX1.Text))
                    cmd2.Parameters.AddWithValue("@name_t", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                    cmd2.Parameters.AddWithValue("@g_fahal", Val((CheckBoxX7.Checked)))
                    cmd2.Parameters.AddWithValue("@m_h", 0)
                    cmd2.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                    cmd2.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd2.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd2.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    If code_g = 6 Or code_g = 7 Then
                        cmd2.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                    Else
                        cmd2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                    End If
                    cmd2.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                    cmd2.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                    cmd2.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    ' An insert that throws for any reason is taken to mean the row exists and
                    ' becomes an update; when no row is there, the insert's error is reported. An
                    ' exception from that update is not caught here and leaves the method.
                    Try
                        cmd2.ExecuteNonQuery()

                    Catch ex As Exception
                        ' The update rewrites name, sharh, g_fahal, maheat_h, code_h and DateSabt
                        ' on the row matching this year, parent and code in the current
                        ' organisation.
                        Dim cmd222 As New SqlCommand
                        cmd222.Connection = ClsFunction.setcon()
                        ' With copying on, this update is still limited to this organisation: the
                        ' copies elsewhere carry codes of their own.
                        If CheckBox1.Checked = True Then
                            cmd222.CommandText = " update tafsili_hasab set name_t=@name_t,sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_h=@code_h,DateSabt=@DateSabt where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t=@code_t and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                        Else
                            cmd222.CommandText = " update tafsili_hasab set name_t=@name_t,sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_h=@code_h,DateSabt=@DateSabt where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t=@code_t and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                        End If

                        cmd222.CommandType = CommandType.Text
                        cmd222.Parameters.AddWithValue("@name_t", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                        cmd222.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                        cmd222.Parameters.AddWithValue("@g_fahal", Val((CheckBoxX7.Checked)))
                        cmd222.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                        cmd222.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                        If code_g = 6 Or code_g = 7 Then
                            cmd222.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                        Else
                            cmd222.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, 0)))
                        End If
                        cmd222.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                        cmd222.Parameters.AddWithValue("@code_t", Trim(TextBoxX1.Text))
                        ' ExecuteNonQuery returns the number of rows changed. A result of 0 means
                        ' no matching row exists, so the insert failed for some other reason, and
                        ' the insert's own message is shown.
                        If cmd222.ExecuteNonQuery() = 0 Then
                            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                    End Try
                End If
            Next
            ' Bank details are written only when the bank form's t8 field (stored as name_hesab)
            ' is not blank.
            If Trim(Form_tarif_hasab_Bank1.t8.Text) <> "" Then
                Dim dt_moshakhase_bank As New DataTable
                ' Every existing bank row for this account in the current organisation is deleted
                ' first, across all fiscal years since salmali is not in the filter. Each save
                ' therefore replaces the bank details instead of adding to them.
                objDbfunctions.FunQry("delete from moshakhasat_bank where   code_g=" & code_g & " and code_k=" & code_k & "  and code_m=" & code_m & " and code_t=" & Val(TextBoxX1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                For i As Integer = 0 To dtSal.Rows.Count - 1
                    ' The same year rule as the save loop applies: groups 6 and 7 only for the
                    ' current year, every other group for each dtSal year.
                    If (code_g = 6 Or code_g = 7) And set_data.id_salmali = Val(dtSal.Rows(i).Item(0).ToString) Or (code_g <> 6 And code_g <> 7) Then
                        Dim cmd_bm As New SqlCommand
                        cmd_bm.Connection = ClsFunction.setcon()
                        cmd_bm.CommandText = "insert into moshakhasat_bank(ShSheba,salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek ,  code_a, code_sh, code_b, code_da, code_dy)values(@ShSheba,@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_shobe,@shomare_hesab,@name_hesab,@noe_hasab,@format_chap_chek,@chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

                        cmd_bm.Parameters.AddWithValue("@ShSheba", Trim(Form_tarif_hasab_Bank1.TShSheba.Text))
                        cmd_bm.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(i).Item(0).ToString))
                        cmd_bm.Parameters.AddWithValue("@code_g", code_g)
                        cmd_bm.Parameters.AddWithValue("@code_k", code_k)
                        cmd_bm.Parameters.AddWithValue("@code_m", code_m)
                        cmd_bm.Parameters.AddWithValue("@code_t", Trim(TextBoxX1.Text))
                        ' code_t2 is always 0 for rows written here.
                        cmd_bm.Parameters.AddWithValue("@code_t2", 0)
                        cmd_bm.Parameters.AddWithValue("@code_shobe", Val(Form_tarif_hasab_Bank1.t3.Text))
                        cmd_bm.Parameters.AddWithValue("@shomare_hesab", Trim(Form_tarif_hasab_Bank1.t7.Text))
                        cmd_bm.Parameters.AddWithValue("@name_hesab", Trim(Form_tarif_hasab_Bank1.t8.Text))
                        ' noe_hasab and format_chap_chek store the SelectedIndex of the bank
                        ' form's two combo boxes.
                        cmd_bm.Parameters.AddWithValue("@noe_hasab", Val(Form_tarif_hasab_Bank1.c1.SelectedIndex))
                        cmd_bm.Parameters.AddWithValue("@format_chap_chek", Val(Form_tarif_hasab_Bank1.c2.SelectedIndex))
                        Dim csc As Boolean = Form_tarif_hasab_Bank1.ch1.Checked
                        cmd_bm.Parameters.AddWithValue("@chek", csc)
                        cmd_bm.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd_bm.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd_bm.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd_bm.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd_bm.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        Try
                            ' When the insert succeeds, sabt_tanzimatfish runs straight after it.
                            cmd_bm.ExecuteNonQuery()
                            ' Runs once for each bank row inserted, and its exceptions are
                            ' reported along with the insert's.
                            Call sabt_tanzimatfish()

                        Catch ex As Exception
                            ' A failed insert or follow-up call is reported, and the loop goes on
                            ' to the next year.
                            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End Try

                    End If
                    'ـــــــــــــــــــــــــــــــــــــــــــارجاعی شدن سرجمع به جدول تفضیلی2 در صورت انتخاب ["ارجاع شود"] ــــــــــــــــــــــــ
                    'ـــــــــــــــــــــــــــــــــــــــــسال مالی جاری_ـــــــــــــــــــــــــ
                    If CheckBox1.Checked = False Then 'سرفصل عادی
                        ' Sagf is taken from TextboxX_fensaro1 with both Latin and Arabic commas
                        ' stripped, so "1,250,000" becomes 1250000. The WHERE requires salmali to
                        ' equal both the dtSal year and the current year, so only the current-year
                        ' pass changes a row, and tafsili_hasab2 gets the same value. These
                        ' updates sit inside the bank block but outside the year filter, so they
                        ' run on every dtSal pass and only when the bank name is filled.
                        QryTable(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_t=@code_t and code_m='" & code_m & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", "@code_t", TextBoxX1.Text)
                        QryTable(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_t=@code_t and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", "@code_t", TextBoxX1.Text)
                    Else
                        ' Same as the normal case: the copies in other organisations carry codes
                        ' of their own.
                        QryTable(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_t=@code_t and code_m='" & code_m & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", "@code_t", TextBoxX1.Text)
                        ' The else branch repeats the same pair of updates; as in the normal case,
                        ' only the current year in the current organisation is touched.
                        QryTable(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(i).Item(0).ToString) & "'  and code_t=@code_t and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", "@code_t", TextBoxX1.Text)
                    End If
                Next

            End If
            'ثبت اطلاعات به صورت خودکار 
            Call sabt_Kala()
            ' These run only after all the writes above, in this order: sabt_Kala, then
            ' db_tafsli_show, then reset_tafsili.
            Call db_tafsli_show() : Call reset_tafsili()


        End If


    End Sub
#End Region

End Class
