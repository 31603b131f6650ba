' Lists and edits loan records in a form: dg_show_vam fills DataGridView2 from
' p_av_moarefi_vam_show for the current set_data.id_salmali, adding to any WHERE clause already
' held in s1. max_olaviat computes the next olaviat value from p_av_moarefi_vam. reset_vam clears
' the inputs and s1, resets the code fields, reloads the grid and then calls set_sabt_vam.
Imports CrystalDecisions.CrystalReports.Engine
Imports fensaro
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.OleDb.OleDbParameterCollection
Imports System.Data.OleDb.OleDbCommand
Imports calriro
Imports Bravara

Partial Public Class D_Frm_Av_Marefi_Vam
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll3 As fensaro.TextboxX_fensaroAll

    Private Function max_olaviat() As Integer
        dt = objDbfunctions.FunQry("SELECT max(olaviat) as [max] FROM p_av_moarefi_vam ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' MAX over an empty table gives a NULL row, so Val("") yields 0 and the result is 1.
            max_olaviat = CInt(Val(dt.Rows(0).Item(0).ToString) + 1)
        Else
            max_olaviat = 1
        End If
        If max_olaviat > Int32.MaxValue Then
            max_olaviat = 0
        End If
    End Function
    Private Sub dg_show_vam()
        Dim s2 As String
        Dim dt2 As New DataTable
        Try
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            ' If detaching the old source throws, the grid is left unchanged and not reloaded.
            Exit Sub
        End Try
        ' A non-empty s1 must already start with WHERE, so the salmali filter is joined with
        ' "and".
        If s1 <> "" Then
            ' Rows with a null salmali are shown for every year.
            s2 = " and (salmali='" & set_data.id_salmali & "' or salmali is null) "
        Else
            s2 = " where (salmali='" & set_data.id_salmali & "' or salmali is null) "
        End If
        dt2 = objDbfunctions.FunQry("SELECT name_vam, noe_vam,code_sazeman,code_h,name_h from p_av_moarefi_vam_show " & s1 & s2 & " ORDER BY olaviat ", ClsFunction.DataType.DataTable)
        ' Columns are not generated, so the grid needs at least five designer columns, bound here
        ' by position.
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dt2
        DataGridView2.Columns(0).DataPropertyName = "name_vam"
        DataGridView2.Columns(1).DataPropertyName = "noe_vam"
        DataGridView2.Columns(2).DataPropertyName = "code_h"
        DataGridView2.Columns(3).DataPropertyName = "name_h"
        DataGridView2.Columns(4).DataPropertyName = "code_sazeman"
        Try
            ' CurrentRow is Nothing when no rows load, hence the empty Catch.
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub reset_vam()
        NewToolStripButton.Visible = True
        SaveToolStripButton.Visible = True
        editToolStripButton.Visible = True
        deleteToolStripButton.Visible = True
        TextBox3.Clear()
        ComboBox3.SelectedItem = Nothing
        ' s1 is cleared before dg_show_vam, so the grid reloads with only the year filter.
        s1 = ""
        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox6.SelectedIndex = 1
        TextBoxX3.Clear()
        TextBoxX9.Clear()
        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0
        dg_show_vam()
        Try
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception
        End Try
        set_sabt_vam()
        TextBox2.Focus()
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

End Class
