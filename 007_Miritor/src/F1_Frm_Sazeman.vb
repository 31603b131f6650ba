''' <summary>
''' Lets the user pick an organisation branch from p_sazeman_show and hands it back to the form that
''' opened it. The caller sets frm_name first. dg_show uses it to choose the organisation type, and
''' selection uses it to decide which target form's fields get the chosen row's codes and names. Two
''' search boxes build one LIKE clause in s1, which dg_show appends to its query, and each refresh
''' rebinds the grid to a new dt. Enter, F12, double-click and the Select button all lead to
''' selection, which closes the form only when its matching target was written.
''' </summary>
Public Class F1_Frm_Sazeman
    Public frm_name As String
    ''' <summary>
    ''' Holds the rows of the last query. It is replaced on every dg_show call and read back through
    ''' the grid's bound columns.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Holds the extra SQL condition spliced in before ORDER BY; empty means no search filter. It
    ''' holds only the search condition from whichever box changed last.
    ''' </summary>
    Dim s1 As String = ""

#Region "keys"
    ''' <summary>
    ''' Requeries and rebinds the grid. Besides the type chosen by frm_name, rows are limited to
    ''' geyre_faal = '0', to the five codes held in set_data and to whatever condition s1 holds, and
    ''' they come back ordered by code_shobe.
    ''' </summary>
    Sub dg_show()

        Try
            ' If unbinding throws, the method leaves without running any query.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' frm_name picks the organisation type to list. Values matching no branch fall to the last
        ' query, whose LIKE N'%%' matches every non-null type. These include "form_av_kosorat"
        ' and "form_av_vam".
        If frm_name = "Form_Bank" Or frm_name = "Form_ep_bank" Or frm_name = "Frm_list_hogog_bang" Then
            dt = objDbfunctions.FunQry("SELECT name_shobe,shomare_shobe,name_sazeman,code_sazeman,code_shobe from p_sazeman_show where noe = N'" & "بانک" & "' and geyre_faal='" & "0" & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s1 & " order by code_shobe", ClsFunction.DataType.DataTable)
        ElseIf frm_name = "Etelaate_maliati" Then
            dt = objDbfunctions.FunQry("SELECT name_shobe,shomare_shobe,name_sazeman,code_sazeman,code_shobe from p_sazeman_show where noe = N'" & "دارایی" & "' and geyre_faal='" & "0" & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s1 & " order by code_shobe", ClsFunction.DataType.DataTable)
        ElseIf frm_name = "Form_kargah" Or frm_name = "F_Frm_Ev_Ahkam_Sayer_bimedarmani" Or frm_name = "F_Frm_Ev_Ahkam_Sayer_bimebazneshastagi" Or frm_name = "F_Frm_Ev_Ahkam_Sayer_bimedana" Or frm_name = "code_sazman_bimealborz" Or frm_name = "B_Frm_Estekhtam_bimedarmani" Or frm_name = "B_Frm_Estekhtam_bimebazneshastagi" Then
            dt = objDbfunctions.FunQry("SELECT name_shobe,shomare_shobe,name_sazeman,code_sazeman,code_shobe from p_sazeman_show where noe = N'" & "بیمه" & "' and geyre_faal='" & "0" & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s1 & " order by code_shobe", ClsFunction.DataType.DataTable)
        Else
            ' form_av_taahodat, which selection also handles, reaches this unfiltered branch too.
            dt = objDbfunctions.FunQry("SELECT name_shobe,shomare_shobe,name_sazeman,code_sazeman,code_shobe from p_sazeman_show WHERE (noe LIKE N'%" & "%') and geyre_faal='" & "0" & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s1 & " order by code_shobe", ClsFunction.DataType.DataTable)
        End If

        ' With auto-generation off, only the five designer columns appear, each tied to a query
        ' field by position. selection reads Cells(0) to Cells(4) by these same positions (0
        ' name_shobe, 1 shomare_shobe, 2 name_sazeman, 3 code_sazeman, 4 code_shobe), so
        ' reordering the columns changes what gets written to the calling form.
        Me.DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        Me.DataGridView1.Columns(0).DataPropertyName = "name_shobe"
        Me.DataGridView1.Columns(1).DataPropertyName = "shomare_shobe"
        Me.DataGridView1.Columns(2).DataPropertyName = "name_sazeman"
        Me.DataGridView1.Columns(3).DataPropertyName = "code_sazeman"
        Me.DataGridView1.Columns(4).DataPropertyName = "code_shobe"
        Try
            ' After each refresh no cell is current until a search box's Enter handler or a click
            ' picks one.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Closes without writing anything to the calling form.
        close()
    End Sub
 
    Private Sub Form_F1_keshvar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F10 is only marked handled, and this handler takes no other action for it. F12 is
        ' another way into selection.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If   
        If e.KeyCode = Keys.F12 Then
            selection()
        End If
    End Sub
  
    Private Sub Form_F1_Sazeman_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The first load runs with s1 still empty, so every organisation that passes the other
        ' conditions is listed.
        dg_show()

        Me.ActiveControl = Me.DataGridView1
        ' This is wrapped because an empty result has no Rows(0), and indexing it throws.
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception

        End Try
        

        ' Resets the filter once the form is up; later searches set it again through the
        ' TextChanged handlers.
        s1 = ""


        Dim DGSS As New DataGridViewCellStyle
        DGSS.BackColor = Color.WhiteSmoke
        ' The alternating WhiteSmoke style stays on the grid across all later rebinds.
        DataGridView1.AlternatingRowsDefaultCellStyle = DGSS
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' This acts on the grid's current row, not on e.RowIndex, so a double-click on a header
        ' still picks whatever row is current.
        selection()
    End Sub
    Private Sub TextBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.Enter
        ' Entering the branch-name box empties the organisation-name box. If that box held text,
        ' its TextChanged handler then resets s1 and refreshes, so only one search applies at a
        ' time.
        TextBoxX1.Clear()
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown

        ' Enter hands focus to the grid on its first row, so Enter, F12 or Select can pick it
        ' straight away. The Try blocks absorb the error raised when the filtered list is empty.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = Me.DataGridView1
            Try
                DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
                Me.DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
        ' Left jumps to the organisation-name box, whose Right key jumps back here.
        If e.KeyCode = Keys.Left Then
            TextBoxX1.Focus()
        End If
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        If Trim(TextBox6.Text) <> "" Then
            ' Searches by branch name. Single quotes are doubled before splicing, so O'Neil
            ' becomes O''Neil inside the N'%...%' literal, and the whole condition passes through
            ' ClsFunction.toPersianSQL before it is stored.
            s1 = " and  " & ClsFunction.toPersianSQL(" name_shobe like N'%" & Replace(Trim(TextBox6.Text), "'", "''") & "%' ")
        Else
            ' Empty or blank-only text removes the filter, so the full list comes back.
            s1 = ""
        End If
        dg_show()
    End Sub

    ''' <summary>
    ''' Copies the current row into the form named by frm_name and closes. Each target has its own
    ''' Try block, and the names are distinct literals, so at most one block acts. If reading fails,
    ''' for example when a cell's Value is Nothing and ToString throws, the failure is swallowed and
    ''' the form stays open.
    ''' </summary>
    Private Sub selection()
        ' With no selected row nothing is written. Clearing CurrentCell in dg_show and the Sorted
        ' handler can leave the grid in this state.
        If Me.DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        Try
            If frm_name = "Form_Bank" Then
                ' Val takes the leading number of the code text, so "0045" gives 45 and an empty
                ' string gives 0.
                Miritor.A_Frm_Bank.code_sazeman = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Miritor.A_Frm_Bank.TextboxX_chekadAll8.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
                Miritor.A_Frm_Bank.TextboxX_chekadAll2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Miritor.A_Frm_Bank.TextboxX_chekadAll5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                ' Only this target also receives code_shobe from column 4.
                Miritor.A_Frm_Bank.code_shobe = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try

        Try
            If frm_name = "Form_ep_bank" Then
                Miritor.C_Frm_Ep_Bank.code_sazeman = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Miritor.C_Frm_Ep_Bank.TextBox9.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
                Miritor.C_Frm_Ep_Bank.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Miritor.C_Frm_Ep_Bank.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "Etelaate_maliati" Then
                Miritor.A_Frm_Etelaate_Maliat.code_sazeman = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Miritor.A_Frm_Etelaate_Maliat.TextboxX_fensaroAll25.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Miritor.A_Frm_Etelaate_Maliat.TextBoxX5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            ' This target gets only the organisation code and the branch name. The other frm_name
            ' values that share the insurance query in dg_show have their own blocks below.
            If frm_name = "Form_kargah" Then
                Miritor.A_Frm_Etelaate_Bime.code_sazeman = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Miritor.A_Frm_Etelaate_Bime.TextboxX_fensaroAll6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "form_av_kosorat" Then
                ' The Double from Val goes straight into Text, so leading zeros are lost; for
                ' example, "0045" arrives as "45".
                Miritor.D_Frm_Av_marefi_Kosorat1.TextBoxX9.Text = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try

        Try
            If frm_name = "form_av_taahodat" Then
                Miritor.D_Frm_Av_marefi_Taahodat_karfarma11.TextBoxX9.Text = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try

        Try
            If frm_name = "form_av_vam" Then
                Miritor.D_Frm_Av_Marefi_Vam.TextBoxX9.Text = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try

        Try
            ' The Ahkam and Estekhtam targets all follow one pattern. The organisation code goes
            ' into a code_sazman field, and the branch number (column 1) and branch name (column
            ' 0) go into a pair of text boxes that differs per insurance kind.
            If frm_name = "F_Frm_Ev_Ahkam_Sayer_bimedarmani" Then
                Miritor.F_Frm_Ev_Ahkam_Sayer.code_sazman_bimedarmani = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Miritor.F_Frm_Ev_Ahkam_Sayer.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Miritor.F_Frm_Ev_Ahkam_Sayer.t11.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "F_Frm_Ev_Ahkam_Sayer_bimebazneshastagi" Then
                Miritor.F_Frm_Ev_Ahkam_Sayer.code_sazman_bimebazneshastagi = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Miritor.F_Frm_Ev_Ahkam_Sayer.t13.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Miritor.F_Frm_Ev_Ahkam_Sayer.t14.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "F_Frm_Ev_Ahkam_Sayer_bimedana" Then
                Miritor.F_Frm_Ev_Ahkam_Sayer.code_sazman_bimedana = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Miritor.F_Frm_Ev_Ahkam_Sayer.t16.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Miritor.F_Frm_Ev_Ahkam_Sayer.t17.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "code_sazman_bimealborz" Then
                Miritor.F_Frm_Ev_Ahkam_Sayer.code_sazman_bimealborz = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Miritor.F_Frm_Ev_Ahkam_Sayer.t19.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Miritor.F_Frm_Ev_Ahkam_Sayer.t20.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "B_Frm_Estekhtam_bimedarmani" Then
                Miritor.B_Frm_Estekhtam.code_sazman_bimedarmani = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Miritor.B_Frm_Estekhtam.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Miritor.B_Frm_Estekhtam.t11.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "B_Frm_Estekhtam_bimebazneshastagi" Then
                Miritor.B_Frm_Estekhtam.code_sazman_bimebazneshastagi = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Miritor.B_Frm_Estekhtam.t13.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Miritor.B_Frm_Estekhtam.t14.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "Frm_list_hogog_bang" Then
                ' Like the form_av targets, this writes only the numeric organisation code as
                ' text.
                Miritor.G_Frm_list_hogog_bang.TextboxX_fensaroAll2.Text = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            selection()
        End If
        
    End Sub

    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        ' This takes the same path as Enter in the grid and F12.
        selection()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Right deselects the row and clears the current cell, then sends focus to the branch-name
        ' box. This runs on KeyUp, after the grid has already handled the key press.
        If e.KeyCode = Keys.Right Then


            Try
                Me.DataGridView1.CurrentRow.Selected = False
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.TextBox6.Focus()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes like ToolStripButton2, leaving the calling form untouched.
        close()
    End Sub

    Private Sub TextBoxX1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.Enter
        ' Mirrors TextBox6_Enter: emptying the branch-name box makes its handler reset s1 if that
        ' box held text.
        TextBox6.Clear()
    End Sub

    Private Sub TextBoxX1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        ' This is the same hand-off to the grid's first row as in TextBox6_KeyDown.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = Me.DataGridView1
            Try
                DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
                Me.DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try

        End If
        If e.KeyCode = Keys.Right Then
            Me.TextBox6.Focus()

        End If
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        If Trim(TextBoxX1.Text) <> "" Then
            ' This uses the same quote doubling as the branch search but matches against
            ' name_sazeman. Either search replaces s1 outright instead of adding to it.
            s1 = " and  " & ClsFunction.toPersianSQL(" name_sazeman like N'%" & Replace(Trim(TextBoxX1.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            ' After a sort the current row is deselected, so selection exits until a row is
            ' selected again, unless other rows are still selected.
            Me.DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
