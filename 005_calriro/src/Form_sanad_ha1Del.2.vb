' Handles input on a voucher form whose amount boxes are regrouped with thousands separators as
' the user types, with the caret kept at the end. TextBox11 also sets CheckBox1 and turns red when
' negative. The date box TextBox2 is regrouped as ####/##/##. Pressing Enter there runs chek_date
' and, only if it passes, calls sabt1. reset returns the counters and every input control to their
' starting state.
Option Compare Text

Imports Bravara
Imports Bravara.hesabdari_code
Imports Fensaro_mosharekat.report.CrystalReports1
Imports Fensaro_mosharekat.Train

Imports System.Data.OleDb
Imports System.data.SqlClient

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_fensaro1 As calriro.fensaroTexbox.TextboxX_fensaro

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        My.Forms.Form_search_sanad.ShowDialog()

    End Sub


    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        My.Forms.Form_Search_Hesab.ShowDialog()

    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

        ' Commas are stripped before testing, so already-grouped text is parsed again. For example
        ' "1234567" becomes "1,234,567".
        If IsNumeric(Replace(TextBox5.Text, ",", "")) Then
            TextBox5.Text = Format(CDec(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        End If

        ' Assigning Text resets the caret, so it is moved back to the end to let typing continue.
        TextBox5.SelectionStart = Len(TextBox5.Text)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If IsNumeric(Replace(TextBox4.Text, ",", "")) Then
            TextBox4.Text = Format(CDec(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        End If
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        If IsNumeric(Replace(TextBox11.Text, ",", "")) Then
            TextBox11.Text = Format(CDec(Replace(TextBox11.Text, ",", "")), "###,###,###,###,###,###,###,###")
        End If
        TextBox11.SelectionStart = Len(TextBox11.Text)

        ' Val stops at the first comma, so "1,234" gives 1. That is still enough for these zero
        ' and nonzero tests.
        If Val(TextBox11.Text) = 0 And Val(TextBox5.Text) <> 0 And Val(TextBox4.Text) <> 0 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        ' AndAlso keeps CDec from running on text that is not numeric.
        If IsNumeric(Replace(TextBox11.Text, ",", "")) AndAlso CDec(Replace(TextBox11.Text, ",", "")) < 0 Then
            TextBox11.ForeColor = Color.Red
        Else
            TextBox11.ForeColor = Color.Black
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Focus moves on only when the trimmed date passes chek_date. Otherwise it stays on
            ' TextBox2 for correction.
            If chek_date(Trim(TextBox2.Text)) = True Then
                TextBox3.Focus()
                sabt1()
            Else
                TextBox2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Slashes are removed and the digits regrouped, so "14020105" becomes "1402/01/05".
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), _
                            "####/##/##")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub
    Public Sub reset()
        j = -1 : k = -1 : mh = 0 : m_r = -2
        ListBox1.Items.Clear()
        TextBox2.Text = date_roze

        TextBox3.Clear()
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        DataGridView1.DataSource = Nothing
        TextBox4.Clear()
        TextBox5.Clear()

        TextBox11.Clear()

        Me.TextboxX_fensaro1.Text = ""
        ' ComboBox1 must hold at least one item, or setting index 0 throws.
        Me.ComboBox1.SelectedIndex = 0


        Me.TextBoxX1.Clear()


    End Sub


End Class
