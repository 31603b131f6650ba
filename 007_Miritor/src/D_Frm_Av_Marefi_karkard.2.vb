' Partial form code that reads and writes work-item records in the p_av_karkard tables, always
' scoped by the five values code_a, code_sh, code_b, code_da and code_dy. org_table is the shared
' query helper: it binds those five values as parameters to any SQL it runs, and max_olaviat and
' dg_show_karkard both read through it. sabte_farii inserts a row into p_av_karkard_khososiat only
' when TextboxX_fensaroAll1 still holds zero, then writes the new key back into that box so a
' later call skips the insert. dg_show_karkard reloads DataGridView2 in olaviat order, filtered
' further by the text in s1.
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports System
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports System.Data.SqlClient

Partial Public Class D_Frm_Av_Marefi_karkard
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll2 As fensaro.TextboxX_fensaroAll

    Private Function org_table(ByVal sql As String) As DataTable
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
        Dim table As New DataTable
        Dim adapter As New SqlDataAdapter(cmd)
        adapter.Fill(table)
        Return table
    End Function
    Private Function max_olaviat() As Integer

        ' MAX returns a NULL when no rows match the scope, and Val turns that into 0, so numbering
        ' starts at 1; an existing maximum of 4 gives 5.
        dt = org_table("SELECT max(olaviat) as [max] FROM p_av_karkard  where code_a=@code_a  and code_sh=@code_sh" _
                       & " and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
        If dt.Rows.Count > 0 Then
            max_olaviat = Val(dt.Rows.Item(0).Item(0).ToString) + 1
        Else
            max_olaviat = 1
        End If
        If max_olaviat > Integer.MaxValue Then
            max_olaviat = 0
        End If

    End Function
    ''' <summary>
    ''' Returns False only when the insert raises a SqlException. It returns True when the insert
    ''' succeeds or when no insert is needed because the box is nonzero or disabled.
    ''' </summary>
    Private Function sabte_farii() As Boolean
        sabte_farii = True
        If Val(TextboxX_fensaroAll1.Text) = 0 And TextboxX_fensaroAll1.Enabled = True Then

            Dim cmd As New SqlCommand
            cmd.Connection = ClsFunction.setcon()
            cmd.CommandText = "insert into p_av_karkard_khososiat( name_karkard, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, noe_karkard, anbashtgar, moavage,  entegal, estegrar, sabt, geyre_faal ,  code_a, code_sh, code_b, code_da, code_dy)values( @name_karkard, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @noe_karkard, @anbashtgar, @moavage,  @entegal, @estegrar, @sabt, @geyre_faal ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            ' The key is fetched before the insert and is written to TextboxX_fensaroAll1 only
            ' after the insert succeeds.
            Dim ms As Integer = max_code_makhfi_khososiat()
            cmd.Parameters.AddWithValue("@code_makhfi", ms)
            cmd.Parameters.AddWithValue("@name_karkard", Trim(TextBoxX9.Text))
            ' The employment code comes from column 0 of DataGridView3's current row, so a row
            ' must be selected there.
            cmd.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))
            cmd.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX10.Text))
            ' Months are stored one-based, so the third list item (index 2) becomes 3. With
            ' nothing selected the index is -1, which stores 0.
            cmd.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox6.SelectedIndex + 1))
            cmd.Parameters.AddWithValue("@sale_ejra", Trim(TextBoxX11.Text))
            cmd.Parameters.AddWithValue("@mahe_ejra", Val(ComboBox7.SelectedIndex + 1))
            cmd.Parameters.AddWithValue("@noe_karkard", Trim(ComboBox8.Text))
            cmd.Parameters.AddWithValue("@anbashtgar", CheckBoxX1.Checked)
            cmd.Parameters.AddWithValue("@moavage", CheckBoxX11.Checked)
            cmd.Parameters.AddWithValue("@entegal", CheckBoxX10.Checked)
            cmd.Parameters.AddWithValue("@estegrar", CheckBoxX3.Checked)
            cmd.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
            ' New rows are always saved with sabt set to 0.
            cmd.Parameters.AddWithValue("@sabt", 0)

            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)

            Try
                cmd.ExecuteNonQuery()
                TextboxX_fensaroAll1.Text = ms

            Catch ex As SqlException
                If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_kosorat_khososiat_p_av_moarefi_kosorat'. The conflict occurred in database 'Fensaro', table 'p_av_moarefi_kosorat', column 'name_kosorat'.") <> 0 Then

                End If

                If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_kosorat_khososiat_p_estekhdam'. The conflict occurred in database 'Fensaro', table 'p_estekhdam', column 'code_estekhdam'.") <> 0 Then

                End If

                ' Any SQL error returns False and leaves the box at zero, so a later call tries
                ' the insert again.
                Return False
            End Try

        End If
        sabte_farii = True
    End Function
    Private Sub dg_show_karkard()

        Dim dt As New DataTable
        Try
            ' If clearing the binding throws, the grid is left as it was and nothing is reloaded.
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' The text of s1 is pasted between the scope filter and ORDER BY, so it becomes part of
        ' the WHERE clause.
        dt = org_table("SELECT name_karkard,olaviat from p_av_karkard  where code_a=@code_a" _
                       + "  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da" _
                       + " and code_dy=@code_dy  " + s1 + " order by olaviat")
        ' With auto-generation off, the grid keeps its designer columns: columns 0 and 1 are bound
        ' here, and column 2 is an unbound cell.
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dt

        DataGridView2.Columns(0).DataPropertyName = "name_karkard"
        DataGridView2.Columns(1).DataPropertyName = "olaviat"

        If (DataGridView2.Rows.Count) > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                ' The unbound column-2 cell of every row is reset to False after each reload.
                DataGridView2.Rows(i).Cells(2).Value = False
            Next
        End If
        Try
            ' CurrentRow is Nothing when the grid is empty; the empty Catch absorbs that case.
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try


    End Sub

End Class
