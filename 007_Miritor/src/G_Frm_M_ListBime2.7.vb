' Event handlers for a form that closes on Escape or the first toolbar button, moves focus between
' inputs on Enter or Up, and opens lookup dialogs on F1. Text changes drive database lookups
' filtered by the five set_data codes. A TDeh change reads p_kargah_show and, on a single match,
' fills both TextboxX_fensaroAll boxes, sets code_karkah and writes it to p_Ev_Ahkam_Sayer. A te1
' change fills te2 from p_estekhdam. CheckBox1 and CheckBox2 are kept mutually exclusive.
Imports System
Imports System.Data
Partial Public Class G_Frm_M_ListBime2
    Inherits System.Windows.Forms.Form

    Private Sub G_Frm_M_ListBime_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub


    Private Sub TextboxX_fensaroAll1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextboxX_fensaroAll1.KeyDown

        If e.KeyCode = Keys.Up Then
            Me.c1.Focus()
        End If

        If e.KeyCode = Keys.Enter Then
            ' The navigator is made the active control first, so that selecting its toolbar button
            ' gives that button keyboard focus.
            Me.ActiveControl = Me.BindingNavigator1
            Me.ToolStripButton3.Select()
        End If
        If e.KeyCode = Keys.F1 Then
            F1_Frm_Kargah1.ShowDialog()
        End If
    End Sub


    Private Sub TDeh_KeyDown(sender As Object, e As KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TextboxX_fensaroAll1.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_Tarif_Deh_a.ShowDialog()
        End If
    End Sub

    Private Sub TDeh_TextChanged(sender As Object, e As EventArgs) Handles TDeh.TextChanged
        Dim dt As New DataTable
        ' The query does not use the text typed in TDeh, so its result depends only on the
        ' set_data codes.
        dt = objDbfunctions.FunQry(
          "SELECT shomare_kargah,name_kargah,code_kargah " _
        & " from p_kargah_show " _
        & " where code_a='" & set_data.code_a & "' " _
        & " and code_sh='" & set_data.code_sh & "'" _
        & " and code_b='" & set_data.code_b & "'" _
        & " and code_da='" & set_data.code_da & "'" _
        & " and code_dy='" & set_data.code_dy & "'  " _
        & "  order by code_kargah", ClsFunction.DataType.DataTable)
        ' Exactly one row fills the boxes and updates the database. Zero rows clear the boxes and
        ' set code_karkah to 0. Two or more rows change nothing and write nothing.
        If dt.Rows.Count = 1 Then
            Me.TextboxX_fensaroAll1.Text = Trim(dt.Rows(0).Item(0).ToString)
            Me.TextboxX_fensaroAll2.Text = Trim(dt.Rows(0).Item(1).ToString)
            code_karkah = Trim(dt.Rows(0).Item(2).ToString)
            ' The result of this update is ignored. Every p_Ev_Ahkam_Sayer row matching the five
            ' codes gets this code.
            objDbfunctions.FunQry("update  p_Ev_Ahkam_Sayer  set code_taminejtemai='" & code_karkah & "' where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ",
                              ClsFunction.DataType.DataTable)
        Else
            If dt.Rows.Count < 1 Then
                Me.TextboxX_fensaroAll1.Text = ""
                Me.TextboxX_fensaroAll2.Text = ""
                code_karkah = 0
            End If
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            ' Unchecking the other box raises its handler, but that handler acts only when its box
            ' is checked, so the two handlers do not loop.
            CheckBox2.Checked = False
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox1.Checked = False
        End If
    End Sub

    Private Sub te1_KeyDown(sender As Object, e As KeyEventArgs) Handles te1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.t1.Focus()
        End If

        If e.KeyCode = Keys.F1 Then
            ' frm_name is set before the dialog opens, and the dialog is disposed after it closes.
            F1_Frm_estekhdam1.frm_name = "disketbime"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
    End Sub

    Private Sub te1_TextChanged(sender As Object, e As EventArgs) Handles te1.TextChanged

        Dim dt As New DataTable
        ' Val reads the leading number of the text, so "12a" gives 12 and an empty box gives 0,
        ' which is then quoted into the filter.
        dt = objDbfunctions.FunQry(" SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(te1.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)


        ' When several rows match, only the first one is shown.
        If dt.Rows.Count > 0 Then
            te2.Text = Trim(dt.Rows(0).Item(0).ToString)

        Else
            te2.Clear()
        End If

    End Sub

    Private Sub TextboxX_fensaroAll2_TextChanged(sender As Object, e As EventArgs) Handles TextboxX_fensaroAll2.TextChanged

    End Sub
End Class
