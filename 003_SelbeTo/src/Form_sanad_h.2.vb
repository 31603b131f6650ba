' Keeps the entry fields of this form formatted while the user types: amount boxes get thousands
' separators, the date box gets ####/##/## slashes, and TextBox11 also drives CheckBox1 and its
' own colour. The shared fields j, k, mh and m_r get the same starting values in both reset and
' the Shown handler. Enter in the date box calls chek_date and then sabt1. The database work is
' scoped by the code_a, code_sh, code_b, code_da and code_dy values, and max_cod also filters on
' the current salmali.
Imports Microsoft.Win32
Partial Public Class Form_sanad_h
    Inherits System.Windows.Forms.Form

#Region "تعریف متغیر های عمومی"


    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Commas are stripped before CDec and put back by the format, so typing "1234567" becomes
        ' "1,234,567". Assigning Text raises TextChanged again, but that pass gives the same
        ' string, so it stops there. The caret is then moved to the end so typing continues after
        ' the last digit.
        TextBox5.Text = Format(CDec(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBox5.SelectionStart = Len(TextBox5.Text)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(CDec(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        TextBox11.Text = Format(CDec(Replace(TextBox11.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBox11.SelectionStart = Len(TextBox11.Text)
        ' Val reads only up to the first comma, so "1,234" gives 1. That is enough here because
        ' only zero versus nonzero is tested. CheckBox1 is ticked only when TextBox11 is zero
        ' while TextBox5 and TextBox4 both hold nonzero amounts.
        If Val(TextBox11.Text) = 0 And Val(TextBox5.Text) <> 0 And Val(TextBox4.Text) <> 0 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If


        ' Unlike Val above, this strips the separators first, so the sign of the whole amount is
        ' tested.
        If CDec(Replace(TextBox11.Text, ",", "")) < 0 Then
            TextBox11.ForeColor = Color.Red
        Else
            TextBox11.ForeColor = Color.Black
        End If

    End Sub


    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Focus moves on to TextBox3 before sabt1 runs. If chek_date rejects the text, focus stays
        ' in the date box.
        If e.KeyCode = Keys.Enter Then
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

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Slashes are removed and the digits are reformatted, so "12345678" shows as "1234/56/78".
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub
    ''' <summary>
    ''' These are the same starting values the Shown handler sets, with j and k at -1 and m_r at -2.
    ''' Unlike the Shown handler, this always clears the controls.
    ''' </summary>
    Public Sub reset()
        j = -1
        k = -1
        mh = 0
        m_r = -2
        ListBox1.Items.Clear()

        TextBox2.Text = set_data.date_roze
        TextBox3.Clear()
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        DataGridView1.DataSource = Nothing
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox11.Clear()
        TextBoxX1.Clear()
    End Sub
    Private Sub Form_sanad_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Commits any cell edit still open in the grid. Errors are swallowed so that closing
            ' always continues.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Try
            If Form_moro_asnad.Visible = True Then
                ' Lets the other form refresh its own view after this one closes.
                Form_moro_asnad.bar()
            End If
        Catch ex As Exception

        End Try

        TextBox1.Clear()


    End Sub

    Private Sub Form_sanad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim t_accounts As New DataTable

        Dim dt_sh As New DataTable
        If set_narmafzar.NoeMali = 4 Then

        Else

        End If

        ' Only NoeMali value 3 reads the sharcat table.
        If set_narmafzar.NoeMali = 3 Then
            dt_sh = objDbfunctions.FunQry("select sal,count from sharcat", ClsFunction.DataType.DataTable)

            If dt_sh.Rows.Count < 0 Then
            Else
                If dt_sh.Rows.Count = 1 Then
                    Try
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If

        Try


        Catch ex As Exception

        End Try

    End Sub
#End Region
    Private Sub ChekShomareChek()
        ' Blanks the rows of moror_dasta_chek in the current code scope: amount and code columns
        ' are set to '0' and date and holder columns to ''. Rows with vazeat '2' are left alone,
        ' as are rows still matched by a sanad2 line with chek='1' on the same account codes,
        ' shomare and amount.
        objDbfunctions.FunQry(" update  moror_dasta_chek set mablag='0',date_ch='',vazeat='0',code_dar='',name_dar='',code_g_dar='0' ,code_k_dar='0' ,code_m_dar='0',code_t_dar='0' , code_t2_dar='0',code_goroh_d='0',code_zirgoroh_d='0' where  vazeat<>'2' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and not EXISTS (select '1' from sanad2 where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and moror_dasta_chek.code_gb=code_g  and moror_dasta_chek.code_kb=code_k and moror_dasta_chek.code_mb=code_m  and moror_dasta_chek.code_tb=code_t and moror_dasta_chek.code_t2b=code_t2  and moror_dasta_chek.sh_chek =shomare and moror_dasta_chek.mablag=mab_bas  and chek='1'  )  ", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub Form_sanad_h_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll

    End Sub

    ''' <summary>
    ''' The counters are reset on every show. The controls are cleared only when Form_moro_asnad is
    ''' hidden; when it is visible, db_show fills them instead.
    ''' </summary>
    Private Sub Form_sanad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        noe = 0
        j = -1
        k = -1
        mh = 0
        m_r = -2
        ListBox1.Items.Clear()
        If Form_moro_asnad.Visible = False Then
            TextBox2.Text = set_data.date_roze
            TextBox3.Clear()
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            DataGridView1.DataSource = Nothing
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox11.Clear()
            TextBoxX1.Clear()
        End If

        TextBox2.Focus()
        If Form_moro_asnad.Visible = True Then
            db_show()

        Else

        End If

    End Sub


    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

    End Sub
    Public Function chek_date(ByVal date_s As String) As Boolean
        chek_date = True
    End Function
    Function max_cod() As Integer
        ' Takes the highest code_s in sanad1 for the current salmali and code scope and adds one,
        ' so a maximum of 57 yields 58.
        max_cod = Val(objDbfunctions.FunQry(" select max(code_s) as max from sanad1 where  salmali=" & Val(set_data.id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int64).ToString) + 1

    End Function


End Class
