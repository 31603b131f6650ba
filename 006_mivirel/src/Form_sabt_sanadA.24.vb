' Decides which follow-up routine to run when a new record is requested, based on which other
' forms are currently open, and then closes this form. ne is reached from the New toolbar button
' and from F2 on the navigator, while F12 on the navigator calls sabt instead. Every check is a
' separate If, so several routines can run in one call when several qualifying forms are open.
Imports System.Data.OleDb

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Private Sub ne()

        ' And evaluates both sides, so Val reads TextBox9 even when the form is hidden; Val gives
        ' 0 for blank or non-numeric text as well as for "0".
        If My.Forms.Form_factor_kharid_a.Visible = True And Val(My.Forms.Form_factor_kharid_a.TextBox9.Text) = 0 Then
            ne1()
            ' The code is read after ne1 has run, cleared, and then written back, so the box's
            ' text changes twice and any TextChanged handlers fire again with the same code; the
            ' branches below repeat this pattern.
            Dim code_f As String = My.Forms.Form_factor_kharid_a.TextBox1.Text
            My.Forms.Form_factor_kharid_a.TextBox1.Clear()
            My.Forms.Form_factor_kharid_a.TextBox1.Text = code_f
        End If

        If My.Forms.Form_factor_b_kharid_A.Visible = True And Val(My.Forms.Form_factor_b_kharid_A.TextBox9.Text) = 0 Then
            ne2()
            Dim code_f_b As String = My.Forms.Form_factor_b_kharid_A.TextBox1.Text
            My.Forms.Form_factor_b_kharid_A.TextBox1.Clear()
            My.Forms.Form_factor_b_kharid_A.TextBox1.Text = code_f_b
        End If

        If My.Forms.Form_factor_forosh_a.Visible = True And Val(My.Forms.Form_factor_forosh_a.TextBox9.Text) = 0 Then
            ne3()
            Dim code_f_f As String = My.Forms.Form_factor_forosh_a.TextBox1.Text
            My.Forms.Form_factor_forosh_a.TextBox1.Clear()
            My.Forms.Form_factor_forosh_a.TextBox1.Text = code_f_f
        End If

        If My.Forms.Form_factor_b_forosh_a.Visible = True And Val(My.Forms.Form_factor_b_forosh_a.TextBox9.Text) = 0 Then
            ne4()
            Dim code_f_b_f As String = My.Forms.Form_factor_b_forosh_a.TextBox1.Text
            My.Forms.Form_factor_b_forosh_a.TextBox1.Clear()
            My.Forms.Form_factor_b_forosh_a.TextBox1.Text = code_f_b_f
        End If

        If My.Forms.Form_havala_masraf_dakhalia.Visible = True Then
            ne5()
            Dim code_h As String = My.Forms.Form_havala_masraf_dakhalia.TextBox1.Text
            My.Forms.Form_havala_masraf_dakhalia.TextBox1.Clear()
            My.Forms.Form_havala_masraf_dakhalia.TextBox1.Text = code_h
        End If


        If My.Forms.Form_daryaft_a.Visible = True Then
            ne6()
            Dim g As String = My.Forms.Form_daryaft_a.TextBox1.Text
            My.Forms.Form_daryaft_a.TextBox1.Clear()
            My.Forms.Form_daryaft_a.TextBox1.Text = g
        End If
        ' Unlike the branches above, no TextBox1 refresh follows ne7.
        If My.Forms.Form_pardakhta.Visible = True Then
            ne7()
        End If
        ' TextBox13 holds one trimmed status value, so at most one of the checks for "3", "4", "5"
        ' and "6" runs per call.
        If My.Forms.Form_chek_moshtary_a.Visible = True And Trim(My.Forms.Form_chek_moshtary_a.TextBox13.Text) = "3" Then
            ne_sabt_chek_moshtary1()
        End If
        If My.Forms.Form_chek_moshtary_a.Visible = True And Trim(My.Forms.Form_chek_moshtary_a.TextBox13.Text) = "4" Then
            ne_sabt_chek_moshtary_vosol_nazdbank()
        End If
        If My.Forms.Form_chek_moshtary_a.Visible = True And Trim(My.Forms.Form_chek_moshtary_a.TextBox13.Text) = "5" Then
            ne_sabt_chek_moshtary_bargasht_nazdebank()
        End If
        If My.Forms.Form_chek_moshtary_a.Visible = True And Trim(My.Forms.Form_chek_moshtary_a.TextBox13.Text) = "6" Then
            ne_sabt_chek_moshtary_bargasht_vagozarshode()
        End If
        ' The same status test applies to the other cheque form, with "2" and "3".
        If My.Forms.Form_chek_sherkat_a.Visible = True And Trim(My.Forms.Form_chek_sherkat_a.TextBox13.Text) = "2" Then
            ne_sabt_chek_shercat_vodol()
        End If
        If My.Forms.Form_chek_sherkat_a.Visible = True And Trim(My.Forms.Form_chek_sherkat_a.TextBox13.Text) = "3" Then
            ne_sabt_chek_shercat_bargasht1()
        End If
        If My.Forms.Form_sanad_aftatahe_a.Visible = True Then
            new_sabt_sanad_eftatahea()
        End If

        ' The form closes after every matching routine, even when no branch matched.
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F12 Then
            sabt()
        End If
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
    End Sub
End Class
