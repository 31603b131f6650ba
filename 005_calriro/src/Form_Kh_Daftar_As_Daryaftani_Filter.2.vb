' Drives a filter dialog. The reset routine returns every filter variable, condition string and
' input box to an empty state. Load first hides some panels and combo boxes depending on which
' other form is visible. Shown then calls reset, so the clearing and the first focus on t1 happen
' once the layout is settled and the form is on screen. The KeyDown handlers chain focus through
' the inputs in a fixed order, F9 calls nomayesh, Escape closes the form, and F1 in t8 or t9 opens
' a picker dialog. Option Compare Text makes the noe_form tests in Load ignore letter case.
Option Compare Text

Partial Public Class Form_Kh_Daftar_As_Daryaftani_Filter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the form back to a blank filter. Numeric fields go to 0, text boxes are emptied, the
    ''' combo boxes return to fixed positions and the condition strings become empty, so the next
    ''' search starts without leftovers from a previous one.
    ''' </summary>
    Sub reset()

        code_bank = 0 '۹۶/۶/۱
        g1 = 0 '۹۶/۶/۲۳
        g2 = 0 '۹۶/۶/۲۳

        k1 = 0 '۹۶/۶/۲۴
        k2 = 0 '۹۶/۶/۲۴
        m1 = 0 '۹۶/۶/۲۵
        m2 = 0 '۹۶/۶/۲۵

        gvd1 = 0 '۹۶/۶/۲۸
        gvd2 = 0 '۹۶/۶/۲۸
        zvd1 = 0 '۹۶/۶/۲۹
        zvd2 = 0 '۹۶/۶/۲۹
        tr1 = 0 '۹۶/۶/۳۰
        tr2 = 0 '۹۶/۶/۳۰
        tr12 = 0 '۹۶/۶/۳۰
        tr22 = 0 '۹۶/۶/۳۰

        gv1 = 0 '۹۶/۶/۷
        gv2 = 0 '۹۶/۶/۷
        zv1 = 0 '۹۶/۶/۸
        zv2 = 0 '۹۶/۶/۸
        gd1 = 0 '۹۶/۶/۹
        gd2 = 0 '۹۶/۶/۹
        kd1 = 0 '۹۶/۶/۱۰
        kd2 = 0 '۹۶/۶/۱۰
        md1 = 0 '۹۶/۶/۱۱
        md2 = 0 '۹۶/۶/۱۱
        td1 = 0 '۹۶/۶/۱۲
        td2 = 0 '۹۶/۶/۱۲
        td12 = 0 '۹۶/۶/۱۲
        td22 = 0 '۹۶/۶/۱۲

        gb1 = 0 '۹۶/۶/۱۳
        gb2 = 0 '۹۶/۶/۱۳
        kb1 = 0 '۹۶/۶/۱۴
        kb2 = 0 '۹۶/۶/۱۴
        mb1 = 0 '۹۶/۶/۱۵
        mb2 = 0 '۹۶/۶/۱۵
        tb1 = 0 '۹۶/۶/۱۶
        tb2 = 0 '۹۶/۶/۱۶
        tb12 = 0 '۹۶/۶/۱۶
        tb22 = 0 '۹۶/۶/۱۶

        ' Each numeric field above has matching text boxes cleared here, so the stored values and
        ' what the user sees stay in step.
        t1.Clear()
        t2.Clear()
        t3.Clear()
        t4.Clear()
        t5.Clear()
        t6.Clear()
        t7.Clear()
        t8.Clear()
        t9.Clear()
        t10.Clear()
        t11.Clear()
        t12.Clear()
        t13.Clear()
        t14.Clear()
        t15.Clear()
        t16.Clear()
        t17.Clear()
        t18.Clear()
        t19.Clear()
        t20.Clear()
        t21.Clear()
        t22.Clear()
        t23.Clear()
        t24.Clear()

        t70.Clear() '۹۶/۶/۱
        t71.Clear() '۹۶/۶/۱
        t72.Clear() '۹۶/۶/۲۳
        t73.Clear() '۹۶/۶/۲۳

        t25.Clear() '۹۶/۶/۲۴
        t26.Clear() '۹۶/۶/۲۴
        t27.Clear() '۹۶/۶/۲۵
        t28.Clear() '۹۶/۶/۲۵

        t29.Clear() '۹۶/۶/۲۸
        t30.Clear() '۹۶/۶/۲۸
        t31.Clear() '۹۶/۶/۲۹
        t32.Clear() '۹۶/۶/۲۹
        t33.Clear() '۹۶/۶/۳۰
        t34.Clear() '۹۶/۶/۳۰
        t35.Clear() '۹۶/۶/۳۰
        t36.Clear() '۹۶/۶/۳۰
        t37.Clear()

        t39.Clear() '۹۶/۶/۷
        t40.Clear() '۹۶/۶/۷
        t41.Clear() '۹۶/۶/۸
        t42.Clear() '۹۶/۶/۸
        t43.Clear() '۹۶/۶/۹
        t44.Clear() '۹۶/۶/۹
        t45.Clear() '۹۶/۶/۱۰
        t46.Clear() '۹۶/۶/۱۰
        t47.Clear() '۹۶/۶/۱۱
        t48.Clear() '۹۶/۶/۱۱
        t49.Clear() '۹۶/۶/۱۲
        t50.Clear() '۹۶/۶/۱۲
        t51.Clear() '۹۶/۶/۱۲
        t52.Clear() '۹۶/۶/۱۲

        t53.Clear() '۹۶/۶/۱۳
        t54.Clear() '۹۶/۶/۱۳
        t55.Clear() '۹۶/۶/۱۴
        t56.Clear() '۹۶/۶/۱۴
        t57.Clear() '۹۶/۶/۱۵
        t58.Clear() '۹۶/۶/۱۵
        t59.Clear() '۹۶/۶/۱۶
        t60.Clear() '۹۶/۶/۱۶
        t61.Clear() '۹۶/۶/۱۶

        ' Index 5 assumes c1 has at least six items; a shorter list would raise an error here.
        c1.SelectedIndex = 5

        c2.SelectedIndex = 0

        ts.Clear()
        ' Focus is set after the fields are cleared, so typing starts in the first box of the
        ' focus chain.
        t1.Focus()

        ' These strings are emptied together with the fields so that no condition built from
        ' earlier input outlives a reset.
        shart = ""
        shart_bank = ""
        shart_daramad = ""
        shart_bank1 = ""
        shart_daramad1 = ""
        Noetatriktavafogi = False

    End Sub

    ''' <summary>
    ''' Form-level keys: Escape closes the dialog and F9 hands over to nomayesh, whatever box has
    ''' focus.
    ''' </summary>
    Private Sub Form_Kh_Odat_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F9 Then
            nomayesh()
        End If
    End Sub

    Private Sub Form_Kh_Odat_Filter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' VB's And evaluates both sides, so noe_form is read even when the form is hidden. This
        ' case and the next differ only in the noe_form test, so at most one of the two runs.
        If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible = True And Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form = "Form_Kh_Aval_Sandog" Then
            GroupPanel3.Visible = False
            LabelX18.Visible = False : c2.Visible = False
        End If


        ' For any other noe_form value, both combo boxes and their labels go, but GroupPanel3
        ' stays visible.
        If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible = True And Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form <> "Form_Kh_Aval_Sandog" Then
            LabelX18.Visible = False : c2.Visible = False
            LabelX17.Visible = False : c1.Visible = False
        End If

        ' Checked independently of the two cases above, so it can hide the same controls again
        ' when both forms are visible.
        If Form_Kh_Nagd.Visible = True Then
            GroupPanel3.Visible = False
            LabelX18.Visible = False : c2.Visible = False
            LabelX17.Visible = False : c1.Visible = False
        End If
    End Sub

    Private Sub Form_Kh_Odat_Filter_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs on Shown rather than Load, because Focus only takes effect once the form is
        ' displayed.
        reset()
    End Sub

    ''' <summary>
    ''' Each box moves forward on Down or Enter and back on Up, giving the order t1, t2, t3, t60,
    ''' t61, t4 to t8, c1, c2, t9, t11.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t2.Focus()
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t3.Focus()
    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then t2.Focus()
        ' t3 jumps to t60 and t61 before t4, so that pair sits between t3 and t4 in the entry
        ' order.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t60.Focus()
    End Sub

    Private Sub t60_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t60.KeyDown
        If e.KeyCode = Keys.Up Then t3.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t61.Focus()
    End Sub

    Private Sub t61_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t61.KeyDown
        If e.KeyCode = Keys.Up Then t60.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t4.Focus()
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then t61.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t5.Focus()
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then t4.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t6.Focus()
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then t5.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t7.Focus()
    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Up Then t6.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t8.Focus()
    End Sub

    Private Sub t8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t8.KeyDown
        If e.KeyCode = Keys.Up Then t7.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' When Load has hidden c1, focus skips the combo boxes and goes straight to ts.
            If c1.Visible = True Then c1.Focus() Else ts.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_Tarif_Bank_Entekhab1.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' explicitly.
            Form_Tarif_Bank_Entekhab1.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The combo boxes use Right to go back and Left or Enter to go forward, unlike the Up and Down
    ''' keys of the text boxes.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Right Then
            ' Marking the key handled stops the combo box from also treating the arrow key as a
            ' change of selection.
            e.Handled = True
            t8.Focus()
        End If

        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' If c2 is hidden, the next stop after c1 is ts.
            If c2.Visible = True Then
                c2.Focus()
            Else
                ts.Focus()
            End If
        End If
    End Sub

    Private Sub c2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            c1.Focus()
        End If

        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' After c2 the chain moves on to t9, which leads on to t11 rather than t10.
            t9.Focus()
        End If
    End Sub

    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown
        ' Up from t9 goes to ts, not to c2, so going backward skips the combo boxes.
        If e.KeyCode = Keys.Up Then ts.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t11.Focus()
        If e.KeyCode = Keys.F1 Then
            ' Both values are set before ShowDialog so that the picker can read them when it
            ' opens.
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 1
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub


End Class
