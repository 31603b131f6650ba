' Loads the Gharadad rows that match the current salmali and the five code_ values into a Janus
' GridEX, then clears and re-enables the entry textboxes for a new record. db_show is the main
' path: it fills the grid, binds columns by index, resets the inputs and then calls max_code to
' put the next free Id into cod. max_code1 gives the next row number r in Gharadad_sorat for the
' Id typed in TextBoxX19. chek_date validates a Shamsi date string by converting it with
' SFrm_salmali.ShamsiToMiladi.
Imports System.Data.SqlClient
Imports System.Data
Imports Janus.Windows.Ribbon
Imports Janus.Windows.GridEX
Imports DevComponents.DotNetBar
Partial Public Class Form_Tarife_Gharardad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes the grid and prepares the form for a new entry; it is meant to be called again
    ''' after any change so the list and the suggested next Id stay in step.
    ''' </summary>
    Private Sub db_show()
        Try
            TextboxX1.Focus()
            Dim Rs As New DataTable
            Dim da As New SqlDataAdapter
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = ClsFunction.setcon()
            ' The extra filter s is pasted between the fixed conditions and the order by, so it
            ' must be empty or begin with its own connector such as "and".
            da.SelectCommand.CommandText = " select * from Gharadad where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " + s + " order by Id "
            da.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali.ToString)
            ' If(..., "") sends Nothing as an empty string, so an unset code matches only rows
            ' whose column holds an empty string, not every row.
            da.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
            da.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(Rs)
            ' The grid is read-only; edits go through the textboxes instead.
            DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            DataGridView1.DataSource = Rs

            ' Columns are bound by position, so reordering the grid columns in the designer
            ' silently shows the wrong fields; only the indices set here get a DataMember.
            DataGridView1.RootTable.Columns(0).DataMember = "shomareh_G"
            DataGridView1.RootTable.Columns(1).DataMember = "Name_P"
            DataGridView1.RootTable.Columns(2).DataMember = "mozo_G"
            DataGridView1.RootTable.Columns(3).DataMember = "Data_A"
            DataGridView1.RootTable.Columns(4).DataMember = "Data_sh"
            DataGridView1.RootTable.Columns(5).DataMember = "Data_P"
            DataGridView1.RootTable.Columns(6).DataMember = "mab_aval"
            DataGridView1.RootTable.Columns(7).DataMember = "mab_too"
            DataGridView1.RootTable.Columns(8).DataMember = "mab_N"
            DataGridView1.RootTable.Columns(9).DataMember = "Data_tahvileM"
            DataGridView1.RootTable.Columns(10).DataMember = "Data_tahvileD"
            DataGridView1.RootTable.Columns(11).DataMember = "takhir_M"
            DataGridView1.RootTable.Columns(12).DataMember = "takhir_NM"
            DataGridView1.RootTable.Columns(13).DataMember = "Mtazmin_P"
            DataGridView1.RootTable.Columns(14).DataMember = "Mtazmin_T"
            DataGridView1.RootTable.Columns(15).DataMember = "Ttazmin_P"
            DataGridView1.RootTable.Columns(16).DataMember = "Ttazmin_T"
            DataGridView1.RootTable.Columns(17).DataMember = "karshenas"
            DataGridView1.RootTable.Columns(29).DataMember = "Id"
            DataGridView1.RootTable.Columns(30).DataMember = "code_hP"
            DataGridView1.RootTable.Columns(31).DataMember = "jari_pemankar"

            TextboxX1.Focus()
            TextboxX1.Clear()
            TextboxX2.Clear()
            TextBoxX3.Clear()
            TextboxX4.Clear()
            TextboxX5.Clear()
            TextboxX6.Clear()
            TextboxX7.Clear()
            TextboxX8.Clear()
            TextboxX9.Clear()
            TextboxX10.Clear()
            TextboxX11.Clear()
            TextboxX12.Clear()
            TextboxX13.Clear()
            TextboxX14.Clear()
            TextboxX15.Clear()
            TextboxX16.Clear()
            TextboxX17.Clear()
            TextboxX18.Clear()
            TIdPamankar.Clear()
            TNamePamankar.Clear()
            ' cod gets the next Id computed after the grid reload, so it reflects rows just saved.
            cod.Text = max_code()
            TextboxX1.Enabled = True
            TextboxX2.Enabled = True
            TextBoxX3.Enabled = True
            TextboxX4.Enabled = True
            TextboxX5.Enabled = True
            TextboxX6.Enabled = True
            TextboxX7.Enabled = True
            TextboxX8.Enabled = True
            TextboxX9.Enabled = True
            TextboxX10.Enabled = True
            TextboxX11.Enabled = True
            TextboxX12.Enabled = True
            TextboxX13.Enabled = True
            TextboxX14.Enabled = True
            TextboxX15.Enabled = True
            TextboxX16.Enabled = True
            TextboxX17.Enabled = True
            TextboxX18.Enabled = True
            TIdPamankar.Enabled = True
            ' The name box stays disabled while the Id box is enabled, so the name has to be
            ' filled from the Id rather than typed.
            TNamePamankar.Enabled = False
            TextboxX1.Focus()
        Catch ex As Exception
            ' Any failure in loading or binding shows its message box and leaves the form partly
            ' reset.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Public Sub reset()

    End Sub
    ''' <summary>
    ''' Returns the largest Id for the current salmali and codes plus one, or 1 when no row matches.
    ''' </summary>
    Private Function max_code() As Integer
        Dim cmd As New SqlDataAdapter
        Dim ds As New DataSet()
        Dim code_jadid As Integer
        cmd.SelectCommand = New SqlCommand
        cmd.SelectCommand.Connection = ClsFunction.setcon()
        cmd.SelectCommand.CommandText = " SELECT max(Id) as [max]  FROM Gharadad   where salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        cmd.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali.ToString)
        cmd.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        cmd.SelectCommand.CommandType = CommandType.Text
        ' A failed query is ignored; the table then does not exist, the lookup below throws, that
        ' error is swallowed too, and the function returns 0.
        Try
            cmd.Fill(ds, "Gharadad")
        Catch ex As Exception
        End Try
        Try
            ' max(Id) over no rows gives a single NULL row, hence the IsDBNull check; for example
            ' a max of 7 yields Val("7") + 1 = 8.
            If Not (IsDBNull(ds.Tables("Gharadad").Rows(0).Item(0))) Then
                code_jadid = Val(ds.Tables("Gharadad").Rows(0).Item(0).ToString) + 1
            Else
                code_jadid = 1
            End If
        Catch ex As Exception
        End Try
        ds = Nothing
        Return code_jadid
    End Function
    ''' <summary>
    ''' Returns True only when the converted Miladi value is a valid date; otherwise it shows an
    ''' error message and returns False, so callers just test the result.
    ''' </summary>
    Public Function chek_date(ByVal date_s As String) As Boolean
        chek_date = False
        If Not IsDate(SFrm_salmali.ShamsiToMiladi(date_s)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        Else
            chek_date = True
        End If
    End Function
    ''' <summary>
    ''' Same scheme as max_code, but the number is the largest r in Gharadad_sorat for one Id plus
    ''' one, or 1 when that Id has no rows yet.
    ''' </summary>
    Private Function max_code1() As Integer
        Dim cmd As New SqlDataAdapter
        Dim ds As New DataSet()
        Dim r_jadid As Integer
        cmd.SelectCommand = New SqlCommand
        cmd.SelectCommand.Connection = ClsFunction.setcon()
        cmd.SelectCommand.CommandText = " SELECT max(r) as [max]  FROM Gharadad_sorat   where salmali=@salmali and id = @id and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        cmd.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali.ToString)
        ' Val turns non-numeric or empty text into 0, so an empty TextBoxX19 looks up Id "0";
        ' "12abc" becomes "12".
        cmd.SelectCommand.Parameters.AddWithValue("@id", CStr(Val(TextBoxX19.Text)))
        cmd.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        cmd.SelectCommand.CommandType = CommandType.Text
        Try
            cmd.Fill(ds, "Gharadad_sorat")
        Catch ex As Exception
        End Try
        Try
            ' As with max_code, a failed fill leaves r_jadid at 0 rather than 1.
            If Not (IsDBNull(ds.Tables("Gharadad_sorat").Rows(0).Item(0))) Then
                r_jadid = Val(ds.Tables("Gharadad_sorat").Rows(0).Item(0).ToString) + 1
            Else
                r_jadid = 1
            End If
        Catch ex As Exception
        End Try
        ds = Nothing
        Return r_jadid
    End Function
    Private Sub sabt_k(ByVal id_salmali As Integer)

    End Sub
End Class
