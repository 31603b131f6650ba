' Handles keyboard navigation and account lookup for the text boxes of a trial-balance form. Up,
' Return and Down move focus through a fixed chain of boxes. F1 on an account box opens the modal
' Form_Entekhabe_Hesab_koli dialog after setting two of its fields: noe_frm, a tag naming which
' box asked, and shart_taraz_jam, a SQL condition fragment. The fragment is built from form-level
' code values (g1, k1, m1, tr1, tr12, gv1, zv1 for the first side, and the same names ending in 2
' for the second) and from the text of earlier boxes. Both dialog fields are cleared once the
' dialog closes.
Option Compare Text

Imports System.Data.OleDb
Imports Janus.Windows.GridEX

Partial Public Class Form_Taraze_Jame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Although named t7_KeyDown, this handles t57, because the Handles clause decides the control.
    ''' F1 acts only when t55 is not blank, and it filters on the first side's four code columns.
    ''' </summary>
    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t57.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t55.Text) <> "" Then
            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_t2_1"
            ' For example, g1=3, k1=2, m1=5 and tr1=7 give " and code_g='3' and code_k='2'and
            ' code_m='5' and code_t='7' ". The leading " and " means the fragment only fits after
            ' an existing condition.
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_g='" & g1 & "' and code_k='" & k1 & "'and code_m='" & m1 & "' and code_t='" & tr1 & "' "
            Form_Entekhabe_Hesab_koli.ShowDialog()
            ' ShowDialog blocks until the dialog closes, so these resets run only after the dialog
            ' has read its fields. Without them, the next caller of the same dialog would inherit
            ' this tag and filter.
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
        End If
        If e.KeyCode = Keys.Up Then
            t56.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t58.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles t58 and mirrors the t57 handler, using the second side's values (g2, k2, m2, tr2)
    ''' and the tag ending in 2. F1 acts only when t56 is not blank.
    ''' </summary>
    Private Sub t8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t58.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t56.Text) <> "" Then
            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_t2_2"
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_g='" & g2 & "' and code_k='" & k2 & "'and code_m='" & m2 & "' and code_t='" & tr2 & "' "
            Form_Entekhabe_Hesab_koli.ShowDialog()
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
        End If
        If e.KeyCode = Keys.Up Then
            t57.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t59.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Handles t59, gated on t53, and adds code_t2 = tr12 to the first side's filter.
    ''' </summary>
    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t59.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t53.Text) <> "" Then
            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_g_v1"
            ' All three tests must hold, and then the whole filter is replaced by code_groh='8'.
            ' For example, NoeMali=1, salmali=1400 and g1=8 give " and   code_groh='8' ". With
            ' salmali=1399 the Else branch runs, because the test is strictly greater.
            If set_narmafzar.NoeMali = 1 And set_data.salmali > 1399 And g1 = 8 Then
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and   code_groh='8' "
            Else
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_g='" & g1 & "' and code_k='" & k1 & "'and code_m='" & m1 & "' and code_t='" & tr1 & "' and code_t2='" & tr12 & "'"
            End If
            Form_Entekhabe_Hesab_koli.ShowDialog()
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
        End If
        If e.KeyCode = Keys.Up Then
            t58.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t510.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles t510 and mirrors t59 for the second side, gated on t54. It also sets the form's noe
    ''' to 0 after the dialog closes.
    ''' </summary>
    Private Sub t10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t510.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t54.Text) <> "" Then
            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_g_v2"
            If set_narmafzar.NoeMali = 1 And set_data.salmali > 1399 And g2 = 8 Then
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and   code_groh='8' "
            Else
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_g='" & g2 & "' and code_k='" & k2 & "'and code_m='" & m2 & "' and code_t='" & tr2 & "' and code_t2='" & tr22 & "'"
            End If

            Form_Entekhabe_Hesab_koli.ShowDialog()
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then
            t59.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t11.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles t11, gated on t59. Beyond the t59 filter, it also requires code_groh = gv1 and
    ''' code_m1 = 0, so only rows with no first sub-level code are offered.
    ''' </summary>
    Private Sub t11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t11.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t59.Text) <> "" Then
            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_z_v1"
            ' This uses the same special case as t59, which drops every code column in favour of
            ' code_groh='8'.
            If set_narmafzar.NoeMali = 1 And set_data.salmali > 1399 And g1 = 8 Then
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and   code_groh='8' "
            Else
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_g='" & g1 & "' and code_k='" & k1 & "'and code_m='" & m1 & "' and code_t='" & tr1 & "' and code_t2='" & tr12 & "' and code_groh='" & gv1 & "' and code_m1=0 "
            End If

            Form_Entekhabe_Hesab_koli.ShowDialog()
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then
            t510.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t12.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Handles t12 and mirrors t11 for the second side, gated on t510.
    ''' </summary>
    Private Sub t12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t12.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t510.Text) <> "" Then
            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_z_v2"

            If set_narmafzar.NoeMali = 1 And set_data.salmali > 1399 And g2 = 8 Then
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and   code_groh='8' "
            Else
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_g='" & g2 & "' and code_k='" & k2 & "'and code_m='" & m2 & "' and code_t='" & tr2 & "' and code_t2='" & tr22 & "' and code_groh='" & gv2 & "'  and code_m1=0  "
            End If
            Form_Entekhabe_Hesab_koli.ShowDialog()
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
            noe = 0

        End If
        If e.KeyCode = Keys.Up Then
            t11.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            ' tT13 is skipped when it is disabled. Focus then goes to the tT15/tT16 branch, so the
            ' chain never lands on a box that cannot take focus.
            If tT13.Enabled = True Then
                tT13.Focus()
            Else
                tT15.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Serves both t1 and t51, so either box navigates from t12 to t2. F1, gated on t11, lists rows
    ''' in group gv1 with code_m = zv1, a nonzero code_m1 and code_m2 = 0.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown, t51.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t11.Text) <> "" Then

            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_z_vm11"
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_groh='" & gv1 & "'  and code_m='" & zv1 & "' and code_m1>0 and code_m2=0 "
            Form_Entekhabe_Hesab_koli.ShowDialog()
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then
            t12.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Serves t2 and t52 and mirrors t1 for the second side (gv2, zv2), gated on t12.
    ''' </summary>
    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t52.KeyDown, t2.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t12.Text) <> "" Then
            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_z_vm12"
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_groh='" & gv2 & "'  and code_m='" & zv2 & "'  and code_m1>0 and code_m2=0 "
            Form_Entekhabe_Hesab_koli.ShowDialog()
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t3.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Serves t3 and t53. The filter goes one level deeper by fixing code_m1 to the number typed in
    ''' t1. Val reads leading digits, so "12abc" gives 12 and a blank box gives 0. Rows must have
    ''' code_m2 &gt; 0 and code_m3 = 0.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown, t53.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t1.Text) <> "" Then
            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_z_vm21"
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_groh='" & gv1 & "'  and code_m='" & zv1 & "' and code_m1='" & Val(t1.Text) & "'  and code_m2>0 and code_m3=0 "

            ' This year test is inclusive (>= 1399), unlike the t59 and t11 tests.
            ' substring(code_boje,4,1) takes the fourth character, counting from 1, and casts it
            ' to int. For example, a code_boje of "1112" gives 2, which passes the k1=1 branch (>=
            ' 2) and fails the k1>1 branch (< 2).
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 And g1 = 8 And k1 = 1 Then
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = Form_Entekhabe_Hesab_koli.shart_taraz_jam & " and cast(substring(code_boje,4,1) as int) >=2  "


            ElseIf set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 And g1 = 8 And k1 > 1 Then
                ' Any k1 other than 1, or any g1 other than 8, leaves the base filter unchanged
                ' when k1 is not greater than 1.
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = Form_Entekhabe_Hesab_koli.shart_taraz_jam & " and cast(substring(code_boje,4,1) as int) < 2  "

            End If
            Form_Entekhabe_Hesab_koli.ShowDialog()
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then
            t2.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Serves t4 and t54 and mirrors t3 for the second side, taking code_m1 from t2 and branching
    ''' on g2 and k2.
    ''' </summary>
    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t54.KeyDown, t4.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t2.Text) <> "" Then
            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_z_vm22"
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_groh='" & gv2 & "'  and code_m='" & zv2 & "' and code_m1='" & Val(t2.Text) & "'  and code_m2>0 and code_m3=0 "

            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 And g2 = 8 And k2 = 1 Then
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = Form_Entekhabe_Hesab_koli.shart_taraz_jam & " and cast(substring(code_boje,4,1) as int) >=2  "


            ElseIf set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 And g2 = 8 And k2 > 1 Then
                Form_Entekhabe_Hesab_koli.shart_taraz_jam = Form_Entekhabe_Hesab_koli.shart_taraz_jam & " and cast(substring(code_boje,4,1) as int) < 2  "
            End If
            Form_Entekhabe_Hesab_koli.ShowDialog()
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then
            t3.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then

            t5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Serves t5 and t55, gated on t3. Both code_m1 (from t1) and code_m2 (from t3) are fixed, and
    ''' code_m3 &gt; 0 selects the third sub-level.
    ''' </summary>
    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t55.KeyDown, t5.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t3.Text) <> "" Then
            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_z_vm31"
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_groh='" & gv1 & "'  and code_m='" & zv1 & "' and code_m1='" & Val(t1.Text) & "'  and code_m2='" & Val(t3.Text) & "'  and code_m3>0 "
            Form_Entekhabe_Hesab_koli.ShowDialog()
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
            noe = 0
        End If

        If e.KeyCode = Keys.Up Then
            t4.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t6.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Serves t6 and t56 and mirrors t5 for the second side, reading t2 and t4. Down then branches
    ''' into whichever of tT13 or tT15 is enabled, as t12 does.
    ''' </summary>
    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t56.KeyDown, t6.KeyDown
        If e.KeyCode = Keys.F1 And Trim(t4.Text) <> "" Then
            Form_Entekhabe_Hesab_koli.noe_frm = "Form_taraz_j_z_vm32"
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_groh='" & gv2 & "'  and code_m='" & zv2 & "' and code_m1='" & Val(t2.Text) & "'  and code_m2='" & Val(t4.Text) & "'  and code_m3>0  "
            Form_Entekhabe_Hesab_koli.ShowDialog()
            Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
            Form_Entekhabe_Hesab_koli.noe_frm = ""
            noe = 0
        End If

        If e.KeyCode = Keys.Up Then
            t5.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If tT13.Enabled = True Then
                tT13.Focus()
            Else
                tT15.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' tT13 to tT18 and cT1 only move focus and never open the dialog.
    ''' </summary>
    Private Sub t13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT13.KeyDown
        If e.KeyCode = Keys.Up Then
            t6.Focus()

        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            tT14.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Down skips the tT15/tT16 pair and jumps to tT17, where the two branches rejoin.
    ''' </summary>
    Private Sub t14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT14.KeyDown
        If e.KeyCode = Keys.Up Then
            tT13.Focus()

        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then

            tT17.Focus()

        End If

    End Sub

    ''' <summary>
    ''' tT15 is the start of the branch used when tT13 is disabled. Up returns to t6 as tT13 does.
    ''' </summary>
    Private Sub t15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT15.KeyDown
        If e.KeyCode = Keys.Up Then
            t6.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            tT16.Focus()
        End If
    End Sub

    Private Sub t16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT16.KeyDown
        If e.KeyCode = Keys.Up Then
            tT15.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            tT17.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Up goes back into whichever branch is active, chosen by whether tT14 is enabled.
    ''' </summary>
    Private Sub t17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT17.KeyDown
        If e.KeyCode = Keys.Up Then
            If tT14.Enabled = True Then
                tT14.Focus()
            Else
                tT16.Focus()
            End If
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            tT18.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Up wraps back to t57, the first box of the chain, not to tT17.
    ''' </summary>
    Private Sub t18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT18.KeyDown
        If e.KeyCode = Keys.Up Then
            t57.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            cT1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' cT1 moves focus with Right (back to tT18) and with Return or Left (on to cT2).
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cT1.KeyDown
        If e.KeyCode = Keys.Right Then
            ' Setting Handled stops the control from also processing the arrow key itself.
            e.Handled = True
            tT18.Focus()

        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            e.Handled = True
            cT2.Focus()
        End If

    End Sub

End Class
