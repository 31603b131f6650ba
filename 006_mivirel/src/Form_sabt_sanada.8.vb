' Lets the user pick a document from DataGridView2 and apply it to whichever other forms are
' currently open. Double-clicking a row or pressing Enter in the grid runs sabt. sabt looks up the
' selected document's flag for the current fiscal year (codesalmali). If the flag is not "1", it
' calls the posting routine for each visible target form and then closes this form. The Left and
' Right arrow keys move focus from the grid to buttons on BindingNavigator1.
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton

    Private Sub sabt()
        ' An empty grid goes to the message at the bottom, and a row that exists but is not
        ' selected gets the same message here, so nothing is posted without a selected row.
        If Me.DataGridView2.Rows.Count > 0 Then
            If Me.DataGridView2.CurrentRow.Selected = False Then
                Call Pmsgbox.ShowMessage(1, "لطفا سند مورد نظر را انتخاب کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else

                Dim adapter As New SqlClient.SqlDataAdapter
                Dim ds As New DataSet
                adapter.SelectCommand = New SqlClient.SqlCommand
                adapter.SelectCommand.Connection = Form_voroda.con
                ' The document code comes from the first cell of the current row, and the fiscal
                ' year comes from codesalmali, so the same code in another year is a separate
                ' record.
                adapter.SelectCommand.CommandText = "SELECT falag  FROM  sanad1  where  code_s=@code_s and  salmali=@salmali"
                adapter.SelectCommand.Parameters.AddWithValue("@code_s", Me.DataGridView2.CurrentRow.Cells(0).Value)
                adapter.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                adapter.SelectCommand.CommandType = CommandType.Text
                adapter.Fill(ds, "sanad")
                ' Reads the first returned row, so at least one sanad1 row must match. Any value
                ' other than "1" (including an empty one) lets the document be applied, while "1"
                ' shows the already-opened message in the Else branch.
                If Trim(ds.Tables("sanad").Rows(0)(0).ToString) <> "1" Then
                    ' Each target form is checked on its own, so if several matching forms are
                    ' visible, each of their routines runs in this order before the form closes.
                    If Form_sanad_aftatahe_a.Visible = True Then
                        Call sabt_sanad_eftatahea()
                    End If

                    ' The invoice forms are handled only when TextBox9 evaluates to 0. Val returns
                    ' 0 for empty or non-numeric text, so a blank box also qualifies.
                    If Form_factor_kharid_a.Visible = True And Val(Form_factor_kharid_a.TextBox9.Text) = 0 Then
                        Call sabt1()
                        Dim hosn1 As String
                        hosn1 = Form_factor_kharid_a.TextBox1.Text
                        ' Setting Text to the value it already has does not raise TextChanged, so
                        ' clearing it first forces the target form's change handling to run again
                        ' on the same number.
                        Form_factor_kharid_a.TextBox1.Clear()
                        Form_factor_kharid_a.TextBox1.Text = hosn1

                    End If
                    If Form_factor_b_kharid_A.Visible = True And Val(Form_factor_b_kharid_A.TextBox9.Text) = 0 Then
                        Call sabt2()
                        Dim hosn2 As String
                        hosn2 = Form_factor_b_kharid_A.TextBox1.Text
                        Form_factor_b_kharid_A.TextBox1.Clear()
                        Form_factor_b_kharid_A.TextBox1.Text = hosn2

                    End If
                    If Form_factor_forosh_a.Visible = True And Val(Form_factor_forosh_a.TextBox9.Text) = 0 Then
                        Call sabt3()
                        Dim hosn3 As String
                        hosn3 = Form_factor_forosh_a.TextBox1.Text
                        Form_factor_forosh_a.TextBox1.Clear()
                        Form_factor_forosh_a.TextBox1.Text = hosn3

                    End If
                    If Form_factor_b_forosh_a.Visible = True And Val(Form_factor_b_forosh_a.TextBox9.Text) = 0 Then
                        Call sabt4()
                        Dim hosn4 As String
                        hosn4 = Form_factor_b_forosh_a.TextBox1.Text
                        Form_factor_b_forosh_a.TextBox1.Clear()
                        Form_factor_b_forosh_a.TextBox1.Text = hosn4

                    End If
                    If Form_havala_masraf_dakhalia.Visible = True Then
                        Call sabt5()
                        Dim hosn5 As String
                        hosn5 = Form_havala_masraf_dakhalia.TextBox1.Text
                        Form_havala_masraf_dakhalia.TextBox1.Clear()
                        Form_havala_masraf_dakhalia.TextBox1.Text = hosn5

                    End If

                    If Form_daryaft_a.Visible = True Then
                        Call sabt6()
                        Dim hosn6 As String
                        hosn6 = Form_daryaft_a.TextBox1.Text
                        Form_daryaft_a.TextBox1.Clear()
                        Form_daryaft_a.TextBox1.Text = hosn6

                    End If

                    If Form_pardakhta.Visible = True Then
                        Call sabt7()
                    End If

                    ' The code in TextBox13 picks one customer-cheque routine: "3", "4", "5" or
                    ' "6". Any other value posts no cheque.
                    If Form_chek_moshtary_a.Visible = True And Trim(Form_chek_moshtary_a.TextBox13.Text) = "3" Then
                        Call sabt_chek_moshtary1()
                    End If
                    If Form_chek_moshtary_a.Visible = True And Trim(Form_chek_moshtary_a.TextBox13.Text) = "4" Then
                        Call sabt_chek_moshtary_vosol_nazdbank()
                    End If
                    If Form_chek_moshtary_a.Visible = True And Trim(Form_chek_moshtary_a.TextBox13.Text) = "5" Then
                        Call sabt_chek_moshtary_bargasht_nazdebank()
                    End If
                    If Form_chek_moshtary_a.Visible = True And Trim(Form_chek_moshtary_a.TextBox13.Text) = "6" Then
                        Call sabt_chek_moshtary_bargasht_vagozarshode()
                    End If

                    ' For the company-cheque form only "2" and "3" are handled, and each maps to
                    ' its own routine.
                    If Form_chek_sherkat_a.Visible = True And Trim(Form_chek_sherkat_a.TextBox13.Text) = "2" Then
                        Call sabt_chek_shercat_vodol()
                    End If
                    If Form_chek_sherkat_a.Visible = True And Trim(Form_chek_sherkat_a.TextBox13.Text) = "3" Then
                        Call sabt_chek_shercat_bargasht1()
                    End If

                    ' Closes only on the posting path. After the already-opened error or the
                    ' no-selection message, the form stays open for another choice.
                    Me.Close()
                Else
                    Call Pmsgbox.ShowMessage(1, " سند شماره " & Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString) & "قبلا باز شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

                ds = Nothing
            End If
        Else
            Call Pmsgbox.ShowMessage(1, "لطفا سند مورد نظر را انتخاب کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub


    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Try
            ' Marks the clicked row as selected so the selection check in sabt passes. Any
            ' exception here is ignored and sabt still runs, which then reports the problem
            ' itself.
            Me.DataGridView2.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
        Call sabt()

    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Unlike a double-click, Enter does not select the current row first, so it posts only
            ' if the row is already selected.
            Call sabt()

        End If
        ' Left and Right move focus out of the grid onto different navigator buttons. Tab is
        ' matched but does nothing.
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = Me.BindingNavigator1
            Me.ToolStripButton1.Select()
        End If
        If e.KeyCode = Keys.Right Then

            Me.ActiveControl = Me.BindingNavigator1
            Me.NewToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Tab Then
        End If

    End Sub


End Class
