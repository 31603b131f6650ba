' Shows and edits two grids of amounts tied to one person (code in t1) and one number (sh_hokm),
' both scoped by the five organisation codes in set_data. dg_show1 fills grid 1 from a stored
' procedure, filtered in memory, plus the rows already stored in p_Ev_kosorat_hokm_kosor; it sorts
' the combined rows and puts their total in t4. set_sabt_kosor and set_sabt_taahodat read the
' sabt/flag columns to lock or unlock a grid and switch its toolbar buttons, and FormClosing reads
' those button states to refuse closing while entries are pending. F4, F8 and F5 go to the grid-1
' or grid-2 routine according to which area holds focus. The caller must set the public fields
' first, since dg_show1 and the queries read them directly.
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.OleDb
Imports System.Type
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Partial Public Class F_Frm_Ev_Hokm_Kosor_Kosor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid 1 goes with BindingNavigator1, t3, t4 and ToolStripButton18 to 20; grid 2 mirrors it
    ''' with BindingNavigator2, t5, t6 and ToolStripButton2 to 4.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents BindingNavigator2 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' t1 holds the person code that every query filters on, with quotes doubled where it goes into
    ''' SQL text; t4.Tag and t6.Tag feed the closing check.
    ''' </summary>
    Friend WithEvents t1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' date_sodor is read by position: characters 1-4 become the year and characters 6-7 the month,
    ''' so a value shaped like YYYY/MM/DD is expected.
    ''' </summary>
    Public code_estakhdam As Integer
    Public sh_hokm As Double
    Public data_ejra As String
    Public date_sodor As String

    ''' <summary>
    ''' This dt is the one max_code_kosor and max_code_taahodat overwrite; the other routines
    ''' declare their own local dt, which hides it.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' s is appended to the grid-1 RowFilter and s1 to the SQL WHERE text, both directly after a
    ''' condition, so a non-empty value has to start with a connective such as "and"; empty adds
    ''' nothing.
    ''' </summary>
    Dim s As String

    Dim s1 As String

    ''' <summary>
    ''' Either button only asks to close; FormClosing can still cancel it.
    ''' </summary>
    Private Sub ToolStripButton17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click, ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form's KeyDown sees keys typed into child controls only when KeyPreview is on. The two
    ''' focus tests are separate Ifs, so each key can reach a grid-1 and a grid-2 routine if both
    ''' tests held.
    ''' </summary>
    Private Sub F_Frm_Ev_Hokm_Kosor_Kosor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F4 Then
            ' ContainsFocus also catches the editing control hosted inside the grid while a cell
            ' is being typed into.
            If (BindingNavigator1.Focused Or t3.Focused Or DataGridView1.Focused Or DataGridView1.ContainsFocus) Then
                sabt1()
            End If
            If (BindingNavigator2.Focused Or t5.Focused Or DataGridView2.Focused Or DataGridView2.ContainsFocus) Then
                sabt2()
            End If
        End If

        If e.KeyCode = Keys.F8 Then
            If BindingNavigator1.Focused Or t3.Focused Or DataGridView1.Focused Or DataGridView1.ContainsFocus Then
                edite1()
            End If
            If (BindingNavigator2.Focused Or t5.Focused Or DataGridView2.Focused Or DataGridView2.ContainsFocus) Then edite2()
        End If

        If e.KeyCode = Keys.F5 Then
            If BindingNavigator1.Focused Or t3.Focused Or DataGridView1.Focused Or DataGridView1.ContainsFocus Then
                delete1()
            End If
            If (BindingNavigator2.Focused Or t5.Focused Or DataGridView2.Focused Or DataGridView2.ContainsFocus) Then delete2()
        End If
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        ' Moving focus to the navigator takes it out of the grid, ending any cell edit in progress
        ' before sabt1 runs.
        Me.ActiveControl = BindingNavigator1
        sabt1()

    End Sub
    Private Sub Frm_Ev_Ahkam_Hogog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Each EndEdit commits a pending cell edit; any error is swallowed so the pending check
        ' below still runs.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Try
            DataGridView2.EndEdit()
        Catch ex As Exception

        End Try

        ' And binds tighter than Or, so this reads as (grid 1 pending) Or (grid 2 pending). A grid
        ' is pending when its unlocked button state from set_sabt_* is showing (19 or 3 disabled,
        ' 20 or 4 enabled) and its total textbox Tag is positive.
        If (Not ToolStripButton19.Enabled) And (ToolStripButton20.Enabled) And (Val(t4.Tag) > 0) Or (Not ToolStripButton3.Enabled) And (ToolStripButton4.Enabled) And (Val(t6.Tag) > 0) Then
            ' The message says the above information has not been saved; the close is then
            ' cancelled.
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        Else
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Numbers the next olaviat across every row with the same five set_data codes, whatever the
    ''' person or number. MAX over no matching rows still yields one NULL row, which Val reads as 0,
    ''' so the result is 1; a stored maximum of 7 gives 8.
    ''' </summary>
    Private Function max_code_kosor() As Integer
        dt = objDbfunctions.FunQry("SELECT max(olaviat) as [max] FROM p_Ev_kosorat_hokm_kosor   where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Return Val(dt.Rows(0)(0).ToString) + 1
        Else
            Return 1

        End If

    End Function
    ''' <summary>
    ''' Same numbering as max_code_kosor, for p_Ev_taahodat_hokm_kosor.
    ''' </summary>
    Private Function max_code_taahodat() As Integer
        dt = objDbfunctions.FunQry("SELECT max(olaviat) as [max] FROM p_Ev_taahodat_hokm_kosor   where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Return Val(dt.Rows(0)(0).ToString) + 1
        Else
            Return 1

        End If

    End Function
    Private Sub set_sabt_kosor()

        Dim dt As New DataTable
        ' Only rows with a non-zero mablag or a non-empty date_ejra count here, so empty
        ' placeholder rows never lock the grid.
        dt = objDbfunctions.FunQry("SELECT sabt,flag  from p_Ev_kosorat_hokm_kosor where shomare=N'" & sh_hokm & "' and code_p='" & Replace(Trim(t1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      and (mablag <>'0' or date_ejra<>'')", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Only the first returned row decides; either sabt or flag being true locks the whole
            ' grid and leaves button 19 as the only enabled one of the three.
            If dt.Rows(0)(0) = True Or dt.Rows(0)(1) = True Then
                DataGridView1.ReadOnly = True
                ToolStripButton18.Enabled = False
                ToolStripButton20.Enabled = False
                ToolStripButton19.Enabled = True
            Else
                ' Unlocked state: column 0 stays read-only, columns 1 and 2 are editable, and
                ' buttons 18 and 20 are enabled; this is the state FormClosing treats as possibly
                ' pending.
                DataGridView1.ReadOnly = False
                DataGridView1.Columns(0).ReadOnly = True
                DataGridView1.Columns(1).ReadOnly = False
                DataGridView1.Columns(2).ReadOnly = False

                ToolStripButton18.Enabled = True
                ToolStripButton20.Enabled = True
                ToolStripButton19.Enabled = False
            End If
        Else

            ' With no qualifying row the grid is unlocked exactly as in the branch above.
            DataGridView1.ReadOnly = False
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = False
            DataGridView1.Columns(2).ReadOnly = False

            ToolStripButton18.Enabled = True
            ToolStripButton20.Enabled = True
            ToolStripButton19.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Mirror of set_sabt_kosor for grid 2, the taahodat table, and buttons 2, 4 and 3.
    ''' </summary>
    Private Sub set_sabt_taahodat()

        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT sabt,flag  from p_Ev_taahodat_hokm_kosor where shomare=N'" & sh_hokm & "' and code_p='" & Replace(Trim(t1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      and (mablag <>'0' or date_ejra<>'')", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Or dt.Rows(0)(1) = True Then
                DataGridView2.ReadOnly = True
                ToolStripButton2.Enabled = False
                ToolStripButton4.Enabled = False
                ToolStripButton3.Enabled = True

            Else
                DataGridView2.ReadOnly = False
                DataGridView2.Columns(0).ReadOnly = True
                DataGridView2.Columns(1).ReadOnly = False
                DataGridView2.Columns(2).ReadOnly = False
                ToolStripButton2.Enabled = True
                ToolStripButton4.Enabled = True
                ToolStripButton3.Enabled = False
            End If
        Else

            DataGridView2.ReadOnly = False
            DataGridView2.Columns(0).ReadOnly = True
            DataGridView2.Columns(1).ReadOnly = False
            DataGridView2.Columns(2).ReadOnly = False
            ToolStripButton2.Enabled = True
            ToolStripButton4.Enabled = True
            ToolStripButton3.Enabled = False

        End If
    End Sub


    Private Sub dg_show1()
        Try
            ' Clearing can throw when the grid is data-bound; that error is ignored.
            DataGridView1.Rows.Clear()

        Catch ex As Exception

        End Try

        Dim dt As New DataTable
        ' Year and month come from date_sodor by position, and sh_hokm is passed through Val.
        dt = objDbfunctions.Exec_SP(4, "kosorat_motabar_Hokm_Kosor", "@sal_rooz", Val(Mid(date_sodor, 1, 4)), "@mah_rooz", Val(Mid(date_sodor, 6, 2)), "@sh_hokm", Val(sh_hokm), "@code_personel", Trim(t1.Text))

        Dim dv As DataView = dt.DefaultView

        ' The filter keeps only rows for this code_estakhdam, the fixed noe_kosorat value and the
        ' five set_data codes, plus any extra text in s.
        dv.RowFilter = " code_estekhdam='" & code_estakhdam & "' and noe_kosorat='حکمی'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     " & s
        If dt.DefaultView.Count > 0 Then
            For i As Integer = 0 To dt.DefaultView.Count - 1
                ' Grid column order is name, amount, date, olaviat, then two codes. These rows
                ' start with amount 0, the data_ejra date and olaviat -1, unlike stored rows,
                ' whose olaviat is numbered from 1.
                DataGridView1.Rows.Add(Trim(dt.DefaultView.Item(i)(11).ToString), 0, data_ejra, -1, Val(dt.DefaultView.Item(i)(12).ToString), Val(dt.DefaultView.Item(i)(0).ToString))
            Next
        End If


        ' Stored rows are appended after the procedure rows, in olaviat order, further narrowed by
        ' s1.
        dt = objDbfunctions.FunQry("select name_kosorat,mablag,date_ejra,olaviat,code_estekhdam,code_makhfi from p_Ev_kosorat_hokm_kosor where shomare='" & sh_hokm & "' and code_p='" & Replace(Trim(t1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       " & s1 & " order by olaviat", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' This DefaultView has no filter, so its count equals Rows.Count.
            For i As Integer = 0 To dt.DefaultView.Count - 1
                DataGridView1.Rows.Add(Trim(dt.Rows(i)(0).ToString), Val(dt.Rows(i)(1).ToString), Trim(dt.Rows(i)(2).ToString), Val(dt.Rows(i)(3).ToString), Val(dt.Rows(i)(4).ToString), Val(dt.Rows(i)(5).ToString))
            Next
        End If

        ' Sorting by column 0 interleaves procedure rows and stored rows alphabetically by name,
        ' so the olaviat order from the query is not kept.
        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        Try
            ' t4 gets the total of stored mablag for this person and number; if the query fails,
            ' t4 keeps its previous text.
            t4.Text = objDbfunctions.FunQry("select isnull(sum(mablag),0) from p_Ev_kosorat_hokm_kosor  where  shomare='" & sh_hokm & "'" & s1 & " and code_p='" & Replace(Trim(t1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      ", ClsFunction.DataType.Int64)
        Catch ex As Exception

        End Try

        Try
            ' Places the cursor on the amount column; with an empty grid CurrentRow is Nothing and
            ' the resulting error is ignored.
            DataGridView1.CurrentCell = DataGridView1.CurrentRow.Cells(1)
        Catch ex As Exception

        End Try

    End Sub

End Class
