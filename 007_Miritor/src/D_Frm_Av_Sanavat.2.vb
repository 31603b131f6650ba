' Handles the severance items form. ButtonX1 first calls sabte_farii, which inserts a properties
' row only while TextboxX_chekadAll1 is zero and enabled, and writes the new hidden code back into
' that box. The click then passes the employment code, that code and the item name to
' D_Frm_Av_mazaya_Mohasebat and shows it modally. Its result decides between reset_khososiat and
' moving focus to Save. reset_Sanavat clears the inputs and the filter s1, then rebuilds the list
' through dg_show_Sanavat and CouncilRows, which bind the five council codes from set_data.
Imports DevComponents.DotNetBar
Partial Public Class D_Frm_Av_Sanavat
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll

    ''' <summary>
    ''' Returns one more than the highest olaviat in p_av_moarefi_Sanavat, so a stored maximum of 7
    ''' gives 8. It goes through the shared dt field, which it overwrites.
    ''' </summary>
    Private Function max_olaviat() As Integer
        dt = objDbfunctions.FunQry("SELECT max(olaviat) as [max] FROM p_av_moarefi_Sanavat ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_olaviat = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_olaviat = 1
        End If
        If max_olaviat > Integer.MaxValue Then
            max_olaviat = 0
        End If

    End Function
    ''' <summary>
    ''' Returns False only after a SqlException has been shown to the user. It returns True both
    ''' when no insert was needed and when the insert succeeded, so the caller goes on in either
    ''' case.
    ''' </summary>
    Private Function sabte_farii() As Boolean
        sabte_farii = True
        If Val(TextboxX_chekadAll1.Text) = 0 And TextboxX_chekadAll1.Enabled = True Then
            With New SqlClient.SqlCommand
                .Connection = ClsFunction.setcon()
                .CommandText = "insert into p_av_Sanavat_khososiat( name_Sanavat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, zakhire_har_sal, tasire_kabise,sabt, geyre_faal)" & _
                 "values( @name_Sanavat, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor,@zakhire_har_sal, @tasire_kabise,@sabt, @geyre_faal)"
                ' The hidden code is fetched before the insert and reused afterwards. Once it is
                ' in TextboxX_chekadAll1, the zero check fails on later clicks and no second row
                ' is inserted.
                Dim code_makhfi_khososiat As Integer = max_code_makhfi_khososiat()
                .Parameters.AddWithValue("@code_makhfi", code_makhfi_khososiat)
                .Parameters.AddWithValue("@name_Sanavat", Trim(TextBoxX9.Text))
                ' Needs a current row in DataGridView3. Its first cell holds the employment code.
                .Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))
                .Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX10.Text))
                ' The month is the combo index plus one, so the first item is month 1.
                .Parameters.AddWithValue("@mahe_sodor", Val(ComboBox6.SelectedIndex + 1))
                .Parameters.AddWithValue("@zakhire_har_sal", Trim(ComboBox8.Text))
                .Parameters.AddWithValue("@roozhaye_sal", Trim(ComboBox2.Text))
                .Parameters.AddWithValue("@tasire_kabise", CheckBoxX1.Checked)
                .Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
                .Parameters.AddWithValue("@sabt", 0)
                Try
                    .ExecuteNonQuery()
                    TextboxX_chekadAll1.Text = code_makhfi_khososiat
                Catch ex As SqlClient.SqlException
                    If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_kosorat_khososiat_p_av_moarefi_kosorat'. The conflict occurred in database 'Chekad', table 'p_av_moarefi_kosorat', column 'name_kosorat'.") Then
                    End If
                    If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_kosorat_khososiat_p_estekhdam'. The conflict occurred in database 'Chekad', table 'p_estekhdam', column 'code_estekhdam'.") Then
                    End If
                    ' Every SqlException ends here, so the calculation dialog is not opened.
                    ' Exceptions of other types are not caught.
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return False
                End Try

            End With

        End If
        Return True
    End Function
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If sabte_farii() Then
            ' These values are set on the default instance of the dialog before ShowDialog, which
            ' reads them.
            D_Frm_Av_mazaya_Mohasebat.frm_name = "Sanavat"
            D_Frm_Av_mazaya_Mohasebat.code_estakhdam = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            D_Frm_Av_mazaya_Mohasebat.code_khososiat = Val(TextboxX_chekadAll1.Text)
            D_Frm_Av_mazaya_Mohasebat.TextboxX_chekadAll2.Text = Trim(TextboxX_chekadAll2.Text)
            D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "سنوات"
            D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                   روش محاسبه سنوات"
            D_Frm_Av_mazaya_Mohasebat.TextBoxX16.Text = Trim(TextBoxX9.Text)
            D_Frm_Av_mazaya_Mohasebat.ShowDialog()
            ' "reset_shavad" clears the properties. Any other result keeps them. Disabling
            ' TextboxX_chekadAll1 then also stops sabte_farii from inserting again.
            If D_Frm_Av_mazaya_Mohasebat.result = "reset_shavad" Then
                D_Frm_Av_mazaya_Mohasebat.Dispose()
                reset_khososiat()
            Else
                D_Frm_Av_mazaya_Mohasebat.Dispose()
                If SaveToolStripButton.Enabled = True Then
                    Me.ActiveControl = BindingNavigator1
                    SaveToolStripButton.Select()
                End If
                If TextBoxX10.Enabled = True Then
                    TextboxX_chekadAll1.Enabled = False
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' The severance views give a row for each year of each council (their items carry no council):
    ''' the lists take the year and, through InCouncil, the council in session.
    ''' </summary>
    Private Const InCouncil As String = " and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    ''' <summary>
    ''' Binds the five council codes required by InCouncil. Any failure is swallowed, so the caller
    ''' gets whatever rows were filled, possibly none, instead of an exception.
    ''' </summary>
    Private Function CouncilRows(ByVal sql As String) As DataTable
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim rows As New DataTable
        Try
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(rows)
        Catch ex As Exception
        End Try
        Return rows
    End Function

    Private Sub dg_show_Sanavat()
        Dim s4 As String
        Dim dt1 As DataTable = New DataTable
        Try
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' s1 holds an optional WHERE clause. The year filter joins it with "and", or opens its own
        ' "where" when s1 is empty. InCouncil starts with "and", so it always follows s4.
        If s1 <> "" Then
            s4 = " and (salmali='" & set_data.id_salmali & "' or salmali is null) "
        Else
            s4 = " where (salmali='" & set_data.id_salmali & "' or salmali is null) "
        End If

        dt1 = CouncilRows("SELECT name_Sanavat,noe_Sanavat,code_h,name_h from p_av_moarefi_Sanavat_show " & s1 & s4 & InCouncil & " ORDER BY olaviat ")
        ' The designer's columns are mapped by position 0 to 3 to the selected fields, so the
        ' column order must match.
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dt1
        DataGridView2.Columns(0).DataPropertyName = "name_Sanavat"
        DataGridView2.Columns(1).DataPropertyName = "noe_Sanavat"
        DataGridView2.Columns(2).DataPropertyName = "code_h"
        DataGridView2.Columns(3).DataPropertyName = "name_h"
        Try
            ' Clears the automatic selection of the first row. When the grid is empty this throws,
            ' and the exception is ignored.
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns the form to its starting state and reloads the list with no filter. It then calls
    ''' set_sabt_Sanavat and puts focus on TextBox2.
    ''' </summary>
    Private Sub reset_Sanavat()
        NewToolStripButton.Visible = True
        SaveToolStripButton.Visible = True
        EditToolStripButton.Visible = True
        deleteToolStripButton.Visible = True
        TextBox3.Clear()
        ComboBox3.SelectedItem = Nothing
        ' s1 must be emptied before dg_show_Sanavat runs, otherwise the old filter would still
        ' apply to the reloaded list.
        s1 = ""
        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox4.SelectedItem = Nothing
        TextBoxX3.Clear()
        TextBoxX2.Clear()
        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0
        dg_show_Sanavat()
        Try
            ' With no current row in DataGridView3 this throws, and TextboxX_chekadAll2 is then
            ' left uncleared.
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception

        End Try
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        set_sabt_Sanavat()
        TextBox2.Focus()
    End Sub
End Class
