' Lets the user pick an account from zirgroh_vabaste (rows with code_m3 > 0 for the current
' id_salmali, code_da and code_dy) and copies its codes and name into whichever budget form is
' visible. On Shown, the cm1 combo is set up according to the visible caller form and the public
' noe mode, and db_goroh_show loads the grid. Enter, F12, a double-click or the toolbar button
' then call entakab, which reads cells 0, 1 and 6 to 10 of the current row by position, writes
' them into the caller and closes. For Form_Budget_Pishnahadi_Hazine_Omrani99 it first updates
' budje_pishnahadi_hazineomrani through the parameterised QueryTable and RunCommand helpers. noe
' is set from outside, and FormClosing resets it to 0.
Option Compare Text
Imports System.Windows.Forms
Imports DevComponents
Public Class Form_entakhab_hasabProge99
    Dim dtab As New DataTable
    Dim s1, s2 As String
    ''' <summary>
    ''' Mode set by the caller before showing the form; 111 and 112 switch cm1 to a two-item list
    ''' and disable the registered-only filter in db_goroh_show.
    ''' </summary>
    Public noe As Integer
    Private Sub TextBox1_KeyPress(ByVal sender As Object, _
     ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Only digits and Backspace survive; setting KeyChar to ChrW(0) makes the control drop the
        ' key.
        If (Not IsNumeric(e.KeyChar)) And (e.KeyChar <> _
          ControlChars.Back) Then
            'no Backspace otherwise you loose it
            e.KeyChar = ChrW(0)
            ' kill keys that arent numbers
        End If
    End Sub
    Private Sub ComboBoxEx1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Replacing the key with a null char stops typing into the combo, so it can only be
        ' changed by picking an item.
        e.KeyChar = vbNullChar

    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the database. It clears the filter row both before and after
    ''' rebinding, so no old filter text hides rows of the new table.
    ''' </summary>
    Private Sub db_goroh_show()
        Dim sa, sa1 As String
        sa = ""
        If ShartCodeHesab = "" Then
            sa = " a(" & id_salmali & ",'" & code_dy & "') "
        Else
            sa = " a(" & id_salmali & ",'" & code_dy & "') "

        End If
        sa1 = ""
        ' Outside modes 111 and 112, index 1 keeps accounts whose five codes already have a row in
        ' budje_pishnahadi_hazineomrani for this id_salmali, code_da and code_dy. Index 2 keeps
        ' those without one. Index 0 or -1 adds no condition. Only the index is read, never the
        ' item text.
        If cm1.SelectedIndex = 1 AndAlso noe <> 111 AndAlso noe <> 112 Then
            ' The correlated subquery matches all five codes of the outer row a, so an account
            ' counts as registered only when that exact code path exists in the budget table, not
            ' just the same code_m3.
            sa1 = " and code_m3 in (select code_t2 from budje_pishnahadi_hazineomrani where  a.code_groh=code_g and a.code_m=code_k and  a.code_m1=code_m and  a.code_m2=code_t and  a.code_m3=code_t2 and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  salmali=" & Trim(id_salmali) & " )  "
        End If
        If cm1.SelectedIndex = 2 Then
            sa1 = " and code_m3 not in (select code_t2 from budje_pishnahadi_hazineomrani where  a.code_groh=code_g and a.code_m=code_k and  a.code_m1=code_m and  a.code_m2=code_t and  a.code_m3=code_t2 and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  salmali=" & Trim(id_salmali) & " )  "
        End If

        ' Each row's own code and name come back as code_h and name_h. The subqueries look up the
        ' same chain with code_m2 = '0' for the code_m1-level parent (code_hm, name_m) and with
        ' code_m1 = '0' for the code_m-level parent (code_hk, name_k). top(1) takes one row if
        ' several match and gives NULL if none do. Rows are ordered by code_h.
        dtab = objDbfunctions.FunQry(" select code_boje as code_h,name_m as name_h,(select top(1) code_boje from  zirgroh_vabaste where a.code_dy=code_dy and a.code_da=code_da  and a.code_groh=code_groh and a.code_m=code_m and a.code_m1=code_m1 and code_m2='0' ) as code_hm,(select top(1) name_m from  zirgroh_vabaste where a.code_dy=code_dy and a.code_da=code_da  and a.code_groh=code_groh and a.code_m=code_m and a.code_m1=code_m1 and code_m2='0' ) as  name_m,(select top(1) code_boje from  zirgroh_vabaste where a.code_dy=code_dy and a.code_da=code_da  and a.code_groh=code_groh and a.code_m=code_m  and code_m1='0' ) as code_hk,(select top(1) name_m from  zirgroh_vabaste where a.code_dy=code_dy and a.code_da=code_da  and a.code_groh=code_groh and a.code_m=code_m  and code_m1='0' ) as name_k,code_groh as code_g,code_m as code_k, code_m1 as code_m,code_m2 as code_t,code_m3 as code_t2  from  zirgroh_vabaste as a where code_m3>0 and   salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & sa1 & "   order by code_h ", ClsFunction.DataType.DataTable)
        Me.DataGridView1.RootTable.FilterCondition = Nothing
        ' Each cell write is in one Try, so the first missing filter cell skips the rest instead
        ' of failing the load.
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
        Catch ex As Exception
        End Try


        Try
            ' If unbinding throws, the method returns before binding the new table and setting the
            ' column mappings.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        DataGridView1.DataSource = dtab

        ' Columns are mapped by position, and entakab reads cells 0, 1 and 6 to 10 by the same
        ' positions. The grid needs at least eleven columns in this order, or a selection copies
        ' the wrong values.
        Me.DataGridView1.RootTable.Columns(0).DataMember = "code_h"
        Me.DataGridView1.RootTable.Columns(1).DataMember = "name_h"

        Me.DataGridView1.RootTable.Columns(2).DataMember = "code_hm"
        Me.DataGridView1.RootTable.Columns(3).DataMember = "name_m"

        Me.DataGridView1.RootTable.Columns(4).DataMember = "code_hk"
        Me.DataGridView1.RootTable.Columns(5).DataMember = "name_k"

        DataGridView1.RootTable.Columns(6).DataMember = "code_g"
        DataGridView1.RootTable.Columns(7).DataMember = "code_k"
        DataGridView1.RootTable.Columns(8).DataMember = "code_m"
        DataGridView1.RootTable.Columns(9).DataMember = "code_t"
        DataGridView1.RootTable.Columns(10).DataMember = "code_t2"

        DataGridView1.RootTable.SortKeys.Clear()
        Try
            Me.DataGridView1.Focus()
            ' Putting the current row at a negative position means entakab's Row < 0 guard ignores
            ' Enter or F12 until the user moves onto a data row.
            Me.DataGridView1.Row = -2
            Me.DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(1)

        Catch ex As Exception

        End Try
        Me.DataGridView1.RootTable.FilterCondition = Nothing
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
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_entakhab_hasab1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        noe = 0
    End Sub

    Private Sub Form_entakhab_hasab1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' The account definition form opens modally, so the reload runs only after it closes
            ' and shows any accounts added there.
            Form_tarif_hasab.ShowDialog()
            Call db_goroh_show()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            ' entakab already closes the form after a selection; it also returns early when no
            ' data row is current, and the Close here still runs in that case.
            Call entakab()
            Me.Close()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Form_entakhab_hasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.DataGridView1.RootTable.FilterCondition = Nothing
        Try
            ' Cell 0 is reset to Nothing while the other cells get an empty string.
            DataGridView1.FilterRow.Cells(0).Value = Nothing
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""
            DataGridView1.FilterRow.Cells(7).Value = ""
            DataGridView1.FilterRow.Cells(8).Value = ""
            DataGridView1.FilterRow.Cells(9).Value = ""
        Catch ex As Exception
        End Try
        s1 = ""
        s2 = ""
        Try
            ' A caller that is not open can still report Visible, because the default instance is
            ' created on access. The Try makes any failure while checking it fall back to hiding
            ' the combo.
            If Form_Budget_Pishnahadi_Hazine_Omrani99.Visible = True Then
                cm1.Visible = True
                LabelX1.Visible = True
                cm1.Items.Clear()
                cm1.Items.Add("همه")
                cm1.Items.Add("ثبت شده")
                cm1.Items.Add("ثبت نشده")
                ' cm1 is already visible here, so changing SelectedIndex raises
                ' cm1_SelectedIndexChanged, which loads the grid. That is why this branch can exit
                ' without reaching the db_goroh_show call at the end. Index 2 starts with accounts
                ' not yet registered.
                cm1.SelectedIndex = 2
                Exit Sub
            ElseIf Form_Budget_Rep99.Visible = True Then
                cm1.Visible = True
                LabelX1.Visible = True
                cm1.Items.Clear()
                cm1.Items.Add("همه")
                cm1.Items.Add("ثبت شده")
                cm1.Items.Add("ثبت نشده")

                ' For the report form the list starts on index 1, so only accounts that already
                ' have a budget row are shown.
                cm1.SelectedIndex = 1
                Exit Sub
            Else
                cm1.Visible = False
                LabelX1.Visible = False
            End If


        Catch ex As Exception
            cm1.Visible = False
            LabelX1.Visible = False

        End Try
        Try
            ' Reached only when neither budget form is visible, because both branches above exit.
            ' In these modes db_goroh_show ignores index 1 and there is no index 2, so neither
            ' item adds a filter.
            If noe = 111 Or noe = 112 Then
                cm1.Visible = True
                LabelX1.Visible = True
                cm1.Items.Clear()
                cm1.Items.Add("بانک")
                cm1.Items.Add("همه حسابها")

                cm1.SelectedIndex = 0

            End If
        Catch ex As Exception
        End Try
        ' When the noe branch above changed SelectedIndex, the handler has already loaded the grid
        ' once and this call loads it again.
        Call db_goroh_show()

    End Sub
    Private Sub entakab()
        Try
            ' A negative Row is the filter or header position set by db_goroh_show, so nothing is
            ' copied and the form stays open.
            If DataGridView1.Row < 0 Then Exit Sub
            Try
                ' Each caller is handled in its own Try, so a bad cell in one block does not stop
                ' the others. Inside a block, a CInt failure on non-numeric text leaves the fields
                ' before it already assigned.
                If Form_Budget_Rep99.Visible = True Then
                    Form_Budget_Rep99.t2.Text = Trim((DataGridView1.CurrentRow.Cells(1).Value).ToString)
                    Form_Budget_Rep99.code_g = CInt(Trim((DataGridView1.CurrentRow.Cells(6).Value).ToString))
                    Form_Budget_Rep99.code_k = CInt(Trim((DataGridView1.CurrentRow.Cells(7).Value).ToString))
                    Form_Budget_Rep99.code_m = CInt(Trim((DataGridView1.CurrentRow.Cells(8).Value).ToString))
                    Form_Budget_Rep99.code_t = CInt(Trim((DataGridView1.CurrentRow.Cells(9).Value).ToString))
                    Form_Budget_Rep99.code_t2 = CInt(Trim((DataGridView1.CurrentRow.Cells(10).Value).ToString))
                    ' Writing a blank first means the final assignment always changes the text, so
                    ' any TextChanged handler on t1 runs even when the same account is picked
                    ' again.
                    Form_Budget_Rep99.t1.Text = " "
                    Form_Budget_Rep99.t1.Text = Trim((DataGridView1.CurrentRow.Cells(0).Value).ToString)


                End If
            Catch ex As Exception
            End Try
            Try
                If Form_Budget_Tafrig.Visible = True Then
                    Form_Budget_Tafrig.t2.Text = Trim((DataGridView1.CurrentRow.Cells(1).Value).ToString)
                    Form_Budget_Tafrig.code_g = CInt(Trim((DataGridView1.CurrentRow.Cells(6).Value).ToString))
                    Form_Budget_Tafrig.code_k = CInt(Trim((DataGridView1.CurrentRow.Cells(7).Value).ToString))
                    Form_Budget_Tafrig.code_m = CInt(Trim((DataGridView1.CurrentRow.Cells(8).Value).ToString))
                    Form_Budget_Tafrig.code_t = CInt(Trim((DataGridView1.CurrentRow.Cells(9).Value).ToString))
                    Form_Budget_Tafrig.code_t2 = CInt(Trim((DataGridView1.CurrentRow.Cells(10).Value).ToString))
                    Form_Budget_Tafrig.t1.Text = " "
                    Form_Budget_Tafrig.t1.Text = Trim((DataGridView1.CurrentRow.Cells(0).Value).ToString)


                End If
            Catch ex As Exception
            End Try
            Try
                If Form_Budget_Pishnahadi_Hazine_Omrani99.Visible = True Then
                    ' The flag reset runs before the form's code_g to code_t2 are overwritten
                    ' further down, so it clears the flag of the previously chosen account, not
                    ' the new one. noe_filde decides which of four flag columns is cleared; any
                    ' other value updates nothing.
                    If Form_Budget_Pishnahadi_Hazine_Omrani99.flag = False Then
                        ' Placeholders @p0 to @p10 are filled in order by AddValues, so the eleven
                        ' values passed with this clause must keep this exact order.
                        Dim flagWhere As String = " where salmali=@p0 and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy=@p5 and code_g=@p6 and code_k=@p7 and code_m=@p8  and code_t=@p9 and code_t2=@p10 "
                        If Form_Budget_Pishnahadi_Hazine_Omrani99.noe_filde = "pi_" Then
                            RunCommand(" update budje_pishnahadi_hazineomrani set flag='0'" & flagWhere, Val(id_salmali), CStr(code_a), CStr(code_sh), CStr(code_b), CStr(code_da), CStr(code_dy), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_g), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_k), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_m), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_t), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_t2))

                        End If
                        If Form_Budget_Pishnahadi_Hazine_Omrani99.noe_filde = "ms_" Then
                            RunCommand(" update budje_pishnahadi_hazineomrani set flag_mosavab='0'" & flagWhere, Val(id_salmali), CStr(code_a), CStr(code_sh), CStr(code_b), CStr(code_da), CStr(code_dy), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_g), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_k), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_m), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_t), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_t2))

                        End If
                        If Form_Budget_Pishnahadi_Hazine_Omrani99.noe_filde = "p_mt_" Then
                            RunCommand(" update budje_pishnahadi_hazineomrani set flag_p_motamem='0'" & flagWhere, Val(id_salmali), CStr(code_a), CStr(code_sh), CStr(code_b), CStr(code_da), CStr(code_dy), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_g), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_k), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_m), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_t), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_t2))

                        End If
                        If Form_Budget_Pishnahadi_Hazine_Omrani99.noe_filde = "mt_" Then
                            RunCommand(" update budje_pishnahadi_hazineomrani set flag_motamem='0'" & flagWhere, Val(id_salmali), CStr(code_a), CStr(code_sh), CStr(code_b), CStr(code_da), CStr(code_dy), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_g), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_k), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_m), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_t), CStr(Form_Budget_Pishnahadi_Hazine_Omrani99.code_t2))

                        End If
                        If Form_Budget_Pishnahadi_Hazine_Omrani99.sabt_form = True Then
                        Else
                        End If
                    End If
                    Dim d1 As New DataTable
                    ' Looks up whether the newly selected row already exists for this year and the
                    ' global code_a, code_sh, code_b, code_da and code_dy. The grid codes are
                    ' passed as trimmed strings.
                    d1 = QueryTable(" SELECT  flag  FROM  budje_pishnahadi_hazineomrani where salmali=@p0 and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy=@p5 and code_g=@p6 and code_k=@p7 and code_m=@p8  and code_t=@p9 and code_t2=@p10", Val(id_salmali), CStr(code_a), CStr(code_sh), CStr(code_b), CStr(code_da), CStr(code_dy), Trim((DataGridView1.CurrentRow.Cells(6).Value).ToString), Trim((DataGridView1.CurrentRow.Cells(7).Value).ToString), Trim((DataGridView1.CurrentRow.Cells(8).Value).ToString), Trim((DataGridView1.CurrentRow.Cells(9).Value).ToString), Trim((DataGridView1.CurrentRow.Cells(10).Value).ToString))
                    If d1.Rows.Count < 1 Then
                        Dim cm2 As New SqlClient.SqlCommand
                        cm2.Connection = ClsFunction.setcon
                        cm2.CommandText = "insert into budje_pishnahadi_hazineomrani(salmali,code_a,code_sh,code_b,code_da,code_dy, code_g,code_k,code_m,code_t,code_t2,flag)values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @code_g,@code_k,@code_m,@code_t,@code_t2,@flag)"
                        cm2.CommandType = CommandType.Text
                        cm2.Parameters.AddWithValue("@salmali", Val(id_salmali))
                        cm2.Parameters.AddWithValue("@code_a", code_a)
                        cm2.Parameters.AddWithValue("@code_sh", code_sh)
                        cm2.Parameters.AddWithValue("@code_b", code_b)
                        cm2.Parameters.AddWithValue("@code_da", code_da)
                        cm2.Parameters.AddWithValue("@code_dy", code_dy)

                        cm2.Parameters.AddWithValue("@code_g", Val((DataGridView1.CurrentRow.Cells(6).Value).ToString))
                        cm2.Parameters.AddWithValue("@code_k", Val((DataGridView1.CurrentRow.Cells(7).Value).ToString))
                        cm2.Parameters.AddWithValue("@code_m", Val((DataGridView1.CurrentRow.Cells(8).Value).ToString))
                        cm2.Parameters.AddWithValue("@code_t", Val((DataGridView1.CurrentRow.Cells(9).Value).ToString))
                        cm2.Parameters.AddWithValue("@code_t2", Val((DataGridView1.CurrentRow.Cells(10).Value).ToString))
                        cm2.Parameters.AddWithValue("@flag", 0)
                        Try
                        Catch ex As Exception

                        End Try
                    End If
                    ' Zeroing the codes and blanking t2 before assigning them means a CInt failure
                    ' below leaves zeros and a blank code rather than the previous account's
                    ' values.
                    Form_Budget_Pishnahadi_Hazine_Omrani99.code_g = 0
                    Form_Budget_Pishnahadi_Hazine_Omrani99.code_k = 0
                    Form_Budget_Pishnahadi_Hazine_Omrani99.code_m = 0
                    Form_Budget_Pishnahadi_Hazine_Omrani99.code_t = 0
                    Form_Budget_Pishnahadi_Hazine_Omrani99.code_t2 = 0
                    Form_Budget_Pishnahadi_Hazine_Omrani99.t2.Text = " "
                    ' On this form t3 gets the name and t2 the code, while the other callers use
                    ' t2 for the name and t1 for the code.
                    Form_Budget_Pishnahadi_Hazine_Omrani99.t3.Text = Trim((DataGridView1.CurrentRow.Cells(1).Value).ToString)
                    Form_Budget_Pishnahadi_Hazine_Omrani99.code_g = CInt(Trim((DataGridView1.CurrentRow.Cells(6).Value).ToString))
                    Form_Budget_Pishnahadi_Hazine_Omrani99.code_k = CInt(Trim((DataGridView1.CurrentRow.Cells(7).Value).ToString))
                    Form_Budget_Pishnahadi_Hazine_Omrani99.code_m = CInt(Trim((DataGridView1.CurrentRow.Cells(8).Value).ToString))
                    Form_Budget_Pishnahadi_Hazine_Omrani99.code_t = CInt(Trim((DataGridView1.CurrentRow.Cells(9).Value).ToString))
                    Form_Budget_Pishnahadi_Hazine_Omrani99.code_t2 = CInt(Trim((DataGridView1.CurrentRow.Cells(10).Value).ToString))
                    Form_Budget_Pishnahadi_Hazine_Omrani99.t2.Text = Trim((DataGridView1.CurrentRow.Cells(0).Value).ToString)
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
        Me.Close()

    End Sub
    Private Shared Sub AddValues(ByVal cmd As SqlClient.SqlCommand, ByVal values() As Object)
        For i As Integer = 0 To values.Length - 1
            Dim v As Object = values(i)
            If v Is Nothing Then v = ""
            cmd.Parameters.AddWithValue("@p" & i.ToString(), v)
        Next
    End Sub
    ''' <summary>
    ''' SqlDataAdapter.Fill opens a closed connection itself and closes it again, so this helper
    ''' does not manage the connection state.
    ''' </summary>
    Private Function QueryTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        Using cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon)
            AddValues(cmd, values)
            Using da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(table)
            End Using
        End Using
        Return table
    End Function
    ''' <summary>
    ''' The connection is opened only if it was not already open, and the Finally closes it only in
    ''' that case. The caller's connection state is the same before and after, even when the command
    ''' throws.
    ''' </summary>
    Private Sub RunCommand(ByVal sql As String, ByVal ParamArray values() As Object)
        Using cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon)
            AddValues(cmd, values)
            Dim opened As Boolean = cmd.Connection.State <> ConnectionState.Open
            If opened Then cmd.Connection.Open()
            Try
                cmd.ExecuteNonQuery()
            Finally
                If opened Then cmd.Connection.Close()
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if it is attached elsewhere; the grid's
    ''' RowDoubleClick handler below performs the same selection.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        Call entakab()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call entakab()

    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ' After the linked-account definition dialog closes, the grid is reloaded so new entries
        ' can be picked at once.
        Form_tarif_hasab_Vabaste.ShowDialog()
        Call db_goroh_show()
    End Sub

    Private Sub ComboBoxEx1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The grid gets the keys while it has focus, so Escape and Enter are handled here as well as
    ''' on the form. Enter is the usual way to confirm the highlighted row.
    ''' </summary>
    Private Sub GridEX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        Try
            If e.KeyCode = Keys.Enter Then
                Call entakab()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cm1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cm1.SelectedIndexChanged
        ' The visibility check keeps a hidden combo from reloading the grid. In Shown, items are
        ' filled and the index set only after cm1 is made visible, so those changes do load it.
        If cm1.Visible = True Then

            Call db_goroh_show()

        End If

    End Sub

    ''' <summary>
    ''' Double-clicking a row confirms it just like Enter, F12 or the toolbar button.
    ''' </summary>
    Private Sub GridEX1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles DataGridView1.RowDoubleClick
        Call entakab()
    End Sub
    Private Sub Form_entakhab_hasab1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
