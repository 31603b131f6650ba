' Lets the user pick an account from a grid filled by a query built from shared state such as noe,
' NoeMali, salmali, the code_* values and the s1, s2, s5 and ShartCodeHesab fragments.
' db_goroh_show runs the query into dtab and binds it to the grid's existing columns by position.
' reset1 clears the filter fragments and reloads. F2 reloads after the account-definition form
' closes, Esc closes the form and F12 calls entakab. Option Compare Text makes string comparisons
' in this file case-insensitive.
Option Compare Text

Partial Public Class Form_entakhab_hasab_asli_vabaste1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entering either text box clears the other, so only one holds a value at a time.
    ''' </summary>
    Private Sub TextBoxX2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX2.Enter
        TextBoxX1.Clear()
    End Sub

    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.Enter
        TextBoxX2.Clear()
    End Sub

    ''' <summary>
    ''' Only digits and backspace get through. Any other key is replaced with the empty character,
    ''' so it is not typed. The handler covers TextBoxX2 and TextBox1, not TextBoxX1.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX2.KeyPress, TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And Not (e.KeyChar = vbBack) Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Every typed key is blanked, so these combo boxes can change only by choosing from their
    ''' list.
    ''' </summary>
    Private Sub ComboBoxEx1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEx2.KeyPress, ComboBoxEx1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click


        Me.Close()

    End Sub

    Private Sub db_goroh_show()
        ' This runs before shart_bank is read below.
        Call set_code_bank()
        Dim shart As String
        ' In this branch, shart is placed before ShartCodeHesab and each part ends in " and ". In
        ' the other branch, shart is appended after the fixed conditions and each part starts with
        ' " and ".
        If noe = 2110 Or noe = 1110 Or noe = 1111 Then

            shart = ""

            If cm1.Visible = True And cm1.SelectedIndex = 0 Then
                ' For example, with cm1 visible at index 0, the filter keeps group 1 rows that
                ' match shart_bank and have a nonzero code_t or code_t2.
                shart = "  (code_g=1  " & shart_bank & "  and (code_t>0 or code_t2>0)) and "
            End If

            If noe = 110 Then
                shart = shart & " code_g = '6' and "
            ElseIf NoeMali = 1 Then
                shart = shart & " code_g <> '6' and "
            End If
            dtab = objDbfunctions.FunQry("select * from  code_hasabF(" & id_salmali & ",'" & code_dy & "')  where " & shart & ShartCodeHesab & " salmali  =" & id_salmali & "  " & s1 & s2 & s5 & "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)
            dtab = objDbfunctions.FunQry("select * from  code_hasabF(" & id_salmali & ",'" & code_dy & "')  where " & shart & ShartCodeHesab & " salmali  =" & id_salmali & "  " & s1 & s2 & s5 & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)
        Else

            shart = ""
            If cm1.Visible = True And cm1.SelectedIndex = 0 Then shart = "  and code_g=8  "

            ' When salmali is below 1399 or NoeMali is not 1, no query runs and dtab keeps
            ' whatever it held before.
            If salmali >= 1399 And NoeMali = 1 Then
                If noe = 110 Then
                    shart = shart & " and code_g = '6'  "
                ElseIf NoeMali = 1 Then
                    shart = shart & " and code_g <> '6'   "
                End If
                ' Keeps only accounts that appear in sanad2 for the same year, code_dy and
                ' code_da, matching all five code levels through the alias d.
                If noe = 2111 Then shart = shart & "  And EXISTS(select top(1) code_g from sanad2  where salmali=" & Trim(CStr(id_salmali)) & " And d.code_dy=code_dy  And d.salmali=salmali  And d.code_g=code_g And d.code_k=code_k And d.code_m=code_m And d.code_t=code_t And d.code_t2=code_t2  And code_da='" & code_da & "' and code_dy='" & code_dy & "' ) "

                dtab = objDbfunctions.FunQry("select * from  code_hasabF(" & id_salmali & ",'" & code_dy & "') as d  where " & ShartCodeHesab & " salmali  =" & id_salmali & "  " & s1 & s2 & s5 & "   " & shart & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)
                dtab = objDbfunctions.FunQry("select * from  code_hasabF(" & id_salmali & ",'" & code_dy & "') as d  where " & ShartCodeHesab & " salmali  =" & id_salmali & "  " & s1 & s2 & s5 & "      " & shart & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)

            End If

        End If

        ' Unbinding first and turning off AutoGenerateColumns keeps the designer's columns.
        ' Columns 0 to 10 must stay in the order mapped below.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_h"
        DataGridView1.Columns(2).DataPropertyName = "code_hm"
        DataGridView1.Columns(3).DataPropertyName = "name_m"
        DataGridView1.Columns(4).DataPropertyName = "code_hk"
        DataGridView1.Columns(5).DataPropertyName = "name_k"
        DataGridView1.Columns(6).DataPropertyName = "code_g"
        DataGridView1.Columns(7).DataPropertyName = "code_k"
        DataGridView1.Columns(8).DataPropertyName = "code_m"
        DataGridView1.Columns(9).DataPropertyName = "code_t"
        DataGridView1.Columns(10).DataPropertyName = "code_t2"
        ' Any error from clearing the selection is ignored, so the grid loads with no row
        ' selected.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_entakhab_hasab1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If (e.KeyCode = Keys.F2) Then
            ' The dialog is modal, so the reload runs only after it closes and then shows any
            ' accounts added there.
            Form_tarif_hasab.ShowDialog()
            Call db_goroh_show()

        End If

        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then Call entakab()

    End Sub

    Private Sub reset1()
        ' s3 and s4 are cleared too, though only s1, s2 and s5 reach the query.
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        Call db_goroh_show()
        TextBox1.Clear()
        TextBox2.Clear()
        ComboBoxEx1.Text = Trim(ComboItem1.Text)
        ComboBoxEx2.Text = Trim(ComboItem4.Text)
        ' Focus and the first cell are set only when rows exist, since Rows(0) would fail on an
        ' empty grid.
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        End If
    End Sub
End Class
