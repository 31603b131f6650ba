' Lets the user split a received cheque's amount across revenue accounts, stored as rows of
' daryaft_daramad keyed by cheque id, fiscal year and the code_a/code_sh/code_b/code_da/code_dy
' values. The Load and Shown handlers set up the checkbox and the visibility of the amount fields,
' depending on set_narmafzar.NoeMali. sabt saves or deletes the split for one grid row. F12 runs
' entakab or entakab2 and then closes the form. Closing checks that the saved split sums to
' mab_chek, then copies the first chosen account's codes back into whichever calling form is
' visible. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_entakhab_hasab_daryaft1
    Inherits System.Windows.Forms.Form

    Dim s1 As String
    Dim s2 As String
    ''' <summary>
    ''' Cheque row id; every query filters on it as id.
    ''' </summary>
    Public id_chek As Double
    ''' <summary>
    ''' Cheque amount that the saved split must add up to before the form may close, except when
    ''' NoeMali is 4.
    ''' </summary>
    Public mab_chek As Double
    ''' <summary>
    ''' The value -33 routes the chosen account into Form_Kh_Daryaft2's fields and text boxes
    ''' instead of its grid's current row.
    ''' </summary>
    Public noe As Integer
    ''' <summary>
    ''' Reset to False on Load; while it is False under NoeMali 4, the closing handler returns
    ''' before doing any work.
    ''' </summary>
    Dim entekkabtest As Boolean
    ''' <summary>
    ''' Cleared to empty strings each time the form is shown.
    ''' </summary>
    Dim s6, s7, s8, s9 As String
    Private Sub Form_entakhab_hasab_daryaft_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Try
            ' Under NoeMali 4, if entekkabtest is True the handler still runs, but the sum check
            ' below is skipped by its own NoeMali test.
            If set_narmafzar.NoeMali = 4 And entekkabtest = False Then
                Exit Sub
            End If
            Dim dt As New DataTable
            Dim m1 As Double = 0
            ' SUM over no matching rows still returns one row holding NULL, whose ToString is "",
            ' and Val("") gives 0; so a cheque with no saved split counts as m1 = 0.
            dt = objDbfunctions.FunQry("select sum(mablag_chek) from daryaft_daramad where id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "' " _
                      & " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                m1 = Val(dt.Rows(0).Item(0).ToString)
            End If
            ' Example: mab_chek 1,000,000 with a saved total of 600,000 leaves 400,000, so closing
            ' is cancelled and the form stays open.
            If mab_chek - m1 <> 0 And set_narmafzar.NoeMali <> 4 Then
                Pmsgbox.ShowMessage(1, "جمع مبلغ با مبلغ چک برابر نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If


            ' The source view depends on which caller is open: daryaft_show when Form_Kh_Daryaft2
            ' is visible, chek_avaldore_show otherwise. Both return the same seven columns in the
            ' same order.
            If Form_Kh_Daryaft2.Visible Then
                dt = objDbfunctions.FunQry("SELECT        code_g_daramad_r,code_k_daramad_r,code_m_daramad_r,code_t_daramad_r,code_t2_daramad_r,code_h_daramad_r,name_h_daramad_r " _
                      & " FROM  daryaft_show  where id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("SELECT        code_g_daramad_r,code_k_daramad_r,code_m_daramad_r,code_t_daramad_r,code_t2_daramad_r,code_h_daramad_r ,name_h_daramad_r " _
                      & " FROM  chek_avaldore_show  where id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            End If
            ' Replaces the view result by reading daryaft_daramad directly. The code_h and name_m
            ' subqueries look up code_hasab by the same five codes, year and code_dy, which keeps
            ' the column order used below.
            If Form_Kh_Daryaft2.Visible = True And noe = -33 Then
                dt = objDbfunctions.FunQry("SELECT        code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad" _
                      & ",(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.code_g_daramad=code_g  and a.code_k_daramad=code_k  and a.code_m_daramad=code_m   and a.code_t_daramad=code_t   and a.code_t2_daramad=code_t2 ) as code_h_daramad_r" _
                      & ",(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.code_g_daramad=code_g  and a.code_k_daramad=code_k  and a.code_m_daramad=code_m   and a.code_t_daramad=code_t   and a.code_t2_daramad=code_t2 ) as name_h_daramad_r " _
                      & " FROM  daryaft_daramad as a  where id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            End If
            ' Only the first row is copied back, so with several accounts in the split the caller
            ' receives just one of them. Columns 0–4 are the five codes, column 5 the account code
            ' with all spaces removed, and column 6 its name.
            If dt.Rows.Count > 0 Then
                If Form_Kh_Daryaft2.Visible = True And noe = -33 Then
                    Form_Kh_Daryaft2.code_g_daramad = CInt(Val(dt.Rows(0).Item(0).ToString))
                    Form_Kh_Daryaft2.code_k_daramad = CInt(Val(dt.Rows(0).Item(1).ToString))
                    Form_Kh_Daryaft2.code_m_daramad = CInt(Val(dt.Rows(0).Item(2).ToString))
                    Form_Kh_Daryaft2.code_t_daramad = CInt(Val(dt.Rows(0).Item(3).ToString))
                    Form_Kh_Daryaft2.code_t2_daramad = CInt(Val(dt.Rows(0).Item(4).ToString))
                    DirectCast(Form_Kh_Daryaft2.t9, TextBox).Text = Trim(dt.Rows(0).Item(5).ToString).Replace(" ", "")
                    DirectCast(Form_Kh_Daryaft2.t10, TextBox).Text = Trim(dt.Rows(0).Item(6).ToString)
                End If
                ' The same data goes into fixed cell indexes of the caller's current row. Those
                ' indexes must match that grid's column layout, and CurrentRow must not be
                ' Nothing.
                If Form_Kh_Daryaft2.Visible = True And noe <> -33 Then
                    Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(13).Value = Val(dt.Rows(0).Item(0).ToString)
                    Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(14).Value = Val(dt.Rows(0).Item(1).ToString)
                    Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(15).Value = Val(dt.Rows(0).Item(2).ToString)
                    Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(16).Value = Val(dt.Rows(0).Item(3).ToString)
                    Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(17).Value = Val(dt.Rows(0).Item(4).ToString)
                    Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(7).Value = Trim(dt.Rows(0).Item(5).ToString).Replace(" ", "")
                    Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(37).Value = Trim(dt.Rows(0).Item(6).ToString)
                End If


                ' Independent of the two branches above, so this grid is also filled whenever this
                ' form is visible. Its code cells are shifted by one (14–18) and the name goes to
                ' cell 46.
                If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible Then
                    Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(14).Value = Val(dt.Rows(0).Item(0).ToString)
                    Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(15).Value = Val(dt.Rows(0).Item(1).ToString)
                    Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(16).Value = Val(dt.Rows(0).Item(2).ToString)
                    Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(17).Value = Val(dt.Rows(0).Item(3).ToString)
                    Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(18).Value = Val(dt.Rows(0).Item(4).ToString)
                    Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(7).Value = Trim(dt.Rows(0).Item(5).ToString).Replace(" ", "")
                    Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(46).Value = Trim(dt.Rows(0).Item(6).ToString)

                End If

            End If

        Catch ex As Exception
            ' Errors are only reported here. e.Cancel is left unset, so the form still closes
            ' after a failure.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    Private Sub Form_entakhab_hasab1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            ' Opens the account-definition dialog modally; db_goroh_show runs only after it is
            ' dismissed.
            Form_tarif_hasab.ShowDialog()
            db_goroh_show()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.F12 Then
            ' Commas are stripped before Val because Val stops at the first non-numeric character,
            ' so "1,500" would read as 1 but "1500" reads as 1500. The message appears only when
            ' both boxes are nonzero.
            If Val(Replace(TextBoxX2.Text, ",", "")) <> 0 And Val(Replace(TextBoxX1.Text, ",", "")) <> 0 Then
                Pmsgbox.ShowMessage(1, "جمع مبلغ با مبلغ چک برابر نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Else

                ' DataGridView2 having any rows decides between entakab2 and entakab. Me.Close
                ' then raises FormClosing, whose sum check can still keep the form open.
                If DataGridView2.Rows.Count > 0 Then
                    entakab2()
                Else
                    entakab()

                End If
                Me.Close()
            End If
        End If
    End Sub
    Private Sub Form_entakhab_hasab_daryaft1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Re-armed on every load so the NoeMali 4 early exit in FormClosing applies until the flag
        ' is set again.
        entekkabtest = False
        If set_narmafzar.NoeMali <> 4 Then
            ' Assigning the opposite value first guarantees that Checked actually changes on the
            ' second assignment. CheckedChanged is raised only on a change, so its handler runs
            ' even if the box already held the final value. The integers convert to Boolean, with
            ' 0 as False and 1 as True.
            CheckBox1.Checked = 0
            CheckBox1.Checked = 1
        Else
            CheckBox1.Checked = 1
            CheckBox1.Checked = 0
            CheckBox1.Visible = 1
            LabelX1.Visible = 0
            TextBoxX1.Visible = 0
            LabelX3.Visible = 0

            TextBoxX2.Visible = 0
            DataGridView1.Columns(0).Visible = 0
            DataGridView2.Columns(0).Visible = 0
        End If
    End Sub
    Private Sub Form_entakhab_hasab_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        s1 = ""
        s2 = ""
        s6 = ""
        s7 = ""
        s8 = ""
        s9 = ""
        c1.SelectedIndex = 0
        TextBox1.Clear()
        TextBox2.Clear()
        t1.Clear()
        t2.Clear()
        ' ComboItem1's text is the default; ComboBoxEx1_TextChanged falls back to the same value
        ' when the combo is emptied.
        Me.ComboBoxEx1.Text = Trim(Me.ComboItem1.Text)

        ' One style instance is shared by both grids, so changing it later affects both.
        Dim alternatecellstyle1 As New DataGridViewCellStyle
        alternatecellstyle1.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = alternatecellstyle1
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = alternatecellstyle1
        Dim dt As New DataTable
        Dim moatabar7 As String
        ' Leaves out revenue rows whose code_g_daramad is 6 when NoeMali is 3, and 7 for every
        ' other mode, when checking for an existing split.
        If set_narmafzar.NoeMali = 3 Then
            moatabar7 = " and code_g_daramad <>'6' "
        Else
            moatabar7 = " and code_g_daramad <>'7' "
        End If

        dt = objDbfunctions.FunQry("  SELECT  mablag_chek FROM            daryaft_daramad  where salmali=" & Trim(id_salmali) & " and id=" & id_chek & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' " & moatabar7 & " and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' An existing split unchecks the box; otherwise it is checked unless NoeMali is 4.
        If dt.Rows.Count > 0 Then
            Me.CheckBox1.Checked = 0
        Else
            If set_narmafzar.NoeMali <> 4 Then
                Me.CheckBox1.Checked = 1
            End If

        End If
        ' Repeats the Load toggle, so the final checked state comes from NoeMali alone: checked
        ' unless NoeMali is 4. The assignments above still raise CheckedChanged on the way.
        If set_narmafzar.NoeMali <> 4 Then
            Me.CheckBox1.Checked = 0
            Me.CheckBox1.Checked = 1
        Else
            Me.CheckBox1.Checked = 1
            Me.CheckBox1.Checked = 0
            Me.CheckBox1.Visible = 1
            LabelX1.Visible = 0
            TextBoxX1.Visible = 0
            LabelX3.Visible = 0

            TextBoxX2.Visible = 0
            DataGridView1.Columns(0).Visible = 0
            DataGridView2.Columns(0).Visible = 0
        End If
        ' NoeMali 3 forces the checkbox visible whatever was set above.
        If set_narmafzar.NoeMali = 3 Then
            Me.CheckBox1.Visible = 1
        End If
        TextBox2.Focus()
    End Sub
    Private Sub ComboBoxEx1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEx1.TextChanged
        ' An emptied combo falls back to the default item, so Text is never left blank. Both
        ' search boxes are cleared on every change.
        If Trim(Me.ComboBoxEx1.Text) = "" Then
            Me.ComboBoxEx1.Text = Trim(Me.ComboItem1.Text)
        End If
        TextBox1.Clear()
        TextBox2.Clear()
    End Sub
    ''' <summary>
    ''' Writes grid row i of DataGridView1 to daryaft_daramad. Cell 0 holds the amount and cells
    ''' 7–11 the five account codes, all read through Val, so a cell whose Value is Nothing throws
    ''' here.
    ''' </summary>
    Private Sub sabt(ByVal i As Integer)
        Dim dtnos As New DataTable

        ' Under NoeMali 4, every row of this cheque is deleted before the current row is written.
        If set_narmafzar.NoeMali = 4 Then
            objDbfunctions.FunQry("delete from  daryaft_daramad  where  id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        End If
        ' A positive amount saves the row; NoeMali 4 saves it regardless of amount. Example: cell
        ' 0 "250000" inserts or updates with 250000, while "0" or "" falls to the delete branch
        ' below.
        If Val(DataGridView1.Rows(i).Cells(0).Value.ToString) > 0 Or set_narmafzar.NoeMali = 4 Then

            dtnos = objDbfunctions.FunQry("select code_g_daramad from daryaft_daramad where code_g_daramad='" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString) & "' and code_k_daramad='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "' and  code_m_daramad='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' and  code_t_daramad='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and code_t2_daramad='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "'  and id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            Dim sqlcom11 As New SqlCommand
            sqlcom11.Connection = ClsFunction.setcon()
            ' The lookup decides between insert and update, so each account appears at most once
            ' per cheque key through this method.
            If dtnos.Rows.Count < 1 Then
                sqlcom11.CommandText = "insert into daryaft_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, salmali, mablag_chek , " _
                & " code_a, code_sh, code_b, code_da, code_dy)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@salmali,@mablag_chek , " _
                            & " @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                sqlcom11.Parameters.AddWithValue("@id", id_chek)
                sqlcom11.Parameters.AddWithValue("@code_g_daramad", Val(DataGridView1.Rows(i).Cells(7).Value.ToString))
                sqlcom11.Parameters.AddWithValue("@code_k_daramad", Val(DataGridView1.Rows(i).Cells(8).Value.ToString))
                sqlcom11.Parameters.AddWithValue("@code_m_daramad", Val(DataGridView1.Rows(i).Cells(9).Value.ToString))
                sqlcom11.Parameters.AddWithValue("@code_t_daramad", Val(DataGridView1.Rows(i).Cells(10).Value.ToString))
                sqlcom11.Parameters.AddWithValue("@code_t2_daramad", Val(DataGridView1.Rows(i).Cells(11).Value.ToString))
                sqlcom11.Parameters.AddWithValue("@salmali", id_salmali)
                sqlcom11.Parameters.AddWithValue("@code_a", code_a)
                sqlcom11.Parameters.AddWithValue("@code_sh", code_sh)
                sqlcom11.Parameters.AddWithValue("@code_b", code_b)
                sqlcom11.Parameters.AddWithValue("@code_da", code_da)
                sqlcom11.Parameters.AddWithValue("@code_dy", code_dy)
            Else

                sqlcom11.CommandText = "update  daryaft_daramad  set mablag_chek=@mablag_chek where code_g_daramad='" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString) & "' and code_k_daramad='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "' and  code_m_daramad='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' and  code_t_daramad='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and code_t2_daramad='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "'  and id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
            End If

            ' Added after the branch because both the insert and the update statement use
            ' @mablag_chek.
            sqlcom11.Parameters.AddWithValue("@mablag_chek", Val(DataGridView1.Rows(i).Cells(0).Value.ToString))
            Try
                sqlcom11.ExecuteNonQuery()
            Catch ex As System.Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        Else
            ' A zero or empty amount removes that account from the split, so it no longer counts
            ' toward the sum checked at close.
            objDbfunctions.FunQry("delete from  daryaft_daramad  where code_g_daramad='" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString) & "' and code_k_daramad='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "' and  code_m_daramad='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' and  code_t_daramad='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and code_t2_daramad='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "'  and id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

        End If
    End Sub

End Class
