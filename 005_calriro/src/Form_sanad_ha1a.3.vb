' Handles date entry, resetting and closing for a document form: the date box keeps its text in
' ####/##/## shape, Enter calls sabt1 only after chek_date accepts the date, and F4 calls sabt.
' Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form


    Friend WithEvents TextboxX_chekad1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekad2 As fensaro.TextboxX_fensaroAll

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If chek_date(Trim(TextBox2.Text)) = True Then
                TextBox3.Focus()
                sabt1()
            Else
                TextBox2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Up Then TextBox1.Focus()

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Slashes are stripped, Val reads the digits as a number and Format puts them back, so
        ' typing 14020115 shows 1402/01/15; setting Text raises this event again, but the second
        ' pass yields the same text.
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        ' Rewriting Text moves the caret, so it is put back at the end and typing continues there.
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    Public Sub reset()
        TextboxX_chekad2.Visible = False
        TextboxX_chekad2.Clear()
        j = -1
        k = -1
        mh = 0
        m_r = -2
        ListBox1.Items.Clear()
        LabelX12.Text = ""
        TextBox2.Text = date_roze
        TextBox3.Clear()
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        DataGridView1.DataSource = Nothing
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox11.Clear()
        TextboxX_chekad1.Text = ""
        ComboBox1.SelectedIndex = 0
        TextBoxX1.Clear()
    End Sub

    Private Sub Form_sanad_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        code_s = 0
        ' Failures in ending the grid edit or refreshing the list form are ignored, so closing
        ' still completes.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Try
        End Try
        Try
            If Form_moro_asnad1.Visible = True Then Form_moro_asnad1.bar()
        Catch ex As Exception
            Exit Try
        End Try
        TextBox1.Clear()
        Form_show.shomare_sanad = 0
    End Sub

    Private Sub Form_sanad_h_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.Escape Then
        End If
    End Sub

End Class
