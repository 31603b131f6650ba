' A person's links to registered show_dehyari rows are edited here, and the person is the code in
' C_Frm_Etlate_persnel12.TextBox1. Load issues the statement that creates p_etlate_persnelDeh,
' then bindata fills the grid. A ticked row in the grid is a stored link. CellEdited adds or
' removes one link per row, and CheckBx1 adds or removes them all at once. Edits are possible only
' while the parent form's Save button is enabled, and each bulk change or failed edit ends with
' bindata, so the grid is reread from the table.
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Public Class C_Frm_Etlate_persnel12EntekabDeh

    Private loada As Boolean = False

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlStr(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Any error from resetting the grid position while closing is ignored, so the form still
    ''' closes.
    ''' </summary>
    Private Sub C_Frm_Etlate_persnel12EntekabDeh_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            DataGridView1.Row = -2
        Catch ex As Exception

        End Try
    End Sub

    Private Sub C_Frm_Etlate_persnel12EntekabDeh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared before CheckBx1 is reset so the reset cannot trigger the bulk insert or delete
        ' in CheckBx1_CheckedChanged.
        loada = False
        CheckBx1.Checked = False
        ' The key covers all six codes, and every code column except code_p defaults to 0.
        objDbfunctions.FunQry("CREATE TABLE [dbo].[p_etlate_persnelDeh](" _
                      & "[code_p] [nvarchar] (20) COLLATE Arabic_CI_AS NOT NULL," _
                      & "[code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_etlate_persnelDeh_code_a] DEFAULT ((0))," _
                      & "[code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_etlate_persnelDeh_code_sh] DEFAULT ((0))," _
                      & "[code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_etlate_persnelDeh_code_b] DEFAULT ((0))," _
                      & "[code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_etlate_persnelDeh_code_da] DEFAULT ((0))," _
                      & "[code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_etlate_persnelDeh_code_dy] DEFAULT ((0))) " _
                      & "ALTER TABLE [dbo].[p_etlate_persnelDeh] ADD CONSTRAINT [PK_p_etlate_persnelDeh] PRIMARY KEY CLUSTERED  " _
                      & "([code_p], [code_a], [code_sh], [code_b], [code_da], [code_dy])", ClsFunction.DataType.DataTable)
        bindata()
        loada = True
    End Sub
    Private Sub bindata()
        Dim dta As New DataTable
        Dim strq As String = ""

        ' When the parent form can save, unlinked rows are added with en = 0 and the tick column
        ' becomes editable. Otherwise strq stays empty and only linked rows are listed, read-only.
        If C_Frm_Etlate_persnel12.SaveToolStripButton.Enabled Then

            ' A row counts as linked when the person has a stored link with the same code_da and
            ' code_dy. The other codes are not compared.
            strq = "select name_a,name_sh,name_b,name_da,name_dy,code_a,code_sh,code_b,code_da,code_dy,cast(0 as bit) as en from show_dehyari as a  " _
   & " where  sabt='1' and code_dy not in (select code_dy from p_etlate_persnelDeh where a.code_da=code_da and  code_p='" & SqlStr(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "')  " _
   & " "
            strq = strq & " union "
            DataGridView1.RootTable.Columns(0).EditType = EditType.CheckBox
            CheckBx1.Enabled = True
        Else
            DataGridView1.RootTable.Columns(0).EditType = EditType.NoEdit
            CheckBx1.Enabled = False
        End If
        ' The ORDER BY comes after the union, so it sorts the combined rows by the five codes.
        strq = strq & " " _
   & " select name_a,name_sh,name_b,name_da,name_dy,code_a,code_sh,code_b,code_da,code_dy,cast(1 as bit) as en from show_dehyari as a  " _
   & " where  sabt='1' and code_dy  in (select code_dy from p_etlate_persnelDeh where a.code_da=code_da and  code_p='" & SqlStr(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "')  " _
   & " order by code_a,code_sh,code_b,code_da,code_dy"
        dta = objDbfunctions.FunQry(strq, ClsFunction.DataType.DataTable)
        ' Clears the old binding before the new table is attached.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dta
        ' Column 0 holds the tick and columns 1 to 5 the names. Columns 6 to 10 hold code_a
        ' through code_dy, and CellEdited reads those codes by these indexes, so the order must
        ' stay in step.
        DataGridView1.RootTable.Columns(0).DataMember = "en"
        DataGridView1.RootTable.Columns(1).DataMember = "name_dy"
        DataGridView1.RootTable.Columns(2).DataMember = "name_da"
        DataGridView1.RootTable.Columns(3).DataMember = "name_b"
        DataGridView1.RootTable.Columns(4).DataMember = "name_sh"
        DataGridView1.RootTable.Columns(5).DataMember = "name_a"
        DataGridView1.RootTable.Columns(6).DataMember = "code_a"
        DataGridView1.RootTable.Columns(7).DataMember = "code_sh"
        DataGridView1.RootTable.Columns(8).DataMember = "code_b"
        DataGridView1.RootTable.Columns(9).DataMember = "code_da"
        DataGridView1.RootTable.Columns(10).DataMember = "code_dy"
        ' Focus and position failures are ignored, because the data is already bound.
        Try
            DataGridView1.Focus()
            DataGridView1.Row = -2
            DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(1)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs after a tick is changed in the grid, and writes that single change straight to the
    ''' table.
    ''' </summary>
    Private Sub DataGridView1_CellEdited(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles DataGridView1.CellEdited
        Try
            ' A newly ticked row inserts a link made of the person's code and the row's five
            ' codes. For example, a row with code_da '12' and code_dy '5' stores those values with
            ' its own code_a, code_sh and code_b.
            If DataGridView1.CurrentRow.Cells(0).Value = True Then
                objDbfunctions.FunQry(" insert into p_etlate_persnelDeh " _
                                + "select  '" _
                                + SqlStr(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) _
                                + "' as code_p,'" _
                                + SqlStr(Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)) _
                                + "' as  code_a,'" _
                                + SqlStr(Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)) _
                                + "' as  code_sh, '" _
                                + SqlStr(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)) _
                                + "' as code_b, '" _
                                + SqlStr(Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)) _
                                + "' as code_da,'" _
                                + SqlStr(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)) _
                                + "' as  code_dy  ", ClsFunction.DataType.[string])
            Else
                ' A failed insert or delete is shown and the grid is reloaded, so its tick matches
                ' the stored links.
                objDbfunctions.FunQry("  delete from  p_etlate_persnelDeh " _
                                      + "where   code_p='" _
                                      + SqlStr(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) _
                                      + "' and code_a='" _
                                      + SqlStr(Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)) _
                                      + "'and code_sh='" _
                                      + SqlStr(Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)) _
                                      + "' and code_b='" _
                                      + SqlStr(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)) _
                                      + "'and code_da='" _
                                      + SqlStr(Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)) _
                                      + "' and code_dy='" _
                                      + SqlStr(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)) _
                                      + "'   ", ClsFunction.DataType.[string])
            End If
        Catch ex As Exception
            ' The error text is shown right-aligned under an Arabic title.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Try
                bindata()
            Catch
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Closing the form also runs the FormClosing handler above.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub CheckBx1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBx1.CheckedChanged
        Try
            ' Skipped while loading, so only user changes write to the table.
            If loada Then
                If CheckBx1.Checked = True Then
                    ' Links every registered row the person lacks. It uses the same code_da and
                    ' code_dy test as bindata, so rows already linked are not inserted again.
                    objDbfunctions.FunQry(" insert into p_etlate_persnelDeh " _
                        + "select  '" _
                        + SqlStr(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) _
                        + "' as code_p, code_a,  code_sh, code_b,  code_da,  code_dy  from show_dehyari  as  a  " _
                        + " where  sabt='1' and code_dy not in (select code_dy from p_etlate_persnelDeh where a.code_da=code_da and  code_p='" _
                        + SqlStr(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) _
                        + "')  ", ClsFunction.DataType.[string])
                Else
                    ' Unticking removes every link stored for this person, not only the rows
                    ' shown.
                    objDbfunctions.FunQry(" delete from  p_etlate_persnelDeh " _
                      + "where   code_p='" _
                              + SqlStr(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) _
                      + "'   ", ClsFunction.DataType.[string])
                End If
                ' Reloads so each row's tick matches the new state of the table.
                bindata()
            End If
        Catch ex As Exception
            ' The error is shown and the grid is reread. Any failure of that reload is swallowed,
            ' so the handler never throws.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Try
                bindata()
            Catch
            End Try
        End Try

    End Sub

End Class
