' Part of a form that shows records for the person selected in DataGridView1. dg2_show reads key
' codes from the current DataGridView1 row into set_data, then queries matching records and binds
' them to DataGridView2. Later handlers reuse those set_data codes, so dg2_show must run before
' them. The c1 handler sets the s1 filter before reloading the first grid, and the menu handlers
' copy the selected codes and dates into form fields.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports combobox_fensaro
Imports Janus.Windows
Imports Microsoft.Office.Interop
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form


    Public Sub dg2_show()
        ' Returns without touching DataGridView2 when no row is current, so the second grid keeps
        ' whatever it last showed.
        If Me.DataGridView1.Row < 0 Or Me.DataGridView1.CurrentRow Is Nothing Then

            Exit Sub
        End If

        Dim t_2 As New DataTable
        ' Any failure reading cells 9–13 is ignored, so set_data keeps its previous codes and the
        ' query below runs with them.
        Try
            set_data.code_a = Trim(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString)
            set_data.code_sh = Trim(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString)
            set_data.code_b = Trim(Me.DataGridView1.CurrentRow.Cells(11).Value.ToString)
            set_data.code_da = Trim(Me.DataGridView1.CurrentRow.Cells(12).Value.ToString)
            set_data.code_dy = Trim(Me.DataGridView1.CurrentRow.Cells(13).Value.ToString)
            set_data.setSalmali(DateSalentekhabi)
        Catch ex As Exception

        End Try

        ' Single quotes are doubled before concatenation, so ab'c becomes ab''c. GROUP BY
        ' collapses duplicate rows. The numeric cast sorts sh_hokm 9 before 10 rather than in text
        ' order.
        t_2 = objDbfunctions.FunQry("SELECT  name_hokm,sh_hokm,date_sodor,date_ejra,noe_estekhdam,code_estekhdam FROM p_Ev_Ahkam_Moshakhasat_show where code_p =N'" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   group by   name_hokm,sh_hokm,date_sodor,date_ejra,noe_estekhdam,code_estekhdam  order by  cast(sh_hokm as  numeric(25,0)) ", ClsFunction.DataType.DataTable)
        Try
            ' If clearing the old binding throws, the method exits and the previous rows stay
            ' bound.
            Me.DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' With auto-generation off, only the six designer columns appear, each mapped by name to a
        ' query column.
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.DataSource = t_2
        Me.DataGridView2.Columns(0).DataPropertyName = "name_hokm"
        Me.DataGridView2.Columns(1).DataPropertyName = "sh_hokm"
        Me.DataGridView2.Columns(2).DataPropertyName = "date_sodor"
        Me.DataGridView2.Columns(3).DataPropertyName = "date_ejra"
        Me.DataGridView2.Columns(4).DataPropertyName = "noe_estekhdam"
        Me.DataGridView2.Columns(5).DataPropertyName = "code_estekhdam"

        Try
            ' Leaves no cell current after binding, so no record is preselected.
            Me.DataGridView2.CurrentCell = Nothing
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Item 0 excludes g_fal='1', item 1 keeps only g_fal='1', and any other item clears the
    ''' filter. In each case s1 is assigned before dg1_show runs.
    ''' </summary>
    Private Sub c1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        If c1.SelectedItem = c1.Items(0) Then
            s1 = " and g_fal<>'1' "
            dg1_show()
            Try
                Me.DataGridView1.Row = -3
            Catch ex As Exception

            End Try

        ElseIf c1.SelectedItem = c1.Items(1) Then

            s1 = " and g_fal='1' "
            dg1_show()
            Try
                Me.DataGridView1.Row = -3
            Catch ex As Exception

            End Try
        Else
            s1 = ""
            dg1_show()
            Try
                Me.DataGridView1.Row = -3
            Catch ex As Exception

            End Try

        End If
    End Sub
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If Me.DataGridView2.SelectedRows.Count < 1 Then
            Exit Sub
        End If


        Dim t_4 As DataTable
        ' Checks the clicked sh_hokm against p_Ev_Ahkam_Moshakhasat itself, not the _show source,
        ' using the set_data codes stored by dg2_show.
        t_4 = objDbfunctions.FunQry("select sh_hokm FROM p_Ev_Ahkam_Moshakhasat where  sh_hokm=N'" & Replace(Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString), "'", "''") & "'       and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'    ", ClsFunction.DataType.DataTable)
        ' An empty result shows an error saying the record was deleted by another user, then
        ' reloads DataGridView2.
        If t_4.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " حکم فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg2_show()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only when wired elsewhere.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        dg2_show()
    End Sub


    Private Sub CheckBx3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBx3.CheckedChanged
    End Sub


    Private Function sabt_erore(ByVal code_p As String) As Boolean


    End Function

    Private Sub جایگذاریخصوصیاتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریخصوصیاتToolStripMenuItem.Click
        Pmsgbox.ShowMessage(1, "جایگذاری انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ' Shows the confirmation first, then clears both codes.
        code_ph = ""
        code_Sh = ""

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        ' The four fields are cleared first, so a failed read cannot leave values from an earlier
        ' selection.
        code_ph = ""
        code_Sh = ""
        DateSodor = ""
        dateEjra = ""


        ' If either grid lacks a current row, the error asks the user to select a record. Fields
        ' read before the failure keep their values, e.g. code_ph when only DataGridView2 has no
        ' current row.
        Try

            code_ph = Me.DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim

            code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
            DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
            dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim
        Catch ex As Exception

            Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

    End Sub


#Region "dg1 cellendedit"
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

    End Sub

#End Region
End Class
