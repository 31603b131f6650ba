' Part of the form's partial class, updatebodje asks the user to confirm, refreshes a year's
' coding through InsertCoding and, for sal "1402", folds amounts stored under a fixed set of
' five-part codes (code_g, code_k, code_m, code_t, code_t2) into a target code row, then deletes
' the source rows. When set_narmafzar.NoeMali is 1 it works on the single entity held in set_data
' with the caller's idsal. Otherwise it walks every dehyari row with sabt = '1', pointing the
' unqualified code_a..code_dy fields and set_data at each row in turn, looks up that entity's
' sal_mali code for the year, repeats the work, and restores the saved values at the end. Each
' merge is an UPDATE that adds one column of the source row, or 0 when that row is absent, to the
' same column of the target row, and the deletes run only after every column has been merged.
' Option Compare Text makes the sal = "1402" tests text comparisons.
Option Compare Text

Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.Data.OleDb
Imports Janus.Windows.GridEX.EditControls
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.Strings
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sal is the four-character year text: it is compared with "1402" and matched against the
    ''' first four characters of sal_mali.shoro. idsal is spliced unquoted into every salmali=
    ''' filter, so on the single-entity path it must be a non-empty number. noe only picks the
    ''' wording of the prompt and, on the loop path, whether InsertCoding gets sal or sal &amp; "B".
    ''' The method returns nothing and reports only through message boxes.
    ''' </summary>
    Sub updatebodje(ByVal sal As String, ByVal idsal As String, ByVal noe As Integer) 'noe==0 oonhad,noe=1 ghatee
        '_______________________________________________________________________________________________________

        Dim dt_dehyari As New DataTable

        ' Holders for the unqualified code_a, code_sh, code_b, code_da and code_dy fields. The
        ' loop overwrites those fields with each dehyari row, so their values are copied here
        ' first and written back after the loop, leaving them as they were before the call.
        Dim code_aa, code_sha, code_ba, code_daa, code_dya As String
        ' Holders for set_data.code_a through code_dy. Every SQL statement in the loop takes its
        ' entity filter from set_data, so these must be written back once the loop ends, or
        ' set_data would be left pointing at the last dehyari row visited.
        Dim code_a1, code_sh1, code_b1, code_da1, code_dy1 As String

        ' noe = 0 shows the single-entity wording and any other value shows the all-entities
        ' wording. Both prompts abort the whole method on No, before InsertCoding or any database
        ' statement runs, so declining leaves nothing half done.
        If noe = 0 Then
            ' Only DialogResult.No exits. Any other result returned by Pmsgbox.ShowMessage,
            ' including Yes, lets the update go ahead.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید کد های بودجه آپدیت شوند؟", "پیغام ", MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) _
                                   = Windows.Forms.DialogResult.No Then
                ' Leaving here means nothing has been written yet, so this is a complete cancel
                ' with no cleanup needed.
                Exit Sub

            End If
        Else
            ' The same Yes/No gate, for noe other than 0. Only the wording differs; which path
            ' runs afterwards is chosen by set_narmafzar.NoeMali, not by noe, so answering this
            ' prompt does not by itself make the all-entities loop run.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید کد های بودجه در همه دهیاری ها آپدیت شوند؟", "پیغام ", MessageBoxButtons.YesNo, _
                                  MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) _
                                  = Windows.Forms.DialogResult.No Then
                ' Cancelling here also leaves the database and the shared code fields untouched.
                Exit Sub

            End If
        End If
        ' NoeMali = 1 works only on the entity currently in set_data and uses the caller's idsal.
        ' Every other NoeMali value goes to the loop over all dehyari rows with sabt = '1', where
        ' idsal is looked up per entity and the caller's value is not used.
        If set_narmafzar.NoeMali = 1 Then
            ' The coding refresh runs before any merge, with "Sha" prefixed to the year and False
            ' as the second argument; on this path noe does not change the call. It runs for every
            ' year, while the merges below run only for "1402".
            InsertCoding("Sha" & sal, False, idsal)
            ' Merges run only for sal "1402"; for any other year only InsertCoding has run and the
            ' done message is still shown. The first statement below adds mab_boje_p of the
            ' 7/1/1/2/11 row to the 7/1/1/2/90 row of the same entity and salmali. With 500 on the
            ' 90 row and 200 on the 11 row, the 90 row ends at 700; if no 11 row exists, isnull
            ' turns the subquery's NULL into 0 and the target is unchanged.
            If set_narmafzar.NoeMali = 1 And sal = "1402" Then 'بودجه پیشنهادی اصلاح شود
                'درآمد
                'reset budje pishnahdi
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='2' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='2' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_p of 7/1/1/3/4 to 7/1/1/3/90. The unqualified columns inside the
                ' subquery resolve to its alias b, not to the row being updated, so the inner
                ' filter picks the source row on its own. Used as a value, the subquery must
                ' return at most one row, or the server raises an error and this statement changes
                ' nothing.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='3' and code_t2='4' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='3' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_p of 7/1/1/4/3 to 7/1/1/4/90. This target takes two sources in a
                ' row, t2 3 here and t2 11 next, so it ends as its own value plus both: 100 + 30 +
                ' 20 = 150.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='3' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Second contribution to 7/1/1/4/90: adds mab_boje_p of 7/1/1/4/11. The statement
                ' reads the target as the previous statement left it, so the order of these two
                ' does not change the total.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_p of 7/1/2/1/2 to 7/1/2/1/90. If the 90 row does not exist, the
                ' UPDATE matches no row and adds nothing, while the delete further down still
                ' removes the 2 row, so its amount is not carried to any row.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='2' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_p of 7/1/2/1/6 to 7/1/2/1/90, the second source folded into that
                ' target. Both filters carry the same code_a..code_dy and salmali, so amounts
                ' never move between entities or years.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='6' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_p of 7/1/3/1/4 to 7/1/3/1/90. This target collects four sources in
                ' sequence (t2 4, 8, 11 and 12), each UPDATE starting from the value the previous
                ' one left.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='4' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_p of 7/1/3/1/8 to 7/1/3/1/90, the second of the four sources for
                ' that target.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='8' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_p of 7/1/3/1/11 to 7/1/3/1/90, the third of the four sources.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_p of 7/1/3/1/12 to 7/1/3/1/90, the last of the four. With 0 on the
                ' target and 10, 20, 30 and 40 on the sources, the target ends at 100 once this
                ' statement has run.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='12' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_p of 7/1/4/1/7 to 7/1/4/1/90, the last pair in the mab_boje_p
                ' pass. The following passes repeat the same pairs for other columns.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='7' ),0) " & _
                    " where  code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='90' " & _
                    " and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='7' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                '***************************************************
                'مستدند
                '***************************
                'درآمد
                '***************************
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='2' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='2' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)
                ' mab_boje_m pass; its first statement, for 7/1/1/2/11, sits just above. Each
                ' UPDATE moves only one column, so every pair is merged again per column, and the
                ' source rows must still exist while each column is read. This statement adds
                ' mab_boje_m of 7/1/1/3/4 to 7/1/1/3/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='3' and code_t2='4' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='3' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)
                ' Adds mab_boje_m of 7/1/1/4/3 to 7/1/1/4/90. This leaves mab_boje_p, already
                ' merged above, untouched, because the SET names only mab_boje_m.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='3' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_m of 7/1/1/4/11 to 7/1/1/4/90, the second source for that target
                ' in this pass; e.g. 40 + 5 + 15 = 60.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_m of 7/1/2/1/2 to 7/1/2/1/90. A NULL mab_boje_m on the source
                ' becomes 0 through isnull; a NULL on the target stays NULL, since NULL plus a
                ' number is NULL in SQL.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='2' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_m of 7/1/2/1/6 to 7/1/2/1/90, completing that target for this
                ' column.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='6' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_m of 7/1/3/1/4 to 7/1/3/1/90, the first of the four sources for
                ' that target in this pass.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='4' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_m of 7/1/3/1/8 to 7/1/3/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='8' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_m of 7/1/3/1/11 to 7/1/3/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_m of 7/1/3/1/12 to 7/1/3/1/90, the last of the four sources in
                ' this pass.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='12' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_m of 7/1/4/1/7 to 7/1/4/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='7' ),0) " & _
                    " where  code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='90' " & _
                    " and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='7' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)


                '***************************
                'درآمد
                '***************************
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='2' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='2' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)
                ' mab_boje_motamem_p pass; its first statement, for 7/1/1/2/11, sits just above.
                ' This statement adds mab_boje_motamem_p of 7/1/1/3/4 to 7/1/1/3/90, with the same
                ' entity and salmali filters on both sides.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='3' and code_t2='4' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='3' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)
                ' Adds mab_boje_motamem_p of 7/1/1/4/3 to 7/1/1/4/90, the first of the two sources
                ' for that target.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='3' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem_p of 7/1/1/4/11 to 7/1/1/4/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem_p of 7/1/2/1/2 to 7/1/2/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='2' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem_p of 7/1/2/1/6 to 7/1/2/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='6' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem_p of 7/1/3/1/4 to 7/1/3/1/90, the first of four sources
                ' for that target.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='4' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem_p of 7/1/3/1/8 to 7/1/3/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='8' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem_p of 7/1/3/1/11 to 7/1/3/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem_p of 7/1/3/1/12 to 7/1/3/1/90, the last of its four
                ' sources in this pass.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='12' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem_p of 7/1/4/1/7 to 7/1/4/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='7' ),0) " & _
                    " where  code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='90' " & _
                    " and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='7' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' mab_boje_motamem pass, a different column from mab_boje_motamem_p above. It
                ' starts with 7/1/1/2/11 into 7/1/1/2/90; once this pass is done, all four columns
                ' have been folded for every pair and the source rows can go.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='2' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='2' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem of 7/1/1/3/4 to 7/1/1/3/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='3' and code_t2='4' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='3' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem of 7/1/1/4/3 to 7/1/1/4/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='3' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem of 7/1/1/4/11 to 7/1/1/4/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem of 7/1/2/1/2 to 7/1/2/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='2' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem of 7/1/2/1/6 to 7/1/2/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='6' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem of 7/1/3/1/4 to 7/1/3/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='4' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem of 7/1/3/1/8 to 7/1/3/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='8' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem of 7/1/3/1/11 to 7/1/3/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem of 7/1/3/1/12 to 7/1/3/1/90.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='12' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                ' Adds mab_boje_motamem of 7/1/4/1/7 to 7/1/4/1/90, the last pair before the
                ' deletes.
                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='7' ),0) " & _
                    " where  code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='90' " & _
                    " and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                    " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                    " from budje_pishnahadi_daramad  as b " & _
                    " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='7' ),0) " & _
                    " where code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='90' " & _
                    " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)
                '**************************************************
                'پاک کردن تمام فعالیت های بودجه بی ربط
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='2' and code_t2='11'  ", ClsFunction.DataType.DataTable)
                ' Deletes the 7/1/1/3/4 source row for this entity and salmali; the first delete,
                ' for 7/1/1/2/11, sits just above. The deletes must follow all four column passes:
                ' moving one earlier would make every later pass find no source and add 0 for it.
                ' After the deletes, a second run finds no source rows, as long as none have been
                ' added back, and adds nothing, so the totals are not counted twice.
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='3' and code_t2='4'  ", ClsFunction.DataType.DataTable)
                ' Deletes the 7/1/1/4/3 source row, already added into 7/1/1/4/90 for all four
                ' columns.
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='3'  ", ClsFunction.DataType.DataTable)
                ' Deletes the 7/1/1/4/11 source row.
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='1' and code_t='4' and code_t2='11'  ", ClsFunction.DataType.DataTable)

                ' Deletes the 7/1/2/1/2 source row.
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='2'  ", ClsFunction.DataType.DataTable)

                ' Deletes the 7/1/2/1/6 source row.
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='2' and code_t='1' and code_t2='6'  ", ClsFunction.DataType.DataTable)

                ' Deletes the 7/1/3/1/4 source row.
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='4'  ", ClsFunction.DataType.DataTable)

                ' Deletes the 7/1/3/1/8 source row.
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='8'  ", ClsFunction.DataType.DataTable)
                ' Deletes the 7/1/3/1/11 source row.
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' ", ClsFunction.DataType.DataTable)

                ' Deletes the 7/1/3/1/12 source row; the target 7/1/3/1/90 is the only row left in
                ' that group that these statements touch.
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='3' and code_t='1' and code_t2='12' ", ClsFunction.DataType.DataTable)

                ' Deletes the 7/1/4/1/7 source row. The FunQry return values are ignored
                ' throughout, so the code never checks how many rows each delete removed.
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='7'  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("delete   from budje_pishnahadi_daramad " & _
                    "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                    " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                    "  and code_g='7' and code_k='1' and code_m='4' and code_t='1' and code_t2='7'  ", ClsFunction.DataType.DataTable)
            End If
            ' Shown for any sal on this path, including years where only InsertCoding ran.
            MessageBox.Show("تغییرات اعمال شد")
        Else 'sanavat
            ' Placeholder only; the next statement replaces it with the query result.
            dt_dehyari = New DataTable
            ' Lists every dehyari row with sabt = '1'. The five columns come back in code_a,
            ' code_sh, code_b, code_da, code_dy order, which the index-based reads in the loop
            ' rely on; with no ORDER BY, entities are visited in whatever order the server
            ' returns.
            dt_dehyari = objDbfunctions.FunQry("SELECT         code_a, code_sh, code_b, code_da, code_dy  FROM            dehyari  WHERE       (sabt = '1') ", _
                                    ClsFunction.DataType.DataTable)
            ' With no such rows nothing else happens: no InsertCoding call, no backup or restore
            ' of the code fields, and no done message.
            If dt_dehyari.Rows.Count > 0 Then

                ' Backs up the unqualified code fields before the first iteration overwrites them;
                ' they are written back after the loop.
                code_aa = code_a
                code_sha = code_sh
                code_ba = code_b
                code_daa = code_da
                code_dya = code_dy

                ' Backs up set_data's five codes, which the loop overwrites and the SQL reads, so
                ' they can be written back after the last entity.
                code_a1 = set_data.code_a
                code_sh1 = set_data.code_sh
                code_b1 = set_data.code_b
                code_da1 = set_data.code_da
                code_dy1 = set_data.code_dy
                ' Row index into dt_dehyari, running from 0 to Rows.Count - 1.
                Dim ifor As Integer = 0
                ' One pass per registered entity. Each pass recomputes idsal and reruns
                ' InsertCoding and, when its conditions hold, the whole merge-and-delete sequence
                ' for that entity only.
                For ifor = 0 To dt_dehyari.Rows.Count - 1

                    ' The unqualified fields and set_data both get the same trimmed values. Trim
                    ' removes padding a character column can carry, which would otherwise end up
                    ' inside the quoted literals of every WHERE clause and match nothing.
                    code_a = (Trim(dt_dehyari.Rows(ifor).Item(0).ToString))
                    code_sh = (Trim(dt_dehyari.Rows(ifor).Item(1).ToString))
                    code_b = (Trim(dt_dehyari.Rows(ifor).Item(2).ToString))
                    code_da = Trim(dt_dehyari.Rows(ifor).Item(3).ToString)
                    code_dy = Trim(dt_dehyari.Rows(ifor).Item(4).ToString)
                    ' set_data supplies every code value spliced into the SQL below, so these five
                    ' assignments are what retarget all later statements in this pass to the
                    ' current entity.
                    set_data.code_a = (Trim(dt_dehyari.Rows(ifor).Item(0).ToString))
                    set_data.code_sh = (Trim(dt_dehyari.Rows(ifor).Item(1).ToString))
                    set_data.code_b = (Trim(dt_dehyari.Rows(ifor).Item(2).ToString))
                    set_data.code_da = Trim(dt_dehyari.Rows(ifor).Item(3).ToString)
                    set_data.code_dy = Trim(dt_dehyari.Rows(ifor).Item(4).ToString)

                    ' A fresh table per entity, so a row from the previous entity's lookup can
                    ' never be read here.
                    Dim dt_salmali As New DataTable

                    ' Looks up the entity's sal_mali row whose shoro starts with the four
                    ' characters of sal, e.g. a shoro beginning "1402" for sal "1402", filtered by
                    ' the same five codes so each entity gets its own year code.
                    dt_salmali = objDbfunctions.FunQry("select code from sal_mali where substring(shoro,1,4)='" & sal & "'" & _
                                                       "   and code_a='" & set_data.code_a & "'" & _
                                                       "  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                                       " and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    ' Entities with no matching year row are skipped entirely: no InsertCoding and
                    ' no merges. idsal keeps the previous entity's value, but it is not used
                    ' before the next successful lookup replaces it.
                    If dt_salmali.Rows.Count > 0 Then
                        ' Only the first row's code is used. Val reads its leading number
                        ' (Val("17") gives 17), and the Double is converted back to text for
                        ' idsal. This replaces the ByVal parameter, so the caller's idsal plays no
                        ' part in this path.
                        idsal = Val(dt_salmali.Rows(0).Item(0).ToString)
                        ' noe = 1 passes the plain year to InsertCoding; any other noe passes the
                        ' year with "B" appended, e.g. "1402B". Unlike the single-entity path, no
                        ' "Sha" prefix is used here.
                        If noe = 1 Then
                            ' Runs for the current entity before its merges, with the freshly
                            ' looked-up idsal.
                            InsertCoding(sal, False, idsal)
                        Else
                            ' Same call with the "B" suffix. It also runs for every entity that
                            ' has a year row, whether or not the merges below apply.
                            InsertCoding(sal.ToString & "B", False, idsal)
                        End If

                        'budje pishnahdi reset
                        If set_narmafzar.NoeMali = 3 And sal = "1402" Then 'بودجه پیشنهادی اصلاح شود
                            'درآمد
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='7' ),0) " & _
                                " where code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='10' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Merges run only when NoeMali = 3 and sal is "1402"; other loop-path
                            ' modes get only InsertCoding. The statement just above folded
                            ' mab_boje_p of 6/1/2/1/7 into 6/1/2/1/10; this one adds 6/1/2/1/9 to
                            ' the same target, so 100 + 20 + 30 = 150 on the 10 row.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='9' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='10' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_p of 6/1/3/1/3 to 6/1/3/1/11, the first of four
                            ' sources (t2 3, 4, 5 and 8) folded into that target in sequence.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='3' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_p of 6/1/3/1/4 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='4' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_p of 6/1/3/1/5 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='5' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)


                            ' Adds mab_boje_p of 6/1/3/1/8 to 6/1/3/1/11, the last of its four
                            ' sources: 0 + 5 + 6 + 7 + 8 gives 26 on the target.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='8' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_p of 6/1/3/2/3 to 6/1/3/2/5, a single-source pair
                            ' under code_t 2.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='2' and code_t2='3' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='3' and code_t='2' and code_t2='5' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Here the source has code_t 3 and t2 1 while the target has code_t 2
                            ' and t2 7, so this pair moves the amount to a row under a different
                            ' code_t, unlike the pairs above.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='6' and code_t='3' and code_t2='1' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='6' and code_t='2' and code_t2='7' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_p of 6/1/6/3/2 to 6/1/6/2/7. Together with the
                            ' previous statement, the 6/1/6/2/7 row collects both 6/1/6/3 rows.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_p=mab_boje_p+ isnull((select mab_boje_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='6' and code_t='3' and code_t2='2' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='6' and code_t='2' and code_t2='7' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Switches to budje_pishnahadi_hazinejari and its column mab_pishnadi,
                            ' with the same add-then-delete pattern and the same entity and
                            ' salmali filters. Adds 7/1/2/4/5 to 7/1/2/4/3.
                            objDbfunctions.FunQry("update budje_pishnahadi_hazinejari" & _
                                " set mab_pishnadi=mab_pishnadi+ isnull((select mab_pishnadi " & _
                                " from budje_pishnahadi_hazinejari  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='7' and code_k='1' and code_m='2' and code_t='4' and code_t2='5' ),0) " & _
                                "  where code_g='7' and code_k='1' and code_m='2' and code_t='4' and code_t2='3' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_pishnadi of 7/1/2/9/5 to 7/1/2/9/2 in
                            ' budje_pishnahadi_hazinejari.
                            objDbfunctions.FunQry("update budje_pishnahadi_hazinejari" & _
                                " set mab_pishnadi=mab_pishnadi+ isnull((select mab_pishnadi " & _
                                " from budje_pishnahadi_hazinejari  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='7' and code_k='1' and code_m='2' and code_t='9' and code_t2='5' ),0) " & _
                                "   where code_g='7' and code_k='1' and code_m='2' and code_t='9' and code_t2='2' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' mab_boje_m pass over the same daramad pairs, starting with 6/1/2/1/7
                            ' into 6/1/2/1/10. Each column needs its own pass because each UPDATE
                            ' sets one column.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='7' ),0) " & _
                                " where code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='10' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_m of 6/1/2/1/9 to 6/1/2/1/10.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='9' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='10' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_m of 6/1/3/1/3 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='3' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_m of 6/1/3/1/4 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='4' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_m of 6/1/3/1/5 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='5' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_m of 6/1/3/1/8 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='8' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_m of 6/1/3/2/3 to 6/1/3/2/5.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='2' and code_t2='3' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='3' and code_t='2' and code_t2='5' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_m of 6/1/6/3/1 to 6/1/6/2/7, crossing from code_t 3 to
                            ' code_t 2 as in the mab_boje_p pass.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='6' and code_t='3' and code_t2='1' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='6' and code_t='2' and code_t2='7' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_m of 6/1/6/3/2 to 6/1/6/2/7.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_m=mab_boje_m+ isnull((select mab_boje_m " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='6' and code_t='3' and code_t2='2' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='6' and code_t='2' and code_t2='7' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' budje_pishnahadi_hazinejari column mab_mosavab: adds 7/1/2/4/5 to
                            ' 7/1/2/4/3.
                            objDbfunctions.FunQry("update budje_pishnahadi_hazinejari" & _
                                " set mab_mosavab=mab_mosavab+ isnull((select mab_mosavab " & _
                                " from budje_pishnahadi_hazinejari  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='7' and code_k='1' and code_m='2' and code_t='4' and code_t2='5' ),0) " & _
                                "  where code_g='7' and code_k='1' and code_m='2' and code_t='4' and code_t2='3' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)
                            ' Adds mab_mosavab of 7/1/2/9/5 to 7/1/2/9/2.
                            objDbfunctions.FunQry("update budje_pishnahadi_hazinejari" & _
                                " set mab_mosavab=mab_mosavab+ isnull((select mab_mosavab " & _
                                " from budje_pishnahadi_hazinejari  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='7' and code_k='1' and code_m='2' and code_t='9' and code_t2='5' ),0) " & _
                                "   where code_g='7' and code_k='1' and code_m='2' and code_t='9' and code_t2='2' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' mab_boje_motamem pass over the daramad pairs, starting with
                            ' 6/1/2/1/7 into 6/1/2/1/10.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='7' ),0) " & _
                                " where code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='10' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_motamem of 6/1/2/1/9 to 6/1/2/1/10.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='9' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='10' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_motamem of 6/1/3/1/3 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='3' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_motamem of 6/1/3/1/4 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='4' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_motamem of 6/1/3/1/5 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='5' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_motamem of 6/1/3/1/8 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='8' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_motamem of 6/1/3/2/3 to 6/1/3/2/5.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='2' and code_t2='3' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='3' and code_t='2' and code_t2='5' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_motamem of 6/1/6/3/1 to 6/1/6/2/7.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='6' and code_t='3' and code_t2='1' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='6' and code_t='2' and code_t2='7' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_motamem of 6/1/6/3/2 to 6/1/6/2/7.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem=mab_boje_motamem+ isnull((select mab_boje_motamem " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='6' and code_t='3' and code_t2='2' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='6' and code_t='2' and code_t2='7' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' budje_pishnahadi_hazinejari column mab_motamem: adds 7/1/2/4/5 to
                            ' 7/1/2/4/3.
                            objDbfunctions.FunQry("update budje_pishnahadi_hazinejari" & _
                                " set mab_motamem=mab_motamem+ isnull((select mab_motamem " & _
                                " from budje_pishnahadi_hazinejari  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='7' and code_k='1' and code_m='2' and code_t='4' and code_t2='5' ),0) " & _
                                "  where code_g='7' and code_k='1' and code_m='2' and code_t='4' and code_t2='3' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_motamem of 7/1/2/9/5 to 7/1/2/9/2.
                            objDbfunctions.FunQry("update budje_pishnahadi_hazinejari" & _
                                " set mab_motamem=mab_motamem+ isnull((select mab_motamem " & _
                                " from budje_pishnahadi_hazinejari  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='7' and code_k='1' and code_m='2' and code_t='9' and code_t2='5' ),0) " & _
                                "   where code_g='7' and code_k='1' and code_m='2' and code_t='9' and code_t2='2' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' mab_boje_motamem_p pass, the fourth daramad column: adds 6/1/2/1/7
                            ' to 6/1/2/1/10.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='7' ),0) " & _
                                " where code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='10' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)
                            ' Adds mab_boje_motamem_p of 6/1/2/1/9 to 6/1/2/1/10.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='9' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='10' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)


                            ' Adds mab_boje_motamem_p of 6/1/3/1/3 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='3' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)
                            ' Adds mab_boje_motamem_p of 6/1/3/1/4 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='4' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_motamem_p of 6/1/3/1/5 to 6/1/3/1/11.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='5' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)


                            ' Adds mab_boje_motamem_p of 6/1/3/1/8 to 6/1/3/1/11. The statement
                            ' after the divider does the 6/1/3/2/3 into 6/1/3/2/5 pair for this
                            ' column.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='8' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='11' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            '********************************
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='2' and code_t2='3' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='3' and code_t='2' and code_t2='5' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_motamem_p of 6/1/6/3/1 to 6/1/6/2/7.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='6' and code_t='3' and code_t2='1' ),0) " & _
                                "  where code_g='6' and code_k='1' and code_m='6' and code_t='2' and code_t2='7' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_boje_motamem_p of 6/1/6/3/2 to 6/1/6/2/7, the last daramad
                            ' merge for this entity.
                            objDbfunctions.FunQry("update budje_pishnahadi_daramad" & _
                                " set mab_boje_motamem_p=mab_boje_motamem_p+ isnull((select mab_boje_motamem_p " & _
                                " from budje_pishnahadi_daramad  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='6' and code_t='3' and code_t2='2' ),0) " & _
                                "   where code_g='6' and code_k='1' and code_m='6' and code_t='2' and code_t2='7' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)


                            ' budje_pishnahadi_hazinejari column mab_motamem_p: adds 7/1/2/4/5 to
                            ' 7/1/2/4/3.
                            objDbfunctions.FunQry("update budje_pishnahadi_hazinejari" & _
                                " set mab_motamem_p=mab_motamem_p+ isnull((select mab_motamem_p " & _
                                " from budje_pishnahadi_hazinejari  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='7' and code_k='1' and code_m='2' and code_t='4' and code_t2='5' ),0) " & _
                                "  where code_g='7' and code_k='1' and code_m='2' and code_t='4' and code_t2='3' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Adds mab_motamem_p of 7/1/2/9/5 to 7/1/2/9/2. This is the last merge
                            ' before the deletes, so every column of both tables has been folded
                            ' by now.
                            objDbfunctions.FunQry("update budje_pishnahadi_hazinejari" & _
                                " set mab_motamem_p=mab_motamem_p+ isnull((select mab_motamem_p " & _
                                " from budje_pishnahadi_hazinejari  as b " & _
                                " where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='7' and code_k='1' and code_m='2' and code_t='9' and code_t2='5' ),0) " & _
                                "   where code_g='7' and code_k='1' and code_m='2' and code_t='9' and code_t2='2' " & _
                                " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & " ", ClsFunction.DataType.DataTable)

                            ' Deletes begin only after all four daramad columns and all four
                            ' hazinejari columns are merged; deleting earlier would make the
                            ' remaining passes add 0 for that source. Removes the 6/1/2/1/7 row of
                            ' the current entity and salmali.
                            objDbfunctions.FunQry(" delete   from budje_pishnahadi_daramad " & _
                                "   where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='7'  ", ClsFunction.DataType.DataTable)
                            ' Deletes the 6/1/2/1/9 source row, already folded into 6/1/2/1/10.
                            objDbfunctions.FunQry(" delete   from budje_pishnahadi_daramad " & _
                                "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='2' and code_t='1' and code_t2='9' ", ClsFunction.DataType.DataTable)
                            ' Deletes the 6/1/3/1/3 source row.
                            objDbfunctions.FunQry(" delete   from budje_pishnahadi_daramad " & _
                                "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='3'  ", ClsFunction.DataType.DataTable)

                            ' Deletes the 6/1/3/1/4 source row.
                            objDbfunctions.FunQry(" delete   from budje_pishnahadi_daramad " & _
                                "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='4'  ", ClsFunction.DataType.DataTable)

                            ' Deletes the 6/1/3/1/5 source row.
                            objDbfunctions.FunQry(" delete   from budje_pishnahadi_daramad " & _
                                "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='5'  ", ClsFunction.DataType.DataTable)

                            ' Deletes the 6/1/3/1/8 source row, the last of the four folded into
                            ' 6/1/3/1/11.
                            objDbfunctions.FunQry(" delete   from budje_pishnahadi_daramad " & _
                                "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='1' and code_t2='8'  ", ClsFunction.DataType.DataTable)
                            ' Deletes the 6/1/3/2/3 source row.
                            objDbfunctions.FunQry(" delete   from budje_pishnahadi_daramad " & _
                                "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='3' and code_t='2' and code_t2='3'  ", ClsFunction.DataType.DataTable)


                            ' Deletes the 6/1/6/3/1 source row, whose amounts went to 6/1/6/2/7.
                            objDbfunctions.FunQry(" delete   from budje_pishnahadi_daramad " & _
                                "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='6' and code_t='3' and code_t2='1'  ", ClsFunction.DataType.DataTable)

                            ' Deletes the 6/1/6/3/2 source row.
                            objDbfunctions.FunQry(" delete   from budje_pishnahadi_daramad " & _
                                "    where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='6' and code_k='1' and code_m='6' and code_t='3' and code_t2='2'  ", ClsFunction.DataType.DataTable)

                            ' Deletes the budje_pishnahadi_hazinejari source row 7/1/2/4/5, folded
                            ' into 7/1/2/4/3.
                            objDbfunctions.FunQry(" delete  from budje_pishnahadi_hazinejari " & _
                                "   where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='7' and code_k='1' and code_m='2' and code_t='4' and code_t2='5'  ", ClsFunction.DataType.DataTable)

                            ' Deletes the budje_pishnahadi_hazinejari source row 7/1/2/9/5, folded
                            ' into 7/1/2/9/2; this ends the work for the current entity.
                            objDbfunctions.FunQry(" delete  from budje_pishnahadi_hazinejari " & _
                                "  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'" & _
                                " and code_dy='" & set_data.code_dy & "' and salmali=" & idsal & _
                                "  and code_g='7' and code_k='1' and code_m='2' and code_t='9' and code_t2='5'   ", ClsFunction.DataType.DataTable)

                        End If

                    End If


                Next

                ' Writes the saved values back into the unqualified code fields once every entity
                ' is done, undoing the loop's per-row assignments.
                code_a = code_aa
                code_sh = code_sha
                code_b = code_ba
                code_da = code_daa
                code_dy = code_dya
                ' Restores set_data to the entity it held before the loop, so it no longer points
                ' at the last dehyari row.
                set_data.code_a = code_a1
                set_data.code_sh = code_sh1
                set_data.code_b = code_b1
                set_data.code_da = code_da1
                set_data.code_dy = code_dy1
                ' One message for the whole run, shown after all entities. It appears even if some
                ' entities were skipped for lacking a year row.
                MessageBox.Show("تغییرات اعمال شد")


            End If

        End If
    End Sub

End Class
