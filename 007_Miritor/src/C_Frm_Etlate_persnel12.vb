' Manages records in the table p_etlate_persnel, limited to the five location codes held in
' set_data, and lists matching rows in a Janus GridEX grid. sabte_farii looks up the code typed in
' TextBox1 and refuses it while the row's flag shows another user has it open. Otherwise it
' inserts a new row when none exists and marks the row as open by setting flag to 1. dg_show_p
' builds a WHERE clause from the public filter fragments and an access limit based on the user's
' level, then rebinds the grid and shows its row count. reset_p proposes the next free code and
' calls reset_filter, which clears the fragments and reloads the grid.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Public Class C_Frm_Etlate_persnel12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by sabte_farii (flag lookup) and dg_show_p (grid rows). The grid holds its own
    ''' reference to the table it was bound to, so giving this field a new table does not change
    ''' what the grid shows.
    ''' </summary>
    Private dt As DataTable
    ''' <summary>
    ''' Starts as an empty table, so the Clear at the top of sabte_farii works even before the first
    ''' query has filled it.
    ''' </summary>
    Private dtab As New DataTable
  
    ''' <summary>
    ''' s1, s2, shart and the public strings from date_t to jansiat are SQL fragments pasted
    ''' verbatim after the code_a condition in dg_show_p. Each must be empty or start with a space
    ''' and "and". reset_filter empties all of them except shart.
    ''' </summary>
    Private s1 As String
    Private s2 As String
    Private shart As String
    ''' <summary>
    ''' reset_p stores the computed code here, but reset_filter empties it straight afterwards.
    ''' Unlike the fields around it, it is not appended to the grid query.
    ''' </summary>
    Public code_p As String
    Public date_t As String
    Public nam As String
    Public famili As String
    Public name_p As String
    Public code_malli As String
    Public m_tavalod As String
    Public m_sodor As String
    Public shsh As String
    Public shsh_s_h As String
    Public shsh_s_a As String
    Public jansiat As String

  
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String

    Friend WithEvents TextBox13 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox12 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox14 As fensaro.TextboxX_fensaroAll
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox3 As combobox_fensaro.combobox_fensaro
    Friend WithEvents TDeh As fensaro.TextboxX_fensaroAll
    Friend WithEvents DataGridView1 As Janus.Windows.GridEX.GridEX

    ''' <summary>
    ''' Opens or creates the record for the code in TextBox1 within the current set_data scope,
    ''' using flag as an in-use marker. Every query filters on all five set_data codes, so the same
    ''' code_p in another scope is a separate row.
    ''' </summary>
    Private Sub sabte_farii()
        dtab.Clear()
        ' Blank input only shows the "please enter the code" error and moves focus back to
        ' TextBox1. No query runs.
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            dtab.Clear()
        Else
            ' Single quotes in the typed code are doubled before it is spliced into the SQL. The
            ' set_data codes are inserted as they are.
            dt = objDbfunctions.FunQry("SELECT flag from p_etlate_persnel where code_p=N'" + Trim(TextBox1.Text).Replace("'", "''") + "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
             
            ' The flag is only checked while TextBox1 is enabled. When it is disabled, the method
            ' goes on and sets flag again on a row that is already marked.
            If dt.Rows.Count > 0 And TextBox1.Enabled = True Then
                If dt.Rows(0).Item(0) = True Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            dtab = objDbfunctions.FunQry("SELECT code_p from p_etlate_persnel where code_p=N'" + Trim(TextBox1.Text).Replace("'", "''") + "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
             

            ' An insert needs both no matching row and no current grid row (Row below 0). If the
            ' grid has a current row, a new code is not inserted, and the flag update below then
            ' matches nothing.
            If dtab.Rows.Count < 1 And DataGridView1.Row < 0 Then
                ' The values go in through parameters, so the typed text needs no quote doubling
                ' here. The connection comes from ClsFunction.setcon.
                Dim cmd_ins As SqlClient.SqlCommand = New SqlClient.SqlCommand
                cmd_ins.Connection = ClsFunction.setcon()
                cmd_ins.CommandText = "insert into p_etlate_persnel(code_p,name_p,family_p,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy)values(@code_p,@name_p,@family_p,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                cmd_ins.Parameters.AddWithValue("@code_p", Trim(TextBox1.Text))
                cmd_ins.Parameters.AddWithValue("@name_p", Trim(TextBox2.Text))
                cmd_ins.Parameters.AddWithValue("@family_p", Trim(TextBox3.Text))
                cmd_ins.Parameters.AddWithValue("@sabt", 0)
                cmd_ins.Parameters.AddWithValue("@flag", 1)
                cmd_ins.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd_ins.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd_ins.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd_ins.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd_ins.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                ' A failed insert shows the database message and returns before the flag update.
                Try
                    cmd_ins.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try


            Else

                Try

                Catch ex As Exception

                End Try
            End If
            ' Runs for new and existing rows alike. A freshly inserted row already has flag 1, so
            ' this matters for rows found by the earlier lookup.
            objDbfunctions.FunQry("update p_etlate_persnel set flag='1' where code_p=N'" + Trim(TextBox1.Text).Replace("'", "''") + "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
             
            ' Leaves name_p and family_p of the opened row in dtab. An empty table means the row
            ' was neither found nor inserted.
            dtab = objDbfunctions.FunQry("SELECT name_p,family_p from p_etlate_persnel  where  code_p=N'" + Trim(TextBox1.Text).Replace("'", "''") + "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
             

        End If
    End Sub

    ''' <summary>
    ''' Reloads the grid from p_etlate_persnel_show for set_data.code_a plus every filter fragment.
    ''' If clearing the current data source throws, nothing is queried and the grid stays as it was.
    ''' </summary>
    Sub dg_show_p()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' da collects extra conditions: the other four set_data codes when TDeh has text, then an
        ' access subquery chosen by the user's level.
        Dim da As String = ""
        If TDeh.Text.Trim <> "" Then
            da = " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        End If
        Dim dt_s As DataTable
        dt_s = New DataTable
        dt_s = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)

        ' The highest Sath for code_karbar sets how deep the access check goes, from 1 (code_a) to
        ' 5 (code_dy). Each level uses a subquery correlated with alias a of the main query.
        If dt_s.Rows.Count > 0 Then
            If Val(dt_s.Rows(0).Item(0).ToString) = 5 Then da = da & " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy  ) "

            If Val(dt_s.Rows(0).Item(0).ToString) = 4 Then da = da & " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da   ) "
            ' Example: at level 3, a row with code_a 10, code_sh 20 and code_b 30 is kept only if
            ' UserD has an entry for this user with those same three codes.
            If Val(dt_s.Rows(0).Item(0).ToString) = 3 Then da = da & " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b    ) "
            If Val(dt_s.Rows(0).Item(0).ToString) = 2 Then da = da & " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh   ) "
            If Val(dt_s.Rows(0).Item(0).ToString) = 1 Then da = da & " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & code_karbar & "' and  a.code_a=code_a   ) "
        End If
        ' When NoeMali is not 3, all of da is dropped, including the TDeh scope. Only code_a and
        ' the filter fragments then limit the rows.
        If NoeMali <> 3 Then
            da = ""
        End If
         
        ' name_dy is looked up in dehyari by all five codes, and rows are sorted by code_dy and
        ' then code_p. The column order here matches the index-based DataMember mapping below.
        dt = objDbfunctions.FunQry("SELECT (select name_dy from dehyari where a.code_dy=code_dy and a.code_da=code_da and a.code_sh=code_sh and a.code_b=code_b and a.code_a=code_a) as name_dy, code_p,name_p,family_p,name_padar,name_shahr_sodor,name_shahr_tavalod,jansiat,sh_shanasname,sh_seryal_a,code_mali,tarikh_tavalod,tahol,code_a,code_sh,code_b,code_da,code_dy,tarikh_sodor  from p_etlate_persnel_show as a  where code_a='" & set_data.code_a & "'   " + shart + s1 + s2 + date_t + nam + famili + name_p + code_malli + m_tavalod + m_sodor + shsh + shsh_s_h + shsh_s_a + jansiat + da + " order by code_dy,code_p", ClsFunction.DataType.DataTable)


        ' Filter text is cleared both before and after rebinding, so the new rows are not hidden
        ' by a leftover filter. Only cells 0 to 11 are reset, and any error is ignored.
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            Me.DataGridView1.FilterRow.Cells(0).Value = ""
            Me.DataGridView1.FilterRow.Cells(1).Value = ""
            Me.DataGridView1.FilterRow.Cells(2).Value = ""
            Me.DataGridView1.FilterRow.Cells(3).Value = ""
            Me.DataGridView1.FilterRow.Cells(4).Value = ""
            Me.DataGridView1.FilterRow.Cells(5).Value = ""
            Me.DataGridView1.FilterRow.Cells(6).Value = ""
            Me.DataGridView1.FilterRow.Cells(7).Value = ""
            Me.DataGridView1.FilterRow.Cells(8).Value = ""
            Me.DataGridView1.FilterRow.Cells(9).Value = ""
            Me.DataGridView1.FilterRow.Cells(10).Value = ""
            Me.DataGridView1.FilterRow.Cells(11).Value = ""
        Catch ex As Exception
        End Try
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' Grid columns 0 to 18 are mapped to fields by index, so the grid layout needs at least 19
        ' root columns in this order.
        DataGridView1.DataSource = dt
        DataGridView1.RootTable.Columns(0).DataMember = "name_dy"
        DataGridView1.RootTable.Columns(1).DataMember = "code_p"
        DataGridView1.RootTable.Columns(2).DataMember = "name_p"
        DataGridView1.RootTable.Columns(3).DataMember = "family_p"
        DataGridView1.RootTable.Columns(4).DataMember = "name_padar"
        DataGridView1.RootTable.Columns(5).DataMember = "name_shahr_sodor"
        DataGridView1.RootTable.Columns(6).DataMember = "name_shahr_tavalod"
        DataGridView1.RootTable.Columns(7).DataMember = "jansiat"
        DataGridView1.RootTable.Columns(8).DataMember = "sh_shanasname"
        DataGridView1.RootTable.Columns(9).DataMember = "sh_seryal_a"
        DataGridView1.RootTable.Columns(10).DataMember = "code_mali"
        DataGridView1.RootTable.Columns(11).DataMember = "tarikh_tavalod"
        DataGridView1.RootTable.Columns(12).DataMember = "tahol"
        DataGridView1.RootTable.Columns(13).DataMember = "code_a"
        DataGridView1.RootTable.Columns(14).DataMember = "code_sh"
        DataGridView1.RootTable.Columns(15).DataMember = "code_b"
        DataGridView1.RootTable.Columns(16).DataMember = "code_da"
        DataGridView1.RootTable.Columns(17).DataMember = "code_dy"
        DataGridView1.RootTable.Columns(18).DataMember = "tarikh_sodor"

        ' Puts focus in the grid with column 2 (name_p) current. A failure here leaves focus where
        ' it was.
        Try
            Me.DataGridView1.Focus()
            DataGridView1.Row = -2
            DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(2)
        Catch ex As Exception

        End Try
        DataGridView1.RootTable.SortKeys.Clear()
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            Me.DataGridView1.FilterRow.Cells(0).Value = ""
            Me.DataGridView1.FilterRow.Cells(1).Value = ""
            Me.DataGridView1.FilterRow.Cells(2).Value = ""
            Me.DataGridView1.FilterRow.Cells(3).Value = ""
            Me.DataGridView1.FilterRow.Cells(4).Value = ""
            Me.DataGridView1.FilterRow.Cells(5).Value = ""
            Me.DataGridView1.FilterRow.Cells(6).Value = ""
            Me.DataGridView1.FilterRow.Cells(7).Value = ""
            Me.DataGridView1.FilterRow.Cells(8).Value = ""
            Me.DataGridView1.FilterRow.Cells(9).Value = ""
            Me.DataGridView1.FilterRow.Cells(10).Value = ""
            Me.DataGridView1.FilterRow.Cells(11).Value = ""
        Catch ex As Exception
        End Try
        Try

            ' TextBox14 shows the grid's row count after the filters have been cleared.
            TextBox14.Text = Trim(DataGridView1.RowCount)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Proposes the next code for the current scope: max(code_p) plus one, left-padded with zeros
    ''' to 10 characters. For example, a max of "0000000041" gives 41 + 1 = 42, two digits, so the
    ''' loop adds eight zeros and the result is "0000000042". An empty scope returns NULL, Val gives
    ''' 0, and the default "0000000001" is kept.
    ''' </summary>
    Private Sub reset_p()
        Dim reset_p As String = "0000000001"
        Dim s_code As String

        Dim dt As DataTable = New DataTable()
        dt = objDbfunctions.FunQry("select max(code_p) from p_etlate_persnel  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


        If dt.Rows.Count > 0 Then
            If Val(dt.Rows(0).Item(0).ToString) > 0 Then
                s_code = ""

                ' Val(...) + "1" adds numerically, because the string operand is converted to a
                ' number, so the result is the next integer rather than a concatenation. Results
                ' of 10 or more digits get no padding.
                If Len(Trim(Val(dt.Rows(0).Item(0).ToString) + 1.ToString)) < (10) Then
                    For i As Integer = 0 To (9) - Len(Trim(Val(dt.Rows(0).Item(0).ToString) + 1.ToString)) Step 1
                        s_code = Trim(s_code & "0")
                    Next

                End If
                code_p = Trim(s_code & Trim(Val(dt.Rows(0).Item(0).ToString) + 1.ToString))
                reset_p = code_p
            End If
        End If
        ' Setting a blank first makes the next assignment a real text change even when the new
        ' code equals the current one, so TextChanged is raised.
        TextBox1.Text = " "
        TextBox1.Text = reset_p
        ' reset_filter also empties code_p, so after this the new code is kept only in TextBox1.
        reset_filter()
        ' Both combo boxes need at least one item, or setting SelectedIndex to 0 throws.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        TextBox1.Focus()
        TextBox1.SelectAll()
    End Sub
    ''' <summary>
    ''' Empties the filter fragments and filter textboxes, sets ComboBox3 to its first item and
    ''' reloads the grid. shart is not cleared, so a condition stored there still applies.
    ''' </summary>
    Private Sub reset_filter()
        TextBox12.Clear()
        TextBox13.Clear()
        s1 = ""
        s2 = ""
        code_p = ""
        date_t = ""
        nam = ""
        famili = ""
        name_p = ""
        code_malli = ""
        m_tavalod = ""
        m_sodor = ""
        shsh = ""
        shsh_s_h = ""
        shsh_s_a = ""
        jansiat = ""
        ComboBox3.Text = Trim(ComboBox3.Items(0))
        dg_show_p()
        TextBox1.Focus()

    End Sub


End Class
