''' <summary>
''' A report-parameter form: it collects a year, two combo choices, a ten-character personnel code
''' and a further value, then calls G_Frm_M_gozaresh_Hogog_M21.lode_asli. When shown, it reserves a
''' row in p_M_Mohasebe_Hogog_gozaresh with the next free id and code_p '-1'. On closing, it deletes
''' rows with that id that match the current set_data codes. Leaving t2 zero-pads the code. Each
''' change to t2 looks up the person's name into t3, and print relies on t3 to tell whether a valid
''' person was found.
''' </summary>
Public Class G_Frm_M_gozaresh_Hogog2

    ''' <summary>
    ''' Set once in the Shown handler and reused by the delete in FormClosing, so both statements
    ''' refer to the same reserved id.
    ''' </summary>
    Dim id As Double = 0
    ''' <summary>
    ''' Holds the zero-padded personnel code written back into t2 on leave.
    ''' </summary>
    Dim code_p As String

#Region " فرم "

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub G_Frm_M_gozaresh_Hogog1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Removes the row reserved in the Shown handler, filtered by id and the five set_data
        ' codes.
        objDbfunctions.FunQry(" delete p_M_Mohasebe_Hogog_gozaresh  where  id='" & id & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub Form_M_Mohasebe_Hogog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If

    End Sub
    Private Sub reset()
        t1.Clear()
        t2.Clear()
        t3.Clear()
        t4.Clear()
        ' Defaults the year box to the first four characters of the Shamsi date converted from
        ' dRemoteDate, which is the year part.
        t1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        c1.SelectedIndex = 0
        c2.SelectedIndex = 0
        t1.Focus()
    End Sub
    Private Sub G_Frm_M_Mohasebe_Hogog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dt  As New DataTable
        
        ' An empty table still returns one row holding NULL, so Val of the empty text gives 0 and
        ' id becomes 1. Otherwise, for example, a max of 41 yields id 42.
        dt = objDbfunctions.FunQry(" select max(id) from p_M_Mohasebe_Hogog_gozaresh ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            id = Val(dt.Rows(0).Item(0).ToString) + 1
        End If
        ' Reserves the id with a placeholder code_p of '-1'.
        objDbfunctions.FunQry(" insert into p_M_Mohasebe_Hogog_gozaresh  (id,code_p) values (" & id & " , '-1' ) ", ClsFunction.DataType.DataTable)
        reset()
    End Sub

#End Region

#Region "textbox"

    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            c1.Focus()
        End If
    End Sub

#End Region

#Region " c "

    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        ' Right moves back and Enter or Left moves forward, following the right-to-left order of
        ' the fields.
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            t1.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            t2.Focus()
        End If
    End Sub

#End Region
    Private Sub t2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.Leave
        ' Only a positive number is kept. Anything else empties the box.
        If Val(t2.Text) > 0 Then
            Dim i, j As Integer
            Dim str As String = ""
            If Len(Trim(t2.Text)) < 10 Then
                ' The loop runs from 0 to 9 minus the length, producing 10 minus the length zeros.
                ' For "123" it runs 0..6, giving seven zeros and "0000000123". Input of ten or
                ' more characters is left unpadded.
                For i = 0 To 9 - Len(Trim(t2.Text))
                    str = Trim(str & "0")
                Next
            End If
            code_p = Trim(str & Trim(t2.Text))
            ' Assigning the padded text raises t2_TextChanged again, so the name lookup reruns
            ' with the full code.
            t2.Text = code_p
        Else
            t2.Clear()
        End If

    End Sub
#Region "t2"

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' Tells the picker dialog which form opened it before showing it modally.
            F1_Frm_Av_persnel_motabar_mahane.frm_name = "G_Frm_M_gozaresh_Hogog2"
            F1_Frm_Av_persnel_motabar_mahane.ShowDialog()
            F1_Frm_Av_persnel_motabar_mahane.Dispose()
        End If
        If e.KeyCode = Keys.Up Then
            c1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            c2.Focus()
        End If
    End Sub

#End Region

#Region " c2 "

    Private Sub c2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            t2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            t4.Focus()
        End If
    End Sub

#End Region

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then
            c2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Enter or Down hands focus to the toolbar's print button.
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
        If e.KeyCode = Keys.F1 Then
            F1_Frm_List_item.ShowDialog()
            F1_Frm_List_item.Dispose()
        End If
    End Sub

    Private Sub t2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        Dim dt As New DataTable
       
        ' Matches the exact code within the current set_data scope. Single quotes in the typed
        ' code are doubled so they stay inside the SQL literal.
        dt = objDbfunctions.FunQry(" select name_p + ' ' + family_p as name_k from p_etlate_persnel where code_p ='" & Replace(Trim(t2.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If (dt.Rows.Count > 0) Then
            t3.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            ' An error appears only once ten characters are typed and nothing matches. Shorter
            ' partial input just clears the name without a message.
            If Len(t2.Text) = 10 Then
                PMsgBox.ShowMessage(1, "لطفا کد پرسنل را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                t2.Clear()
                t2.Focus()
            End If
            t3.Clear()
        End If

    End Sub

    Private Sub print()

        ' An empty t3 means no successful lookup, so printing is refused.
        If Trim(t3.Text) = "" Then
            PMsgBox.ShowMessage(1, "لطفا پرسنل مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' The year must have at least four characters.
        If Len(t1.Text) < 4 Then
            PMsgBox.ShowMessage(1, "لطفا سال را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        G_Frm_M_gozaresh_Hogog_M21.lode_asli()
    End Sub
    
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        print()
    End Sub

    Private Sub c2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        ' Changing the second selection discards the value in t4.
        t4.Clear()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        reset()
    End Sub

  
    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged

    End Sub
End Class
