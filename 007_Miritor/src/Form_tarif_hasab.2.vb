' Handles the button that takes an account code typed at one of three levels: tab TabItem3 for
' code_m, TabItem5 for code_t and TabItem22 for code_t2. It first refuses the code if other tables
' already reference it, then checks that the code exists at its level and has no rows at the level
' below. It then gives the account a link row to every group in groh_vabaste for each fiscal year
' in dtSal. A modal dialog lets the user edit those links, and a recount afterwards sets
' noe_vabaste and reloads the list for that level. The form fields code_k, code_g, code_m, code_t,
' code_t2 and code_a through code_dy carry the account key through all these steps, and any failed
' step shows an error through Pmsgbox and leaves with Exit Sub, so each step runs only after all
' earlier ones passed.
Imports Fensaro.modPublic
Imports Fensaro_ino

Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One Try covers the whole handler: an exception from a query, the dialog or the flag updates
    ''' is shown as its message and nothing after the failing statement runs, while database writes
    ''' already made before it stay in place.
    ''' </summary>
    Private Sub ButtonX4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
Try

            ' Refuses a code_m that any of nine sources already references. Each UNION arm tests
            ' one table for this code_m with code_t equal to 0; p_ep_hasab is tested twice, once
            ' through its hp columns and once through its alalhasabh columns. Only the row count
            ' is read, so the tags '1' to '9' just keep the arms distinct.
            If TabControl1.SelectedTab.Name = "TabItem3" Then

                ' code_m is assigned before the check, so it keeps the typed value even when the
                ' handler leaves early. Val reads the leading number, so "12" gives 12 and text
                ' with no leading digits gives 0.
                code_m = Val(TextBoxX1.Text)

                Dim qr18 As String = ""
                ' The typed text is trimmed and every single quote is doubled, so it stays one SQL
                ' string literal; the other key fields go in as they are.
                qr18 = qr18 & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr18 = qr18 & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr18 = qr18 & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr18 = qr18 & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr18 = qr18 & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr18 = qr18 & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr18 = qr18 & "  union select '7' from p_shobe where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr18 = qr18 & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "'and code_ghp='" & code_g & "'and code_mhp='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_thp =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr18 = qr18 & "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "'and code_galalhasabh='" & code_g & "'and code_malalhasabh='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_talalhasabh =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                Dim tbl18 As New DataTable
                tbl18 = objDbfunctions.FunQry(qr18, DataType.DataTable)
                ' Any matching arm gives at least one row, and the code is refused with focus
                ' returned to TextBoxX1.
                If tbl18.Rows.Count > 0 Then

                    Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    Exit Sub

                End If
            End If

            ' Same nine-source check one level down: the typed text is matched against code_t
            ' under the stored code_m, and only rows whose code_t2 is 0 count.
            If TabControl1.SelectedTab.Name = "TabItem5" Then

                code_t = Val(TextBoxX1.Text)

                Dim qr25 As String = ""
                qr25 = qr25 & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr25 = qr25 & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr25 = qr25 & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr25 = qr25 & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr25 = qr25 & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr25 = qr25 & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr25 = qr25 & "  union select '7' from p_shobe where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "' and code_t='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2 =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr25 = qr25 & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "'and code_ghp='" & code_g & "' and code_mhp='" & code_m & "' and code_thp='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2hp =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr25 = qr25 & "  union select '9' from p_ep_hasab where code_kalalhasabh='" & code_k & "'and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & code_m & "' and code_talalhasabh='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t2alalhasabh =0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                Dim tbl25 As New DataTable
                tbl25 = objDbfunctions.FunQry(qr25, DataType.DataTable)
                If tbl25.Rows.Count > 0 Then

                    Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    Exit Sub

                End If

            End If

            ' Deepest-level check: the typed text is matched as code_t2, with code_m and code_t
            ' taken from the fields and no zero filter, because no further level exists. Both
            ' p_ep_hasab arms here carry the tag '8', and UNION may fold them into one row, which
            ' still gives a nonzero count when either matches.
            If TabControl1.SelectedTab.Name = "TabItem22" Then

                code_t2 = Val(TextBoxX1.Text)


                Dim qr22 As String = ""
                qr22 = qr22 & " select '1' from p_av_moarefi_kosorat where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr22 = qr22 & "  union select '2' from p_av_moarefi_mazaya where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr22 = qr22 & "  union select '3' from p_av_moarefi_taahodat where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr22 = qr22 & "  union select '4' from p_taahodat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr22 = qr22 & "  union select '5' from p_mazaya_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr22 = qr22 & "  union select '6' from p_kosorat_estekhdam_hesab where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr22 = qr22 & "  union select '7' from p_shobe where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & code_m & "'   and code_t='" & code_t & "' and code_t2='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr22 = qr22 & "  union select '8' from p_ep_hasab where code_khp='" & code_k & "'and code_ghp='" & code_g & "' and code_mhp='" & code_m & "'   and code_thp='" & code_t & "' and code_t2hp='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                qr22 = qr22 & "  union select '8' from p_ep_hasab where code_kalalhasabh='" & code_k & "'and code_galalhasabh='" & code_g & "' and code_malalhasabh='" & code_m & "'   and code_talalhasabh='" & code_t & "' and code_t2alalhasabh='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                Dim tbl22 As New DataTable
                tbl22 = objDbfunctions.FunQry(qr22, DataType.DataTable)
                If tbl22.Rows.Count > 0 Then

                    Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم حقوق دستمزد استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    Exit Sub

                End If
            End If


            ' From here on every lookup filters on all five level fields as they now stand. The
            ' final flag update picks its table from which of code_m, code_t and code_t2 are
            ' nonzero, so the deeper fields have to hold 0 when a higher level is chosen.
            Dim tbl14 As New DataTable
            Dim tbl15 As New DataTable
            Dim tbl19 As New DataTable
            Dim tbl34 As New DataTable
            Dim vctrsaljoz As String = ""

            ' When NoeMali is 1 and salsalmali() returns 1399 or more, only vctrsaljoz is set and
            ' tbl14 stays an empty table, so the sanad2 test further down finds no rows and never
            ' stops the handler.
            If set_narmafzar.NoeMali = 1 And salsalmali() >= 1399 Then
                vctrsaljoz = " and salmali='" & id_salmali & "' "
            Else
                ' Collects the code_h values that have a sanad2 row for this account with
                ' code_goroh '0' and no row for the same account with a nonzero code_goroh. For
                ' example, code_h 40 with rows for code_goroh 0 and 3 is excluded, while code_h 41
                ' with only code_goroh 0 rows is kept and blocks the code.
                tbl14 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and   code_t2='" & code_t2 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_goroh='0' and code_h not in (select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and   code_t2='" & code_t2 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_goroh<>'0')", DataType.DataTable)
            End If

            ' All lookups run before any of them is tested, so the order of the tests below only
            ' decides which message appears when the account is found in several places.
            tbl15 = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and  code_t2='" & code_t2 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)

            ' Matches the account through sanad2's d-suffixed key columns and only counts rows
            ' with code_zirgoroh_d '0'; code_h and code_s are fetched, but only the row count is
            ' used.
            tbl19 = objDbfunctions.FunQry("select code_h,code_s from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_td ='" & code_t & "'  and  code_t2d='" & code_t2 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_zirgoroh_d='0' ", DataType.DataTable)

            ' tbl34 is filled and tested twice: first against daramad_daramad rows with
            ' code_zv_daramad '0', then against daramad2 through its _t_a columns. Both hits show
            ' the same message.
            tbl34 = objDbfunctions.FunQry("select * from daramad_daramad where code_k_daramad='" & code_k & "'and code_g_daramad='" & code_g & "'and code_m_daramad='" & code_m & "' and code_t_daramad ='" & code_t & "'  and  code_t2_daramad='" & code_t2 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_zv_daramad='0'  ", DataType.DataTable)
            If tbl34.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم دریافت استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Unlike the exits in the tab blocks above, these exits do not move focus back to
                ' TextBoxX1.
                Exit Sub
            End If

            tbl34 = objDbfunctions.FunQry("select * from daramad2 where code_k_t_a='" & code_k & "'and code_g_t_a='" & code_g & "'and code_m_t_a='" & code_m & "' and code_t_t_a ='" & code_t & "'  and  code_t2_t_a='" & code_t2 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
            If tbl34.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سیستم دریافت استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub

            End If

            If tbl14.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در سند حسابداری استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                Exit Sub

            End If

            If tbl19.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در دریافت کننده چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub

            End If


            If tbl15.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " در تعریف دسته چک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub

            End If



            ' Per-level validation, again chosen by tab name. The level's second box (TextBoxX9
            ' here, TextBoxX8 and TextBoxX12 below) must be non-blank along with TextBoxX1,
            ' otherwise the code is refused before any lookup.
            If TabControl1.SelectedTab.Name = "TabItem3" Then

                If Trim(TextBoxX9.Text) = "" Or Trim(TextBoxX1.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                ' Existence is checked only for the current fiscal year (id_salmali), while the
                ' group links below are added for every year in dtSal.
                dtab = objDbfunctions.FunQry("SELECT code_m from moein_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "'and code_m ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                If dtab.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    Exit Sub
                End If


                ' A code_m that already has rows in tafsili_hasab for this year is refused, so
                ' links are only created for an account with nothing under it in that table.
                dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "'and code_m ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                If dtab.Rows.Count > 0 Then

                    Pmsgbox.ShowMessage(1, "کد حساب در تفصیلی یک استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                    TextBoxX1.Focus()
                    Exit Sub


                End If
                ' Re-reads code_m from the same unchanged text, so it equals the value set at the
                ' top of the handler.
                code_m = Val(TextBoxX1.Text)
            End If
            If TabControl1.SelectedTab.Name = "TabItem5" Then


                If Trim(TextBoxX8.Text) = "" Or Trim(TextBoxX1.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد  را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If


                ' For code_t the existence test uses tafsili_hasab and the child test uses
                ' tafsili_hasab2, the same pairing that moein_hasab and tafsili_hasab form for
                ' code_m.
                dtab = objDbfunctions.FunQry("SELECT code_t from tafsili_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "'and code_m ='" & code_m & "'  and  code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                If dtab.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    Exit Sub
                End If

                dtab = objDbfunctions.FunQry("SELECT code_t from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "'and code_m ='" & code_m & "'  and  code_t ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                If dtab.Rows.Count > 0 Then

                    Pmsgbox.ShowMessage(1, "کد حساب در تفصیلی دو  استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                    TextBoxX1.Focus()
                    Exit Sub


                End If

                code_t = Val(TextBoxX1.Text)
            End If
            If TabControl1.SelectedTab.Name = "TabItem22" Then

                If Trim(TextBoxX12.Text) = "" Or Trim(TextBoxX1.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub
                End If

                ' The deepest level only has to exist in tafsili_hasab2; there is no child table
                ' to test.
                dtab = objDbfunctions.FunQry("SELECT code_t from tafsili_hasab2  where code_g ='" & code_g & "' and code_k ='" & code_k & "'and code_m ='" & code_m & "'  and code_t ='" & code_t & "'  and code_t2 ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                If dtab.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    Exit Sub
                End If
                code_t2 = Val(TextBoxX1.Text)
            End If


            ' Only the column list of this result is needed, to shape dt3, though any rows it does
            ' return with salmali -1000 stay in dt3 and are written too. SqlBulkCopy without
            ' column mappings pairs columns by position, so this select list, the Rows.Add order
            ' below and the column order of ertabat_groh_vabaste must stay aligned.
            Dim dt3 As New DataTable
            dt3 = objDbfunctions.FunQry("select salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy from  ertabat_groh_vabaste where salmali='-1000'", DataType.DataTable)

            ' For each fiscal year in dtSal (first column), every group code in groh_vabaste
            ' that has no link row yet for this account and year gets one. Existing rows are left
            ' alone, so running this again adds nothing for a year that already has all its links.
            For i1 = 0 To dtSal.Rows.Count - 1
                Dim dtgrvab As New DataTable
                ' groh_vabaste is read with no salmali or code_a to code_dy filter, so the
                ' candidates are every distinct group code in it; only the NOT IN lookup is
                ' limited to this account, this year and these key fields. The year comes from Val
                ' of dtSal's first column and is written without quotes.
                dtgrvab = objDbfunctions.FunQry(" select distinct code_m from groh_vabaste where code_m not in (select code_groh from ertabat_groh_vabaste  where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "'and salmali=" & Val(dtSal.Rows(i1)(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", DataType.DataTable)

                If dtgrvab.Rows.Count > 0 Then

                    For i111 = 0 To dtgrvab.Rows.Count - 1
                        ' New rows carry ertabat 0 and a code_h built by code_hasab from the five
                        ' level codes. Example: dtSal holds years Y1 and Y2, groh_vabaste has
                        ' groups 5 and 7, and Y1 already links group 5; the loop adds (Y1,7),
                        ' (Y2,5) and (Y2,7), three rows in total.
                        dt3.Rows.Add(Val(dtSal.Rows(i1)(0).ToString), Val(dtgrvab.Rows(i111)(0).ToString), code_g, code_k, code_m, code_t, code_t2, 0, _
                                     Trim(code_hasab(code_g, code_k, code_m, code_t, code_t2)), code_a, code_sh, code_b, code_da, code_dy)
                    Next

                End If

            Next

            ' Skipped when every year already had all its links, so pressing the button again for
            ' the same account writes nothing here.
            If dt3.Rows.Count > 0 Then

                ' One bulk copy writes all new link rows, with a 600-second timeout and batches of
                ' 1000. If it throws, the error is shown and the handler stops before the dialog
                ' opens.
                Using con As New Data.SqlClient.SqlBulkCopy(set_data.con)

                    con.BulkCopyTimeout = 600
                    con.DestinationTableName = "ertabat_groh_vabaste"
                    con.BatchSize = 1000

                    Try
                        con.WriteToServer(dt3)

                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try

                End Using

            End If

            ' The dialog receives the five level codes, the built account code and TextBoxX2's
            ' text before ShowDialog. Because it is modal, the recount below only runs after the
            ' user closes it.
            Form_tarif_hasab_Ertebat_Vabaste1.code_g = code_g
            Form_tarif_hasab_Ertebat_Vabaste1.code_k = code_k
            Form_tarif_hasab_Ertebat_Vabaste1.code_m = code_m
            Form_tarif_hasab_Ertebat_Vabaste1.code_t = code_t
            Form_tarif_hasab_Ertebat_Vabaste1.code_t2 = code_t2
            Form_tarif_hasab_Ertebat_Vabaste1.TextBoxX1.Text = Trim(code_hasab(code_g, code_k, code_m, code_t, code_t2))
            Form_tarif_hasab_Ertebat_Vabaste1.TextBoxX2.Text = Trim(TextBoxX2.Text)
            Form_tarif_hasab_Ertebat_Vabaste1.ShowDialog()

            ' After the dialog, dt1 holds this year's group links with ertabat '1' whose group is
            ' not among the groh_vabaste rows marked gofl '1' for the same year and key fields.
            dt1 = objDbfunctions.FunQry("select code_groh,name_m,ertabat from ertabat_groh_vabaste_show where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "'and salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and ertabat='1' and code_groh not in (select code_m from  groh_vabaste where gofl='1' and salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')  ", DataType.DataTable)

            ' tbl14 is reused for subgroup links. Each group and subgroup pair is compared as one
            ' string: cast to char(10) pads with spaces, so group 3 with subgroup 12 becomes '3'
            ' plus nine spaces, '/', then '12' plus eight spaces. Both sides are built the same
            ' way, and a link drops out only when the same pair is marked gofl '1' in
            ' zirgroh_vabaste.
            tbl14 = objDbfunctions.FunQry("select code_groh from ertabat_zirgroh_vabaste where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "'and salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and ertabat='1' and (cast(code_groh as char(10))+'/' + cast(code_zirgroh as char(10))) not in (select (cast(code_groh as char(10))+'/' + cast(code_m as char(10))) from  zirgroh_vabaste where gofl='1' and salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')  ", DataType.DataTable)

            Dim code_m1 As Integer
            ' Captured before the refresh and written back at the end. Since it is an Integer
            ' taken from Val, a typed '0012' comes back as '12'.
            code_m1 = Val(TextBoxX1.Text)
            ' The table is chosen from which fields are nonzero, not from the tab: code_m alone
            ' selects moein_hasab, code_m with code_t selects tafsili_hasab, and all three select
            ' tafsili_hasab2. noe_vabaste becomes '1' when either a group link or a subgroup link
            ' survived the filters above, and '0' otherwise.
            If code_m > 0 And code_t = 0 And code_t2 = 0 Then

                If dt1.Rows.Count > 0 Or tbl14.Rows.Count > 0 Then
                    ' These updates have no salmali filter, so the flag is written to the
                    ' account's rows in every year, while dt1 and tbl14 were counted for
                    ' id_salmali alone.
                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                Else
                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='0' where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                End If


                db_moein_show()
            End If

            If code_m > 0 And code_t > 0 And code_t2 = 0 Then

                If dt1.Rows.Count > 0 Or tbl14.Rows.Count > 0 Then
                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='1' where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                Else
                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='0' where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                End If

                db_tafsli_show()
            End If

            If code_m > 0 And code_t > 0 And code_t2 > 0 Then

                If dt1.Rows.Count > 0 Or tbl14.Rows.Count > 0 Then
                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                Else
                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='0' where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                End If
                db_tafsli2_show()
            End If
            ' Clearing and then assigning leaves TextBoxX1 holding the number captured before the
            ' refresh.
            TextBoxX1.Clear()
            TextBoxX1.Text = code_m1
            ' Reached only when every step above succeeded; the early exits return before this
            ' Dispose.
            Form_tarif_hasab_Ertebat_Vabaste1.Dispose()
        Catch ex As Exception
            ' Catches whatever the inner steps did not handle; the bulk insert and any flag update
            ' that finished before the exception are not undone here.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Class
