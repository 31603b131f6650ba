' A lookup dialog that lists account codes from the Coding table for the current fiscal year and
' passes the chosen one back to Frm_GozareshTajmi. db_goroh_show builds its query from three
' pieces of state: s_codeh and s_name, which the two search boxes' TextChanged handlers set, and
' s_where, which it picks from the report form's combo boxes. Each refresh rebinds the grid.
' Enter, double-click, F12 or the toolbar button run entakab, which copies the current row's name,
' its five level codes and CodeH into the report form and closes the dialog.
Imports Fensaro
Imports ClsFunction
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports Janus.Windows.GridEX

Public Class Form_entakhab_hasab1

    ''' <summary>
    ''' Latest query result and the grid's data source; each refresh replaces it.
    ''' </summary>
    Dim dtab As New DataTable
    ''' <summary>
    ''' SQL fragment that starts with " and", or is empty when the code search box is blank; s_name
    ''' below follows the same rule.
    ''' </summary>
    Dim s_codeh As String
    Dim s_name As String
    Public noe As Integer

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    Private Sub ComboBoxEx1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the list from the current search text and the report form's level settings, then
    ''' rebinds the grid with no cell selected.
    ''' </summary>
    Private Sub db_goroh_show()
        Dim dt As New DataTable
        ' Only the row count of dt is used. Exactly one dehyari code for IdDeh gives the plain
        ' level filters below. Zero or several codes add CodeG restrictions.
        dt = objDbfunctions.FunQry_Sys("select code_a, code_sh, code_b, code_da, code_dy from dehyarientekabMaxSath where  code_dy<>'' and code_dy is not null and  Id='" & IdDeh & "' and code_dy<>'0' ", DataType.DataTable)

        Dim s_where As String = ""
        ' When ComboBox8 is at index 5, only CodeG 6 or 7 are shown, and c3 picks the depth. Index
        ' 0 means CodeK set with CodeM 0, 1 means CodeM set with CodeT1 0, 2 means CodeT1 set with
        ' CodeT2 0, and 3 means both set. Any other c3 index keeps only the CodeG limit.
        If Frm_GozareshTajmi.ComboBox8.SelectedIndex = 5 Then
            s_where = " and (  CodeG='6' or CodeG='7'   ) "
            If Frm_GozareshTajmi.c3.SelectedIndex = 0 Then
                s_where &= " and CodeK>'0' and CodeM=0   "
            End If
            If Frm_GozareshTajmi.c3.SelectedIndex = 1 Then
                s_where &= " and (CodeM>'0' and CodeT1=0)  "
            End If
            If Frm_GozareshTajmi.c3.SelectedIndex = 2 Then
                s_where &= " and (CodeM>'0' and CodeT1>0  and CodeT2=0 )  "
            End If
            If Frm_GozareshTajmi.c3.SelectedIndex = 3 Then
                s_where &= " and (CodeM>'0' and CodeT1>0  and CodeT2>0 )  "
            End If
        Else
            ' Otherwise ComboBox1 picks the depth in the same way. If its index is outside 0 to 3,
            ' s_where stays empty and every level is listed.
            If Frm_GozareshTajmi.ComboBox1.SelectedIndex = 0 Then
                s_where = " and CodeK>'0' and CodeM=0   "
            End If
            If Frm_GozareshTajmi.ComboBox1.SelectedIndex = 1 Then
                ' Example: dt has 3 rows and the index is 1. Then only second-level rows with
                ' CodeG 6 or 7, CodeG 1 with CodeK 12, or CodeG 5 with CodeK 10 are listed.
                If dt.Rows.Count <> 1 Then
                    s_where = " and (   (CodeM>'0' and CodeT1=0 and  (CodeG='6' or CodeG='7' or ( CodeG='1' and CodeK='12' ) or ( CodeG='5' and CodeK='10' )) )) "
                Else
                    s_where = " and (CodeM>'0' and CodeT1=0)  "
                End If
            End If
            If Frm_GozareshTajmi.ComboBox1.SelectedIndex = 2 Then
                If dt.Rows.Count <> 1 Then
                    s_where = " and (  (CodeM>'0' and CodeT1>0  and CodeT2=0 and  (CodeG='6' or CodeG='7'  )) ) "
                Else
                    s_where = " and (CodeM>'0' and CodeT1>0  and CodeT2=0 )  "
                End If
            End If
            If Frm_GozareshTajmi.ComboBox1.SelectedIndex = 3 Then
                If dt.Rows.Count <> 1 Then
                    s_where = " and (  (CodeM>'0' and CodeT1>0  and CodeT2>0 and  (CodeG='6' or (CodeG='7' and CodeK<>'3' )  )) ) "
                Else
                    s_where = " and (CodeM>'0' and CodeT1>0  and CodeT2>0 )  "
                End If
            End If
        End If


        ' Every filter piece starts with " and", so s_codeh, s_name and s_where just append to the
        ' fiscal-year condition. Rows with CodeDy '00' are always listed; other rows only when
        ' dehyariShow lists their CodeDy for IdDeh.
        dtab = objDbfunctions.FunQry("select  DISTINCT  ltrim(rtrim(CodeH)) as CodeH , ltrim(rtrim(Name)) as Name  ,CodeG,CodeK,CodeM,CodeT1,CodeT2 from Coding as a where   salmali=" & Trim(set_data.id_salmali) & "  " & s_codeh & s_name & s_where & "   and    (CodeDy='00' or  CodeDy in(select code_dy from  dehyariShow where a.CodeDy=code_dy and Id='" & IdDeh & "') )  group by CodeH,Name ,CodeG,CodeK,CodeM,CodeT1,CodeT2    order by CodeG,CodeK,CodeM,CodeT1,CodeT2  ", DataType.DataTable)

        ' The source is cleared before AutoGenerateColumns is turned off, so the designer columns
        ' are rebound and no extra ones are generated. The index-based mapping needs at least
        ' seven designer columns in this order, and entakab reads cells by the same indexes.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab
        DataGridView1.Columns(0).DataPropertyName = "CodeH"
        DataGridView1.Columns(1).DataPropertyName = "Name"

        DataGridView1.Columns(2).DataPropertyName = "CodeG"
        DataGridView1.Columns(3).DataPropertyName = "CodeK"
        DataGridView1.Columns(4).DataPropertyName = "CodeM"
        DataGridView1.Columns(5).DataPropertyName = "CodeT1"
        DataGridView1.Columns(6).DataPropertyName = "CodeT2"
        ' Leaves no row highlighted after a refresh. Any error from the grid is ignored.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Escape closes without choosing. F12 commits the current row through entakab.
    ''' </summary>
    Private Sub Form_entakhab_hasab1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            entakab()
            Me.Close()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets both filters before the first load. If the boxes held text, clearing them fires
    ''' TextChanged, which queries again. Focus then goes to the first row when there is one.
    ''' </summary>
    Private Sub Form_entakhab_hasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        s_codeh = ""
        s_name = ""
        db_goroh_show()
        TextBox1.Clear()
        TextBox2.Clear()
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        End If
        Dim d As New DataGridViewCellStyle
        d.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = d
    End Sub

    ''' <summary>
    ''' Highlights the whole row of the entered cell. This does nothing when no row is current.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Left arrow jumps to the name box. Enter moves focus into a non-empty grid with its current
    ''' row highlighted.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBox2
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the code box: Right arrow returns to the code box, and Enter moves into the grid.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = TextBox1
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bound to KeyDown despite its name. Right arrow unselects the row and returns to the name
    ''' box. Enter commits the current row only when the grid has rows.
    ''' </summary>
    Private Sub DataGridView1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = TextBox2
        End If
        If e.KeyCode = Keys.Enter And DataGridView1.RowCount > 0 Then
            entakab()
        End If
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
                Me.ActiveControl = TextBox2
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Does its copy only while the report form is visible and a row is current. ComboBox8 index 5
    ''' fills TextboxX_chekadAll3 and 4, and any other index fills 2 and 1. The level cells go
    ''' through CInt, so an empty or non-numeric code throws here.
    ''' </summary>
    Private Sub entakab()
        If Frm_GozareshTajmi.Visible AndAlso DataGridView1.CurrentRow IsNot Nothing Then
            If Frm_GozareshTajmi.ComboBox8.SelectedIndex = 5 Then
                Frm_GozareshTajmi.TextboxX_chekadAll3.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString())
                Frm_GozareshTajmi.code_ga = CInt(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()))
                Frm_GozareshTajmi.code_ka = CInt(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString()))
                Frm_GozareshTajmi.code_ma = CInt(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString()))
                Frm_GozareshTajmi.code_ta = CInt(Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString()))
                Frm_GozareshTajmi.code_t2a = CInt(Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString()))
                Frm_GozareshTajmi.TextboxX_chekadAll4.Text = " "
                ' Setting a space first makes sure Text really changes, so the report form's
                ' TextChanged logic runs even when the same CodeH is picked again.
                Frm_GozareshTajmi.TextboxX_chekadAll4.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString())
            Else
                Frm_GozareshTajmi.TextboxX_chekadAll2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString())
                Frm_GozareshTajmi.code_ga = CInt(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()))
                Frm_GozareshTajmi.code_ka = CInt(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString()))
                Frm_GozareshTajmi.code_ma = CInt(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString()))
                Frm_GozareshTajmi.code_ta = CInt(Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString()))
                Frm_GozareshTajmi.code_t2a = CInt(Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString()))
                Frm_GozareshTajmi.TextboxX_chekadAll1.Text = " "
                Frm_GozareshTajmi.TextboxX_chekadAll1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString())
            End If
        End If
        ' The dialog closes even when nothing was copied.
        Me.Close()
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakab()
    End Sub



    ''' <summary>
    ''' Each change reruns the query. Single quotes are doubled so the text stays inside the LIKE
    ''' literal, which matches the text anywhere in CodeH, for example "12" matches "3124".
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "" Then
            s_codeh = ""
        Else
            s_codeh = " and CodeH like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
        End If
        db_goroh_show()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "" Then
            s_name = ""
        Else
            ' The name filter uses an N-prefixed Unicode literal passed through toPersianSQL, with
            ' " and" added in front so it appends like the other fragments.
            s_name = " and  " & toPersianSQL(" Name like N'%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' ")
        End If
        db_goroh_show()
    End Sub

    ''' <summary>
    ''' The toolbar button commits the current row just like Enter or a double-click.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub

    Private Sub ComboBoxEx1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
