' Saves a second-level detail account (tafsili2) under a parent account that was chosen on the
' form. sabt_t2Deh first validates the entered code, name and budget code. It then checks the
' parent's flags and its use in postings and payroll tables through FunQry queries. After the user
' confirms, it inserts or updates tafsili_hasab2 rows for the years in dtSal, can copy the account
' to the other villages with fresh codes, and can write bank details. The method depends on form
' state set elsewhere: the parent codes code_g, code_k, code_m and code_t, the village keys and
' current year in set_data, and dtSal. Option Compare Text makes this file's = and <> string
' comparisons text-based, so letter case is ignored.
Option Compare Text
Imports System.Data.SqlClient
Imports Bravara
Imports mivirel
Imports Miritor
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form
#Region "sabt-tafsili2"

    ''' <summary>
    ''' Each check before the confirmation prompt exits with a message and changes nothing in the
    ''' database, so their order only decides which message appears first. The one early exit
    ''' without a message is the changed-budget-code case further down, which calls sabt_Kala and
    ''' reset_k instead of saving.
    ''' </summary>
    Private Sub sabt_t2Deh()

        ' Trim makes a code made only of spaces count as empty. Focus goes back to the field so
        ' the user can correct it straight away.
        If Trim(TextBoxX1.Text) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' The same rule applies to the name, which is later stored in name_t2 after the yeh
        ' letters are normalised.
        If Trim(TextBoxX2.Text) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub
        End If
        If CheckBoxX7.Checked = True Then
            Dim dtabm3 As DataTable = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Dim dtabm4 As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'  and   code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Dim dtabm5 As DataTable = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'  and  code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Dim dtabm6 As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td ='" & code_t & "'  and  code_t2d='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dtabm3.Rows.Count > 0 Or dtabm4.Rows.Count > 0 Or dtabm5.Rows.Count > 0 Or dtabm6.Rows.Count > 0 Then
            End If
        End If
        ' A parent must be chosen first. code_g and code_k start at 1, code_m and code_t may be 0,
        ' and TextBoxX11 must hold text. For example code_g=6, code_k=1, code_m=0, code_t=0 with
        ' TextBoxX11 filled passes, while code_k=0 is rejected.
        If code_g < 1 Or code_k < 1 Or code_m < 0 Or code_t < 0 Or Trim(TextBoxX11.Text) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' A parent tafsili account that has a row marked noe_vabaste='1' cannot take detail
        ' accounts of its own, so any such row stops the save.
        dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "' and noe_vabaste='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Call Pmsgbox.ShowMessage(1, "برای حساب  تفصیلی فوق حساب وابسته تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The moein parent is checked for g_fahal=1 here, and the tafsili parent, keyed with
        ' code_t as well, just below. A flagged parent at either level blocks the save with the
        ' same message.
        dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and g_fahal=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Call Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق غیر فعال شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "' and g_fahal=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Call Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق غیر فعال شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' This check runs only while the parent has no tafsili2 children yet, so it guards the
        ' creation of the first sub-account under a parent that already carries postings under its
        ' own code.
        dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            Dim str16 As String = ""
            str16 = str16 & " SELECT code_m  from sanad2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "


            ' daryaft_daramad and daramad_daramad hold the account in their _daramad columns.
            ' code_t2_daramad='0' limits the match to postings made on the parent itself. A row
            ' from any branch of the union rejects the save.
            str16 = str16 & " union select '1' as a from daryaft_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad='" & code_t & "'  and code_t2_daramad='0'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"


            str16 = str16 & " union select '2' as a from daramad_daramad where code_k_daramad='" & code_k & "' and code_g_daramad='" & code_g & "' and code_m_daramad='" & code_m & "' and code_t_daramad='" & code_t & "'  and code_t2_daramad='0'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
            dtab = objDbfunctions.FunQry(str16, ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Call Pmsgbox.ShowMessage(1, "حساب تفصیلی فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' dtM holds the parent's code_boje for the current fiscal year. The budget-code checks for
        ' groups 6 and 7 compare the entered code with its leading characters.
        Dim dtM As New DataTable
        ' shart baraye sabat amal mande va kode boodje 
        dtM = objDbfunctions.FunQry(" SELECT code_boje  from tafsili_hasab  where  salmali='" & set_data.id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If code_g = 6 Then
            If set_narmafzar.NoeMali = 5 Then
            Else
            End If
            ' For group 6 a budget code is required before the format check.
            If Trim(TextBoxX14.Text) = "" Then
                Call Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus()
                Exit Sub
            End If
            ' This reads dtM.Rows(0), so the parent must have a row for the current year. The
            ' entry needs at least 4 characters, must share its first 2 with the parent code and
            ' must differ from it in value. With parent code 1200: 1201 passes, 1200 fails as
            ' equal, 1301 fails on the prefix and 120 fails on length. Len counts the untrimmed
            ' text.
            If Len(TextBoxX14.Text) < 4 Or Mid(dtM.Rows(0).Item(0).ToString, 1, 2) <> Mid(TextBoxX14.Text, 1, 2) Or Val(dtM.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text) Then
                Call Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus()
                Exit Sub
            End If
            ' The budget code must be unique among the parent's other children in the current
            ' year. The code_t2 <> condition leaves out the row being edited, so re-saving an
            ' account with its own budget code passes.
            dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "' and code_t2 <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Call Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus()
                Exit Sub
            End If
        End If


        ' Group 7 with code_k 1 or 2 uses 5-character codes with a 3-character prefix: parent
        ' 12300 accepts 12301 but rejects 12401, 1230 and 12300. MaxLength only limits later
        ' typing and does not shorten text already in the box.
        If code_g = 7 And (code_k = 1 Or code_k = 2) Then
            TextBoxX14.MaxLength = 5
            If Trim(TextBoxX14.Text) = "" Then
                Call Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus()
                Exit Sub
            End If
            If Len(TextBoxX14.Text) < 5 Or Mid(dtM.Rows(0).Item(0).ToString, 1, 3) <> Mid(TextBoxX14.Text, 1, 3) Or Val(dtM.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text) Then
                Call Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus()
                Exit Sub
            End If
            ' This is the same uniqueness rule as for group 6, limited to the current year by
            ' salmali.
            dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & code_g & "'  and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "' and code_t2 <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Call Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus()
                Exit Sub
            End If
        End If
        ' For group 7 with code_k 3 a budget code is required, and it must be unique under the
        ' parent in the current year, checked the same way.
        If code_g = 7 And code_k = 3 Then
            TextBoxX14.MaxLength = 5
            If Trim(TextBoxX14.Text) = "" Then
                Call Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus()
                Exit Sub
            End If
            If Len(TextBoxX14.Text) < 5 Or Mid(dtM.Rows(0).Item(0).ToString, 1, 4) <> Mid(TextBoxX14.Text, 1, 4) Or Val(dtM.Rows(0).Item(0).ToString) = Val(TextBoxX14.Text) Then
            End If
            dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab2  where code_g ='" & code_g & "'  and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "' and code_t2 <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Call Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX14.Focus()
                Exit Sub
            End If
        End If

        'sharte baraye vared kardan hesab tafsili2 hesab baray hesabe daramad va hazine rarake ke hesab haye takid on vojod dashte bashad be onvan hesabe takid
        dtab = objDbfunctions.FunQry("SELECT code_boje from tafsili_hasab2  where code_g ='" & code_g & "' and code_m ='" & code_m & "' and code_k ='" & code_k & "' and code_t ='" & code_t & "' and code_t2 ='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If (code_g = 7 Or code_g = 6) And dtab.Rows.Count > 0 Then
            ' VB evaluates the two = operators left to right, so this is true when the stored
            ' budget code and the entered one differ, ignoring case under Option Compare Text.
            If Trim(dtab.Rows(0).Item(0).ToString) = Trim(TextBoxX14.Text) = False Then
                ' An account already used in the current fiscal year keeps its old budget code.
                ' Use means a non-zero boje_kol balance, sanad2 rows on either its plain or its
                ' d-suffixed columns, or dasta_chek rows. In that case nothing is written, and the
                ' method calls sabt_Kala and reset_k and leaves.
                Dim dtabm3 As DataTable = objDbfunctions.FunQry("select code_h from boje_kol where  salmali='" & set_data.id_salmali & "'  and  code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Dim dtabm4 As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where  salmali='" & set_data.id_salmali & "'  and  code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'  and   code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Dim dtabm5 As DataTable = objDbfunctions.FunQry("select * from dasta_chek where  salmali='" & set_data.id_salmali & "'  and  code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t ='" & code_t & "'  and  code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                ' sanad2 is queried a second time because the account can appear either in the
                ' plain code columns or in the d-suffixed ones.
                Dim dtabm6 As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where  salmali='" & set_data.id_salmali & "'  and  code_kd='" & code_k & "' and code_gd='" & code_g & "' and code_md='" & code_m & "' and code_td ='" & code_t & "'  and  code_t2d='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dtabm3.Rows.Count > 0 Or dtabm4.Rows.Count > 0 Or dtabm5.Rows.Count > 0 Or dtabm6.Rows.Count > 0 Then
                    sabt_Kala()
                    reset_k()
                    Exit Sub
                End If
            End If
        End If

        Dim stre As String = ""
        ' The parent itself (code_t2 = 0) is checked against nine payroll sources joined by union.
        ' p_shobe is matched on code_t2hp, and p_ep_hasab is checked twice, once on its hp columns
        ' and once on its alalhasabh columns. Any row blocks the save, and the message quotes the
        ' entered code.
        stre = stre & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        stre = stre & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        stre = stre & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        stre = stre & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        stre = stre & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        stre = stre & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2 =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        stre = stre & "  union select '7' from p_shobe where code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and  code_t2hp =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        stre = stre & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "' and code_ghp='" & code_g & "' and code_mhp='" & code_m & "' and code_thp='" & code_t & "' and  code_t2hp =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        stre = stre & "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "' and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & code_m & "' and code_talalhasabh='" & code_t & "' and  code_t2alalhasabh =0  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        Dim dtabs As New DataTable
        dtabs = objDbfunctions.FunQry(stre, ClsFunction.DataType.DataTable)
        If dtabs.Rows.Count > 0 Then
            Call Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' Nothing is written unless the user answers Yes; No ends the method and leaves the form
        ' as it is.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            Dim cmdtl As New SqlCommand
            cmdtl.Connection = ClsFunction.setcon()
            ' With CheckBox1 checked, the account is also copied to each other village marked
            ' sabt='1', for each of its fiscal years. This happens before this village's own rows
            ' are written.
            If CheckBox1.Checked = True Then
                Dim dtabm2 As New DataTable
                Dim dtabm3 As New DataTable
                ' The NOT EXISTS subquery matches a row only against itself on all five keys and
                ' against the current set_data keys. It therefore removes only the current village
                ' and keeps every other one.
                dtabm2 = objDbfunctions.FunQry("select code_a,code_sh,code_b,code_da,code_dy from dehyari as a where sabt='1'  and not EXISTS (select code_dy from dehyari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy   )", ClsFunction.DataType.DataTable)
                If dtabm2.Rows.Count > 0 Then
                    Dim countm As Integer = 0
                    Dim countm1 As Integer = 0
                    For countm = 0 To dtabm2.Rows.Count - 1
                        ' sal_mali supplies each target village's fiscal year codes, and each year
                        ' gets its own copy attempt.
                        dtabm3 = objDbfunctions.FunQry("select code from sal_mali where   code_a='" & dtabm2.Rows(countm).Item(0).ToString.Trim & "'  and code_sh='" & dtabm2.Rows(countm).Item(1).ToString.Trim & "' and code_b='" & dtabm2.Rows(countm).Item(2).ToString.Trim & "' and code_da='" & dtabm2.Rows(countm).Item(3).ToString.Trim & "' and code_dy='" & dtabm2.Rows(countm).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                        If dtabm3.Rows.Count > 0 Then
                            For countm1 = 0 To dtabm3.Rows.Count - 1
                                Dim dtabm As New DataTable
                                ' A copy is made only where the same parent tafsili account exists
                                ' for that village and year; other years are skipped without a
                                ' message.
                                dtabm = objDbfunctions.FunQry("select salmali  from tafsili_hasab where salmali='" & Val(dtabm3.Rows(countm1).Item(0).ToString) & "' and   code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and   code_a='" & dtabm2.Rows(countm).Item(0).ToString.Trim & "'  and code_sh='" & dtabm2.Rows(countm).Item(1).ToString.Trim & "' and code_b='" & dtabm2.Rows(countm).Item(2).ToString.Trim & "' and code_da='" & dtabm2.Rows(countm).Item(3).ToString.Trim & "' and code_dy='" & dtabm2.Rows(countm).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                                If dtabm.Rows.Count > 0 Then
                                    If code_g = 6 Or code_g = 7 Then
                                        Dim dtabp As New DataTable
                                        ' For groups 6 and 7 the copy is skipped when that village
                                        ' and year already use the entered budget code under the
                                        ' same parent.
                                        dtabp = objDbfunctions.FunQry("select code_g from tafsili_hasab2  where code_boje='" & Trim(TextBoxX14.Text).Replace("'", "''") & "' and   salmali='" & Val(dtabm3.Rows(countm1).Item(0).ToString) & "' and  code_g='" & code_g & "' and code_k='" & code_k & "'  and code_t='" & code_t & "'   and code_m='" & code_m & "'  and   code_a='" & dtabm2.Rows(countm).Item(0).ToString.Trim & "'  and code_sh='" & dtabm2.Rows(countm).Item(1).ToString.Trim & "' and code_b='" & dtabm2.Rows(countm).Item(2).ToString.Trim & "' and code_da='" & dtabm2.Rows(countm).Item(3).ToString.Trim & "' and code_dy='" & dtabm2.Rows(countm).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                                        If dtabp.Rows.Count > 0 Then
                                            GoTo countmJ
                                        End If
                                    End If
                                    ' Outside groups 6 and 7, an account that already exists in this village is not copied
                                    ' again.
                                    If code_g <> 6 And code_g <> 7 And dtab.Rows.Count > 0 Then
                                        GoTo countmJ
                                    End If
                                    ' At this point dtab still holds the lookup of the entered
                                    ' code in the current village. The copy takes the next free
                                    ' code under the parent in that village and year: if codes 1
                                    ' to 7 exist, the copy gets 8. Ordinary groups then build
                                    ' code_h from this new number, not from the entered code.
                                    Dim max As Integer = Val(objDbfunctions.FunQry(" select max(code_t2) as max from tafsili_hasab2 where  salmali=" & Val(dtabm3.Rows(countm1).Item(0).ToString) & "  and code_a='" & dtabm2.Rows(countm).Item(0).ToString.Trim & "'  and code_sh='" & dtabm2.Rows(countm).Item(1).ToString.Trim & "' and code_b='" & dtabm2.Rows(countm).Item(2).ToString.Trim & "' and code_da='" & dtabm2.Rows(countm).Item(3).ToString.Trim & "' and code_dy='" & dtabm2.Rows(countm).Item(4).ToString.Trim & "' and  code_t=" & code_t & " and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
                                    Dim cmdtl2 As New SqlCommand
                                    cmdtl2.Connection = ClsFunction.setcon()
                                    cmdtl2.CommandText = "insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"
                                    ' The year id goes through Val, so the copy's salmali is the
                                    ' same value that was used to find the parent above.
                                    cmdtl2.Parameters.AddWithValue("@salmali", Val(dtabm3.Rows(countm1).Item(0).ToString))
                                    cmdtl2.Parameters.AddWithValue("@code_g", code_g)
                                    cmdtl2.Parameters.AddWithValue("@code_k", code_k)
                                    cmdtl2.Parameters.AddWithValue("@code_m", code_m)
                                    cmdtl2.Parameters.AddWithValue("@code_t", code_t)
                                    cmdtl2.Parameters.AddWithValue("@code_t2", max)
                                    ' The Arabic yeh is replaced with the Persian yeh, so names
                                    ' typed with either keyboard layout are stored the same way.
                                    cmdtl2.Parameters.AddWithValue("@name_t2", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                                    cmdtl2.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                                    cmdtl2.Parameters.AddWithValue("@m_h", 0)
                                    cmdtl2.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                                    ' The copy carries the target village's keys, read untrimmed
                                    ' here although the lookups above compared trimmed values.
                                    cmdtl2.Parameters.AddWithValue("@code_a", dtabm2.Rows(countm).Item(0).ToString)
                                    cmdtl2.Parameters.AddWithValue("@code_sh", dtabm2.Rows(countm).Item(1).ToString)
                                    cmdtl2.Parameters.AddWithValue("@code_b", dtabm2.Rows(countm).Item(2).ToString)
                                    cmdtl2.Parameters.AddWithValue("@code_da", dtabm2.Rows(countm).Item(3).ToString)
                                    cmdtl2.Parameters.AddWithValue("@code_dy", dtabm2.Rows(countm).Item(4).ToString)
                                    If code_g = 6 Or code_g = 7 Then
                                        cmdtl2.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                    Else
                                        cmdtl2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, max)))
                                    End If
                                    cmdtl2.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                    ' code_boje is written with the entered text for every group,
                                    ' including groups outside 6 and 7, where the field was never
                                    ' validated.
                                    cmdtl2.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                                    cmdtl2.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                                    ' If the insert for a copy throws, the exception is dropped
                                    ' without a message and the loop moves on to the next year or
                                    ' village.
                                    Try
                                        cmdtl2.ExecuteNonQuery()
                                    Catch ex As Exception
                                    End Try
                                End If
' Both skips jump here, so control goes straight to the next fiscal year of the current target
' village.
countmJ:
                            Next
                        End If
                    Next
                End If
            End If
            ' dtSal supplies the fiscal years, with the year id in column 0. Each qualifying year
            ' gets an insert of the entered code for the current village.
            For counts = 0 To dtSal.Rows.Count - 1
                ' For groups 6 and 7, whose budget code was checked only against the current
                ' fiscal year, only that year's row is written. Every other group gets a row for
                ' each year in dtSal.
                If ((code_g = 6 Or code_g = 7) And set_data.id_salmali = Val(dtSal.Rows(counts).Item(0).ToString)) Or (code_g <> 6 And code_g <> 7) Then
                    Dim cmdtl2 As New SqlCommand
                    cmdtl2.Connection = ClsFunction.setcon()
                    cmdtl2.CommandText = "insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"
                    cmdtl2.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(counts).Item(0).ToString))
                    cmdtl2.Parameters.AddWithValue("@code_g", code_g)
                    cmdtl2.Parameters.AddWithValue("@code_k", code_k)
                    cmdtl2.Parameters.AddWithValue("@code_m", code_m)
                    cmdtl2.Parameters.AddWithValue("@code_t", code_t)
                    ' Unlike the copies, this village keeps the code exactly as entered.
                    cmdtl2.Parameters.AddWithValue("@code_t2", Trim(TextBoxX1.Text))
                    cmdtl2.Parameters.AddWithValue("@name_t2", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                    cmdtl2.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                    cmdtl2.Parameters.AddWithValue("@m_h", 0)
                    cmdtl2.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                    cmdtl2.Parameters.AddWithValue("@code_a", set_data.code_a)
                    ' The current village's keys come from set_data, the same keys that scoped
                    ' every check above.
                    cmdtl2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdtl2.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdtl2.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdtl2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' Groups 6 and 7 store the budget code as code_h as well as in code_boje.
                    ' Other groups build code_h with code_hasab from the parent codes and the
                    ' entered code.
                    If code_g = 6 Or code_g = 7 Then
                        cmdtl2.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                    Else
                        cmdtl2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                    End If
                    cmdtl2.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                    cmdtl2.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                    ' Every row written in this save, copies included, gets set_data.date_roze as
                    ' DateSabt.
                    cmdtl2.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmdtl2.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Any exception from the insert leads to this update, of this village's
                        ' row for that year also with CheckBox1 checked: the copies in other
                        ' villages are numbered by max + 1.
                        Dim cmdtl1 As New SqlCommand
                        cmdtl1.Connection = ClsFunction.setcon()
                        If CheckBox1.Checked = True Then
                            cmdtl1.CommandText = " update tafsili_hasab2 set name_t2=@name_t2, sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_boje=@code_boje,code_h=@code_h,DateSabt=@DateSabt where  salmali='" & Val(dtSal.Rows(counts).Item(0).ToString) & "' and  code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                        Else
                            cmdtl1.CommandText = " update tafsili_hasab2 set name_t2=@name_t2, sharh=@sharh,g_fahal=@g_fahal,maheat_h=@maheat_h,code_boje=@code_boje,code_h=@code_h,DateSabt=@DateSabt where  salmali='" & Val(dtSal.Rows(counts).Item(0).ToString) & "' and  code_k='" & code_k & "' and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                        End If
                        ' The update sets the same value columns as the insert but leaves the keys
                        ' alone. An existing row keeps its code_t2 and parent codes, and only its
                        ' name, description, flags, budget code and code_h change.
                        cmdtl1.CommandType = CommandType.Text
                        cmdtl1.Parameters.AddWithValue("@name_t2", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                        cmdtl1.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                        cmdtl1.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                        cmdtl1.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))

                        cmdtl1.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                        If code_g = 6 Or code_g = 7 Then
                            cmdtl1.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                        Else
                            cmdtl1.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, code_t, Trim(TextBoxX1.Text))))
                        End If
                        cmdtl1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                        ' The insert's exception message is shown only if the update also changed
                        ' no row. When the update matches an existing row, the failed insert stays
                        ' silent and the account is edited in place.
                        If cmdtl1.ExecuteNonQuery() = 0 Then
                            Call Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                    End Try
                End If
                ' Runs for every year in dtSal, for this village only (also with CheckBox1 checked: the
                ' copies in other villages carry codes of their own). For groups 6 and 7 it
                ' only changes years that already hold a row. The combo SelectedIndex is stored,
                ' so the order of ComboBoxEx4 and ComboBoxEx5 items gives saved values their
                ' meaning; -1 is stored when nothing is selected.
                objDbfunctions.FunQry(" update tafsili_hasab2 set NoeEtebar='" & ComboBoxEx4.SelectedIndex & "' ,NoeMasraf='" & ComboBoxEx5.SelectedIndex & "'    where   salmali='" & Val(dtSal.Rows(counts).Item(0).ToString) & "'  and  code_t2='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_t='" & code_t & "'  and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Next
            ' Bank details are written only when the bank form's t8 holds text. If it is empty,
            ' this loop and the ceiling updates inside it are all skipped.
            If Trim(Form_tarif_hasab_Bank1.t8.Text) <> "" Then
                For counts = 0 To dtSal.Rows.Count - 1
                    ' VB binds And more tightly than Or, so this is the same year filter as in the
                    ' insert loop: groups 6 and 7 only for the current year, every year for other
                    ' groups.
                    If (code_g = 6 Or code_g = 7) And set_data.id_salmali = Val(dtSal.Rows(counts).Item(0).ToString) Or (code_g <> 6 And code_g <> 7) Then
                        Dim cmdBank As New SqlClient.SqlCommand
                        cmdBank.Connection = ClsFunction.setcon()
                        Dim dtwhere As New DataTable
                        ' An existing moshakhasat_bank row for this year and code decides between
                        ' update and insert. code_t2 is compared with Val of the entry, while the
                        ' insert stores the trimmed text.
                        dtwhere = objDbfunctions.FunQry("select code_g from moshakhasat_bank where salmali=" & Val(dtSal.Rows(counts).Item(0).ToString) & " and  code_g=" & code_g & " and code_k=" & code_k & " and code_t=" & code_t & " and code_m=" & code_m & " and code_t2=" & Val(TextBoxX1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        If dtwhere.Rows.Count < 1 Then
                            ' Only the insert needs the key parameters, because the update carries
                            ' its keys in the WHERE text. The shared value parameters are added
                            ' after the branch, which works because SqlCommand binds parameters by
                            ' name.
                            cmdBank.CommandText = "insert into moshakhasat_bank(salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek ,  code_a, code_sh, code_b, code_da, code_dy,ShSheba)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_shobe,@shomare_hesab,@name_hesab,@noe_hasab,@format_chap_chek,@chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@ShSheba)"
                            cmdBank.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(counts).Item(0).ToString))
                            cmdBank.Parameters.AddWithValue("@code_g", code_g)
                            cmdBank.Parameters.AddWithValue("@code_k", code_k)
                            cmdBank.Parameters.AddWithValue("@code_m", code_m)
                            cmdBank.Parameters.AddWithValue("@code_t", code_t)
                            cmdBank.Parameters.AddWithValue("@code_t2", Trim(TextBoxX1.Text))
                            cmdBank.Parameters.AddWithValue("@code_a", set_data.code_a)
                            cmdBank.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            cmdBank.Parameters.AddWithValue("@code_b", set_data.code_b)
                            cmdBank.Parameters.AddWithValue("@code_da", set_data.code_da)
                            cmdBank.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        Else
                            cmdBank.CommandText = "update moshakhasat_bank set  code_shobe=@code_shobe, shomare_hesab=@shomare_hesab, name_hesab=@name_hesab, noe_hasab=@noe_hasab, format_chap_chek=@format_chap_chek, chek=@chek,ShSheba=@ShSheba where   salmali='" & Val(dtSal.Rows(counts).Item(0).ToString) & "'  and   code_g=" & code_g & " and code_k=" & code_k & " and code_t=" & code_t & " and code_m=" & code_m & " and code_t2=" & Val(TextBoxX1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                        End If
                        cmdBank.Parameters.AddWithValue("@code_shobe", Val(Form_tarif_hasab_Bank1.t3.Text))
                        cmdBank.Parameters.AddWithValue("@shomare_hesab", Trim(Form_tarif_hasab_Bank1.t7.Text))
                        cmdBank.Parameters.AddWithValue("@name_hesab", Trim(Form_tarif_hasab_Bank1.t8.Text))
                        ' The SelectedIndex of c1 and c2 is stored, so the item order on the bank
                        ' form gives these values their meaning; no selection stores -1.
                        cmdBank.Parameters.AddWithValue("@noe_hasab", Val(Form_tarif_hasab_Bank1.c1.SelectedIndex))
                        cmdBank.Parameters.AddWithValue("@format_chap_chek", Val(Form_tarif_hasab_Bank1.c2.SelectedIndex))
                        Dim bo As Boolean = Form_tarif_hasab_Bank1.ch1.Checked
                        cmdBank.Parameters.AddWithValue("@chek", bo)
                        ' The checkbox value is passed as a Boolean, and the ShSheba text is
                        ' trimmed like the account number and name.
                        cmdBank.Parameters.AddWithValue("@ShSheba", Trim(Form_tarif_hasab_Bank1.TShSheba.Text))
                        Try
                            cmdBank.ExecuteNonQuery()
                            ' sabt_tanzimatfish runs only when the bank write did not throw; an
                            ' exception skips it and is reported.
                            sabt_tanzimatfish()
                        Catch ex As Exception
                            ' A failed bank write shows its message, and the loop still goes on to
                            ' the ceiling update and the next year.
                            Call Pmsgbox.ShowMessage(1, "ثبت مشخصات بانک انجام نشد" & " " & ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End Try
                    End If
                    If CheckBox1.Checked <> True Then
                        ' The WHERE clause tests salmali twice, once against the loop year and
                        ' once against set_data.id_salmali. Only the current year's row gets the
                        ' ceiling, although the loop visits every year. Latin and Arabic commas
                        ' are removed before Val, so 1,500,000 becomes 1500000.
                        objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(counts).Item(0).ToString) & "'  and code_t2='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_t='" & code_t & "'  and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    Else
                        ' With CheckBox1 checked the ceiling still goes to this village only: the
                        ' copies in other villages carry codes of their own.
                        objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where   salmali='" & Val(dtSal.Rows(counts).Item(0).ToString) & "'  and code_t2='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_t='" & code_t & "'  and code_m='" & code_m & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    End If
                Next
            End If
            ' After all writes the method calls sabt_Kala, then db_tafsli2_show, then
            ' reset_tafsili2. sabt_Kala is the same call used on the changed-budget-code exit
            ' above.
            sabt_Kala()
            db_tafsli2_show()
            reset_tafsili2()
        End If
    End Sub


#End Region

End Class
