' Lists the check-book rows of the show_moror_dasta_chek view for the account held in code_g,
' code_k, code_m, code_t and code_t2, together with id_salmali and the global code_a, code_sh,
' code_b, code_da and code_dy. Grid edits of amount, date and the two text columns are written
' straight back to moror_dasta_chek. Load adds the d-suffixed columns and redefines the view;
' Shown then runs reset, which redefines the view again, clears rows no longer backed by a sanad2
' check, and either empties the inputs or reloads through data_show. data_show builds shart_filter
' from the tt1 to tt5 boxes and ch1, and the later update statements reuse that same filter, while
' two buttons set vazeatd to "2" or back to "0" and rows at "2" are painted pink. Option Compare
' Text makes the string comparisons in this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class Form_Morore_Daste_Chek

    ''' <summary>
    ''' Account code parts read by data_show, the print filter and the F1 chooser; reset treats
    ''' code_g = 0 as no account chosen and a positive code_g as an account to load.
    ''' </summary>
    Public code_g As Integer
    Public code_k As Integer
    Public code_m As Integer
    Public code_t As Integer
    Public code_t2 As Integer

    ''' <summary>
    ''' While True, the TextChanged handlers of tt1 to tt5 and the CheckedChanged handler of ch1
    ''' return before data_show; Shown raises it around reset so that clearing tt1 and unticking ch1
    ''' there do not each start a query.
    ''' </summary>
    Public loadaval As Boolean
    ''' <summary>
    ''' Filter fragment from the last data_show, each part starting with " and"; the cancel, restore
    ''' and cell-save updates append it to their WHERE clauses, so a row must still match the
    ''' current filter boxes to be updated.
    ''' </summary>
    Private shart_filter As String
    ''' <summary>
    ''' Row and column of a date cell rejected in CellEndEdit, or -1 when there is none; the next
    ''' KeyUp moves the current cell back there and resets both to -1.
    ''' </summary>
    Private radif_khata As Integer = -1
    Private sotoon_khata As Integer = -1
    ''' <summary>
    ''' Hand-off from KeyDown or CellEndEdit to KeyUp: 0 when the edit or Enter happened on the last
    ''' row, 1 otherwise, and -5 once KeyUp has used it, so a later KeyUp with no new edit moves
    ''' nothing.
    ''' </summary>
    Private i As Integer = 0

    Private Sub SetChek()
    End Sub
    ''' <summary>
    ''' Brings the view and the table in line with sanad2 before anything is shown, then decides
    ''' whether the form starts empty or loads the grid for an account already set in code_g.
    ''' </summary>
    Private Sub reset()
        ' This definition also joins zirgroh_vabaste.code_m1, code_m2 and code_m3 against
        ' sanad2.code_m1d, code_m2d and code_m3d, which the one in Load does not; because Shown
        ' follows Load, this one is in force while the form is open. The right outer joins keep
        ' every moror_dasta_chek row, and code_s, vagh, code_v and name_v come back NULL where no
        ' sanad2 row with mab_bas > 0 and chek = 1 matches.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[show_moror_dasta_chek] AS SELECT        moror_dasta_chek.salmali, moror_dasta_chek.code_hb, moror_dasta_chek.name_hb, moror_dasta_chek.code_gb, moror_dasta_chek.code_kb, moror_dasta_chek.code_mb, " & _
              "      moror_dasta_chek.code_tb, moror_dasta_chek.code_d, moror_dasta_chek.name_d, moror_dasta_chek.mablag, moror_dasta_chek.date_ch, moror_dasta_chek.vazeat, moror_dasta_chek.code_dar,  " & _
              "      moror_dasta_chek.name_dar, moror_dasta_chek.code_g_dar, moror_dasta_chek.code_k_dar, moror_dasta_chek.code_m_dar, moror_dasta_chek.code_t_dar, moror_dasta_chek.sh_chek, " & _
              "      moror_dasta_chek.r, sanad2.code_s, moror_dasta_chek.code_a, moror_dasta_chek.code_sh, moror_dasta_chek.code_b, moror_dasta_chek.code_da, moror_dasta_chek.code_dy,  " & _
              "      moror_dasta_chek.code_t2b, RTRIM(CAST(zirgroh_vabaste.code_groh AS nvarchar(10))) + RTRIM(CAST(zirgroh_vabaste.code_m AS nvarchar(10))) AS code_v, zirgroh_vabaste.name_m AS name_v, " & _
              "     sanad2.vagh, moror_dasta_chek.mablagd, moror_dasta_chek.date_chd, moror_dasta_chek.babatd, moror_dasta_chek.daryaftkonandehh, moror_dasta_chek.vazeatd FROM            zirgroh_vabaste RIGHT OUTER JOIN  " & _
              "      sanad2 ON zirgroh_vabaste.code_m3 = sanad2.code_m3d AND zirgroh_vabaste.code_m2 = sanad2.code_m2d AND zirgroh_vabaste.code_m1 = sanad2.code_m1d AND " & _
              "     zirgroh_vabaste.code_m = sanad2.code_zirgoroh_d AND zirgroh_vabaste.code_groh = sanad2.code_goroh_d AND zirgroh_vabaste.code_dy = sanad2.code_dy AND  " & _
              "     zirgroh_vabaste.code_da = sanad2.code_da AND zirgroh_vabaste.code_b = sanad2.code_b AND zirgroh_vabaste.code_sh = sanad2.code_sh AND " & _
              "   zirgroh_vabaste.code_a = sanad2.code_a AND zirgroh_vabaste.salmali = sanad2.salmali RIGHT OUTER JOIN  " & _
              "   moror_dasta_chek ON sanad2.code_t2 = moror_dasta_chek.code_t2b AND sanad2.code_dy = moror_dasta_chek.code_dy AND sanad2.code_da = moror_dasta_chek.code_da AND " & _
              "     sanad2.code_b = moror_dasta_chek.code_b AND sanad2.code_sh = moror_dasta_chek.code_sh AND sanad2.code_a = moror_dasta_chek.code_a AND  " & _
              "   sanad2.salmali = moror_dasta_chek.salmali AND sanad2.code_g = moror_dasta_chek.code_gb AND sanad2.code_k = moror_dasta_chek.code_kb AND  " & _
              "      sanad2.code_m = moror_dasta_chek.code_mb AND sanad2.code_t = moror_dasta_chek.code_tb AND sanad2.shomare = moror_dasta_chek.sh_chek AND sanad2.mab_bas > 0 AND  " & _
              "   sanad2.chek = 1", ClsFunction.DataType.DataTable)
        ' Clears the original check fields (mablag, date_ch, vazeat, code_dar, the _dar codes and
        ' the goroh codes) of each row whose vazeat is not '2' and which has no sanad2 row with
        ' chek='1' matching on every key part, on shomare = sh_chek and on mab_bas = mablag. A row
        ' whose sanad2 amount no longer equals mablag is therefore reset to '0'. The d-suffixed
        ' columns edited on this form are not touched.
        objDbfunctions.FunQry(" update  moror_dasta_chek set mablag='0',date_ch='',vazeat='0',code_dar='',name_dar='',code_g_dar='0' ,code_k_dar='0' ,code_m_dar='0',code_t_dar='0' , code_t2_dar='0',code_goroh_d='0',code_zirgoroh_d='0' where vazeat<>'2'   and not EXISTS (select '1' from sanad2 where   code_a=moror_dasta_chek.code_a  and code_sh=moror_dasta_chek.code_sh and code_b=moror_dasta_chek.code_b and code_da=moror_dasta_chek.code_da and code_dy=moror_dasta_chek.code_dy  and moror_dasta_chek.code_gb=code_g  and moror_dasta_chek.code_kb=code_k and moror_dasta_chek.code_mb=code_m  and moror_dasta_chek.code_tb=code_t and moror_dasta_chek.code_t2b=code_t2  and moror_dasta_chek.sh_chek =shomare and moror_dasta_chek.mablag=mab_bas  and chek='1'  )  ", ClsFunction.DataType.DataTable)
        ' Starts empty when Form_sanad_ha1a is not visible or no account is set; with TextBox2 and
        ' TextBox4 cleared, a later data_show takes its branch that is not limited to one account.
        If Not Form_sanad_ha1a.Visible Or code_g = 0 Then
            TextBox1.Clear()
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
            tt1.Clear()
            TextBox1.Focus()
            DataGridView1.DataSource = Nothing
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
            ch1.Checked = False
        ElseIf code_g > 0 Then
            tt1.Clear()
            TextBox1.Focus()

            ' Column 1 is bound to name_d and is hidden while TextBox3 holds a value, the same
            ' rule TextBox3_TextChanged applies.
            If TextBox3.Text.Trim = "" Then
                DataGridView1.Columns(1).Visible = True
            Else
                DataGridView1.Columns(1).Visible = False
            End If
            ch1.Checked = False
            data_show()

        End If
    End Sub


    ''' <summary>
    ''' Adds the mablagd, date_chd, babatd, daryaftkonandehh and vazeatd columns the grid binds to;
    ''' the NOT NULL DEFAULT clauses make SQL Server fill existing rows with 0, empty text or '0'
    ''' instead of NULL. The statements run on every load.
    ''' </summary>
    Private Sub Form_Morore_Daste_Chek_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        objDbfunctions.FunQry(" ALTER TABLE moror_dasta_chek  ADD   mablagd        [numeric](18, 0)  NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE moror_dasta_chek  ADD   date_chd       [nvarchar](10)   NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE moror_dasta_chek  ADD   date_chd       [nvarchar](10)   NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE moror_dasta_chek  ADD   babatd       [nvarchar](300)   NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE moror_dasta_chek  ADD   daryaftkonandehh       [nvarchar](300)   NOT NULL DEFAULT('') ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE moror_dasta_chek  ADD   vazeatd       [nvarchar](1)   NOT NULL DEFAULT('0') ", ClsFunction.DataType.DataTable)

        ' Defines the view that data_show and the print report read; reset replaces it on Shown
        ' with the extra join on the code_m1 to code_m3 columns.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[show_moror_dasta_chek] AS SELECT        moror_dasta_chek.salmali, moror_dasta_chek.code_hb, moror_dasta_chek.name_hb, moror_dasta_chek.code_gb, moror_dasta_chek.code_kb, moror_dasta_chek.code_mb, " &
            "     moror_dasta_chek.code_tb, moror_dasta_chek.code_d, moror_dasta_chek.name_d, moror_dasta_chek.mablag, moror_dasta_chek.date_ch, moror_dasta_chek.vazeat, moror_dasta_chek.code_dar, " &
            "   moror_dasta_chek.name_dar, moror_dasta_chek.code_g_dar, moror_dasta_chek.code_k_dar, moror_dasta_chek.code_m_dar, moror_dasta_chek.code_t_dar, moror_dasta_chek.sh_chek, " &
            "     moror_dasta_chek.r, sanad2.code_s, moror_dasta_chek.code_a, moror_dasta_chek.code_sh, moror_dasta_chek.code_b, moror_dasta_chek.code_da, moror_dasta_chek.code_dy, " &
            "     moror_dasta_chek.code_t2b, RTRIM(CAST(zirgroh_vabaste.code_groh AS nvarchar(10))) + RTRIM(CAST(zirgroh_vabaste.code_m AS nvarchar(10))) AS code_v, zirgroh_vabaste.name_m AS name_v, " &
            "   sanad2.vagh, moror_dasta_chek.mablagd, moror_dasta_chek.date_chd, moror_dasta_chek.babatd, moror_dasta_chek.daryaftkonandehh, moror_dasta_chek.vazeatd FROM            zirgroh_vabaste RIGHT OUTER JOIN " &
            "    sanad2 ON zirgroh_vabaste.code_m = sanad2.code_zirgoroh_d AND zirgroh_vabaste.code_groh = sanad2.code_goroh_d AND zirgroh_vabaste.code_dy = sanad2.code_dy AND " &
            "     zirgroh_vabaste.code_da = sanad2.code_da AND zirgroh_vabaste.code_b = sanad2.code_b AND zirgroh_vabaste.code_sh = sanad2.code_sh AND " &
            "  zirgroh_vabaste.code_a = sanad2.code_a AND zirgroh_vabaste.salmali = sanad2.salmali RIGHT OUTER JOIN " &
            "   moror_dasta_chek ON sanad2.code_t2 = moror_dasta_chek.code_t2b AND sanad2.code_dy = moror_dasta_chek.code_dy AND sanad2.code_da = moror_dasta_chek.code_da AND " &
            "      sanad2.code_b = moror_dasta_chek.code_b AND sanad2.code_sh = moror_dasta_chek.code_sh AND sanad2.code_a = moror_dasta_chek.code_a AND " &
            "      sanad2.salmali = moror_dasta_chek.salmali AND sanad2.code_g = moror_dasta_chek.code_gb AND sanad2.code_k = moror_dasta_chek.code_kb AND " &
            "   sanad2.code_m = moror_dasta_chek.code_mb AND sanad2.code_t = moror_dasta_chek.code_tb AND sanad2.shomare = moror_dasta_chek.sh_chek AND sanad2.mab_bas > 0 AND " &
            "     sanad2.chek = 1", ClsFunction.DataType.DataTable)
    End Sub

    ''' <summary>
    ''' Load has already run, so the added columns and the view exist before reset and data_show
    ''' query them; loadaval keeps the filter handlers quiet while reset clears tt1 and ch1.
    ''' </summary>
    Private Sub Form_Morore_Daste_Chek_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        loadaval = True
        reset()
        loadaval = False
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves to TextBox3 and F1 opens Form_entakhab_hasab_asli modally; TextBox1_KeyDown_1
    ''' also handles this event, for Backspace.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves into the grid's first cell, and the empty Catch absorbs the error Rows(0) raises
    ''' when the grid has no rows; Up returns to TextBox1.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            If e.KeyCode = Keys.Enter Then
                Try
                    Me.ActiveControl = DataGridView1
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                Catch ex As Exception
                End Try
            End If
        End If
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        ' The entakhab_dasta_chek chooser opens only when TextBox2 is non-empty, and receives the
        ' five account code parts before it is shown.
        If e.KeyCode = Keys.F1 Then
            If Not Trim(TextBox2.Text) = "" Then
                entakhab_dasta_chek.code_g = code_g
                entakhab_dasta_chek.code_k = code_k
                entakhab_dasta_chek.code_m = code_m
                entakhab_dasta_chek.code_t = code_t
                entakhab_dasta_chek.code_t2 = code_t2
                entakhab_dasta_chek.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' tt1 to tt5 form a chain: Left steps from tt1 toward tt5 and Right steps back, Up always
    ''' returns to TextBox3, and Enter puts focus on the grid's first cell, with the empty Catch
    ''' covering an empty grid.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception

            End Try
        End If

        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Left Then
            tt2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same Enter and Up handling as tt1; Right goes back to tt1 and Left on to tt3.
    ''' </summary>
    Private Sub tt2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Right Then
            tt1.Focus()
        End If
        If e.KeyCode = Keys.Left Then
            tt3.Focus()
        End If
    End Sub
    Private Sub tt3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If

        If e.KeyCode = Keys.Right Then
            tt2.Focus()
        End If
        If e.KeyCode = Keys.Left Then
            tt4.Focus()
        End If
    End Sub

    Private Sub tt4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If

        If e.KeyCode = Keys.Right Then
            tt3.Focus()
        End If
        If e.KeyCode = Keys.Left Then
            tt5.Focus()
        End If
    End Sub


    ''' <summary>
    ''' tt5 ends the chain, so it has only the Right step back to tt4.
    ''' </summary>
    Private Sub tt5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt5.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Right Then

            tt4.Focus()
        End If

    End Sub


    ''' <summary>
    ''' A new account text invalidates everything after it: clearing TextBox3 shows column 1 again,
    ''' clearing TextBox4 empties the grid through its own TextChanged, and clearing a non-empty tt1
    ''' raises tt1's TextChanged, which reloads unless loadaval is set. Column 0, bound to name_hb,
    ''' is shown only while no account is typed.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox3.Clear()
        TextBox4.Clear()
        tt1.Clear()
        DataGridView1.DataSource = Nothing
        If TextBox1.Text.Trim = "" Then
            DataGridView1.Columns(0).Visible = True
        Else
            DataGridView1.Columns(0).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Raised when a typed value cannot be stored in the bound column; the message asks for numeric
    ''' input and CancelEdit puts back the cell's previous value so the bad value is not committed.
    ''' Each step has its own Try, so a failure in the message still lets the cancel run.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Catch ex As Exception

        End Try
        Try
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' KeyPress filter for the amount column, index 3: Enter (13), Backspace (8) and digits pass,
    ''' and any other character is marked Handled and never reaches the cell, so typing "a" in the
    ''' amount does nothing.
    ''' </summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If DataGridView1.CurrentCell.ColumnIndex = 3 Then
            If Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar) Then
            Else
                e.Handled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' The grid reuses its editing control across cells, so the handler is removed before it is
    ''' added to keep a single copy attached, and removed for every other column so the digit filter
    ''' does not reach date or text cells. RemoveHandler on a delegate that is not attached does
    ''' nothing.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If DataGridView1.CurrentCell.ColumnIndex = 3 Then
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell
        Else
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the grid: assembles shart_filter from the filter boxes, picks one of three WHERE
    ''' clauses by which account boxes are filled, fills a DataSet, binds a DataView sorted by
    ''' sh_chek and paints cancelled rows. Every exception is swallowed, and because DataSource is
    ''' set to Nothing first, a failed query leaves the grid empty.
    ''' </summary>
    Public Sub data_show()
        Try
            DataGridView1.DataSource = Nothing
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = ClsFunction.setcon()

            ' Reset on each call so filter text the user removed drops out of this query and of
            ' the later update statements.
            shart_filter = ""
            If Not Trim(tt1.Text) = "" Then

                ' Single quotes are doubled so a quote typed in a box stays inside the SQL
                ' literal; tt3 to tt5 are treated the same way.
                shart_filter = " and sh_chek like '%" & Replace(Trim(tt1.Text), "'", "''") & "%'"
            End If
            If Not Trim(tt2.Text) = "" Then

                ' Commas are stripped and Val keeps the leading number, so "1,250,000" gives the
                ' clause mablagd like '%1250000%', and "12a" would give 12.
                shart_filter = shart_filter & " and mablagd like '%" & Val(Replace(tt2.Text, ",", "", 1, -1, CompareMethod.Text)) & "%'"

            End If

            If Not Trim(tt3.Text) = "" Then
                shart_filter = shart_filter & " and  date_chd like '%" & Replace(Trim(tt3.Text), "'", "''") & "%'"
            End If
            If Not Trim(tt4.Text) = "" Then
                ' The babatd and daryaftkonandehh clauses use N'' literals and pass through
                ' ClsFunction.toPersianSQL before they are appended.
                shart_filter = shart_filter & " and " & ClsFunction.toPersianSQL(" babatd like N'%" & Replace(Trim(tt4.Text), "'", "''") & "%' ")
            End If
            If Not Trim(tt5.Text) = "" Then

                shart_filter = shart_filter & " and  " & ClsFunction.toPersianSQL(" daryaftkonandehh like N'%" & Replace(Trim(tt5.Text), "'", "''") & "%' ")

            End If

            If ch1.Checked Then
                ' With ch1 ticked, only rows whose date_chd text compares greater than the global
                ' date_roze are kept; the comparison is between strings, not dates.
                shart_filter = shart_filter & " and date_chd >'" & date_roze & "' "
            End If




            ' Three query shapes: with TextBox4 filled, the account's rows for the single code_d
            ' Val(TextBox3.Text); with only TextBox2 filled, every code_d under the account;
            ' otherwise every row for id_salmali. All three end with the same filter on the global
            ' code_a to code_dy.
            If Not TextBox4.Text.Trim = "" Then
                da.SelectCommand.CommandText = "SELECT *FROM show_moror_dasta_chek where salmali='" & id_salmali.ToString & "' and code_gb=" & code_g & "and code_kb=" & code_k & " and code_mb=" & code_m & " and code_tb=" & code_t & " and code_t2b=" & code_t2 & " and code_d=" & Val(TextBox3.Text) & shart_filter & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by sh_chek "
            ElseIf Not TextBox2.Text.Trim = "" Then
                da.SelectCommand.CommandText = "SELECT *FROM show_moror_dasta_chek where salmali='" & id_salmali.ToString & "' and code_gb=" & code_g & "and code_kb=" & code_k & " and code_mb=" & code_m & " and code_tb=" & code_t & " and code_t2b=" & code_t2 & shart_filter & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by code_d ,sh_chek "

            Else
                da.SelectCommand.CommandText = "SELECT *FROM show_moror_dasta_chek where salmali='" & id_salmali.ToString & "' " & shart_filter & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by code_gb,code_kb,code_mb,code_tb,code_t2b,code_d, sh_chek  "
            End If


            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "anbar")
            ' With AutoGenerateColumns off, the designer's columns are kept and bound by the
            ' DataPropertyName values set below; the ORDER BY only shapes the fill, because the
            ' DataView's sort on sh_chek decides the displayed order.
            DataGridView1.AutoGenerateColumns = False
            Dim dv As New DataView(ds.Tables("anbar"))
            dv.Sort = "sh_chek"
            DataGridView1.DataSource = dv
            DataGridView1.ReadOnly = False
            ' Only the name and check-number columns are locked; the other bound columns stay
            ' editable, and CellEndEdit writes columns 3 to 6 back.
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            ' Other handlers read cells by index, so this mapping must stay in step with them: 2
            ' is sh_chek, 3 to 6 the editable amount, date and text fields, 7 vazeatd, and 8 to 13
            ' the key codes used in every WHERE clause.
            DataGridView1.Columns(0).DataPropertyName = "name_hb"
            DataGridView1.Columns(1).DataPropertyName = "name_d"
            DataGridView1.Columns(2).DataPropertyName = "sh_chek"
            DataGridView1.Columns(3).DataPropertyName = "mablagd"
            DataGridView1.Columns(4).DataPropertyName = "date_chd"
            DataGridView1.Columns(5).DataPropertyName = "babatd"
            DataGridView1.Columns(6).DataPropertyName = "daryaftkonandehh"
            DataGridView1.Columns(7).DataPropertyName = "vazeatd"
            DataGridView1.Columns(8).DataPropertyName = "code_gb"
            DataGridView1.Columns(9).DataPropertyName = "code_kb"
            DataGridView1.Columns(10).DataPropertyName = "code_mb"
            DataGridView1.Columns(11).DataPropertyName = "code_tb"
            DataGridView1.Columns(12).DataPropertyName = "code_t2b"
            DataGridView1.Columns(13).DataPropertyName = "code_d"
            ds = Nothing

            Try
                ' Leaves no current cell after a reload, so the buttons that test
                ' CurrentCell.Selected need the user to pick a row first.
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            ' Rows whose vazeatd is "2", as set by ButtonX2, get a pink background; a row's own
            ' DefaultCellStyle takes precedence over the alternating style set below, and
            ' DataGridView1_Sorted repeats this loop.
            If DataGridView1.Rows.Count > 0 Then
                For i As Integer = 0 To DataGridView1.Rows.Count - 1

                    If Trim(DataGridView1.Rows(i).Cells(7).Value.ToString) = "2" Then
                        DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.Pink

                    ElseIf Trim(DataGridView1.Rows(i).Cells(7).Value.ToString) = "1" Then
                    End If
                Next
            End If




            Dim vwAnbarStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
            vwAnbarStyle.BackColor = Color.WhiteSmoke
            DataGridView1.AlternatingRowsDefaultCellStyle = vwAnbarStyle
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Not guarded by loadaval: a value in TextBox4 always loads the grid, and clearing it always
    ''' empties the grid.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If Not Trim(TextBox4.Text) = "" Then
            data_show()
        Else
            DataGridView1.DataSource = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Same visibility rule for column 1 as in reset.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox3.Text.Trim = "" Then
            DataGridView1.Columns(1).Visible = True
        Else
            DataGridView1.Columns(1).Visible = False
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt1.TextChanged
        If loadaval Then Exit Sub
        data_show()
    End Sub

    ''' <summary>
    ''' Marks the selected check as cancelled (vazeatd = "2") after confirmation. The current status
    ''' is read from the table rather than the grid, and any value above 0 blocks the change; the
    ''' row is found by the codes in cells 8 to 13, sh_chek in cell 2, the current shart_filter and
    ''' the global codes.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Try
            If DataGridView1.Rows.Count > 0 Then

                If DataGridView1.CurrentCell.Selected Then
                    Dim dt As New DataTable

                    dt = objDbfunctions.FunQry("  SELECT vazeatd   FROM moror_dasta_chek where  salmali='" & id_salmali.ToString & "' and code_gb=" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "and code_kb=" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_mb=" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_tb=" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2b=" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString) & " and code_d=" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString) & shart_filter & " and sh_chek=" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    ' When the lookup finds no row, Rows(0) throws and the Catch below shows the
                    ' exception text; an empty vazeatd gives Val = 0 and is allowed through.
                    If Val(dt.Rows(0).Item(0).ToString()) > 0 Then
                        Pmsgbox.ShowMessage(1, "چک مورد نظر قابل ابطال نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید چک مورد نظر ابطال شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Dim cmd As New SqlCommand
                        cmd.Connection = ClsFunction.setcon()
                        cmd.CommandText = " update moror_dasta_chek set vazeatd=@vazeatd   where  salmali='" & id_salmali.ToString & "' and code_gb=" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "and code_kb=" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_mb=" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_tb=" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2b=" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString) & " and code_d=" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString) & shart_filter & " and sh_chek=" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                        cmd.CommandType = CommandType.Text
                        ' Only the new status is a parameter; the rest of the WHERE clause is
                        ' built from cell text, so the code cells and sh_chek must hold numbers
                        ' for the statement to parse.
                        cmd.Parameters.AddWithValue("@vazeatd", "2")
                        cmd.ExecuteNonQuery()
                        ' The reload refreshes the status column and repaints the pink marking.
                        data_show()
                    End If

                Else
                    Pmsgbox.ShowMessage(1, "لطفا چک مورد نظر را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Reverses a cancellation: only rows whose grid status in cell 7 is 2 qualify, and after
    ''' confirmation vazeatd is set to "0" with the same WHERE clause ButtonX2 uses.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Try
            If DataGridView1.Rows.Count > 0 Then
                If DataGridView1.CurrentCell.Selected Then

                    If Not Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 2 Then
                        Pmsgbox.ShowMessage(1, "چک مورد نظر  ابطال نشده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید چک مورد نظر برگشت ابطال شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Dim cmd As New SqlCommand
                        cmd.Connection = ClsFunction.setcon()
                        cmd.CommandText = " update moror_dasta_chek set vazeatd=@vazeatd   where  salmali='" & id_salmali.ToString & "' and code_gb=" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "and code_kb=" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_mb=" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_tb=" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2b=" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString) & " and code_d=" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString) & shart_filter & " and sh_chek=" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                        cmd.CommandType = CommandType.Text
                        If Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "" Then
                            cmd.Parameters.AddWithValue("@vazeatd", "0")
                        Else
                            cmd.Parameters.AddWithValue("@vazeatd", "0")
                        End If

                        cmd.ExecuteNonQuery()
                        data_show()
                    End If

                Else
                    Pmsgbox.ShowMessage(1, "لطفا چک مورد نظر را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the blue selection colour that CellEndEdit and the grid's Enter KeyDown switch to
    ''' white.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' tt1 accepts only digits and Backspace (8); every other key character is overwritten before
    ''' it reaches the box.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tt1.KeyPress

        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 8 Then e.KeyChar = ""

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        data_show()
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) > 0 Then
                Form_sanad_ha1a.ShowDialog()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens a help page under set_data.buffer with the shell's default handler; any error in
    ''' starting it is swallowed.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            System.Diagnostics.Process.Start(set_data.buffer + "\helpSh\Help_Shahrdari_files\Page2708.htm")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' EndEdit first commits a pending cell edit, which runs CellEndEdit and its update, so the
    ''' report reads saved values. The adapter fills DataSetBodje with every view row for id_salmali
    ''' and the global codes, and RecordSelectionFormula then narrows what each report shows.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        Try
            ' The adapter below uses the shared Fensaro.set_data.con, so it is opened here when
            ' closed.
            If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
        Catch ex As Exception

        End Try

        Dim ds As New DataSetBodje
        Dim da As New SqlClient.SqlDataAdapter(" select  * from  show_moror_dasta_chek  where     salmali='" & id_salmali & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", Fensaro.set_data.con)

        Try
            da.Fill(ds.Tables("show_moror_dasta_chek"))
        Catch ex As Exception

        End Try

        ' With a code in TextBox3 the MororDastaChekd report is narrowed to that one code_d of the
        ' account; otherwise MororDastaChek1d shows the whole account, or every row when TextBox1
        ' is empty.
        If Not TextBox3.Text.Trim = "" Then

            Dim rpt As New MororDastaChekd
            rpt.SetDataSource(ds)
            ' chap_samat is True only for the duration of the seting(rpt) call.
            chap_samat = True
            seting(rpt)

            chap_samat = False
            rpt.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            ' moshakhasat carries name_a, name_sh, name_b and name_da on separate lines only when
            ' NoeMali is 3, and is empty otherwise.
            If NoeMali = 3 Then
                rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                rpt.SetParameterValue("moshakhasat", "")
            End If
            rpt.SetParameterValue("name_sh", set_data.name_shercat)
            ' In the report formula the text codes are quoted, while salmali and the numeric
            ' account codes are not.
            rpt.RecordSelectionFormula = "{show_moror_dasta_chek.code_a}='" & code_a & "' and {show_moror_dasta_chek.code_sh}='" & code_sh & "' and {show_moror_dasta_chek.code_b}='" & code_b & "' and {show_moror_dasta_chek.code_da}='" & code_da & "' and {show_moror_dasta_chek.code_dy}='" & code_dy & "' and  {show_moror_dasta_chek.salmali}=" & id_salmali & " and {show_moror_dasta_chek.code_gb}=" & code_g & "and  {show_moror_dasta_chek.code_kb}=" & code_k & " and  {show_moror_dasta_chek.code_mb}=" & code_m & " and  {show_moror_dasta_chek.code_tb}=" & code_t & " and  {show_moror_dasta_chek.code_t2b}=" & code_t2 & " and  {show_moror_dasta_chek.code_d}=" & Val(TextBox3.Text)

            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt


            Form_gozaresh.ShowDialog()
        Else
            Dim rpt As New MororDastaChek1d
            rpt.SetDataSource(ds)
            chap_samat = True
            seting(rpt)
            chap_samat = False
            rpt.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            If NoeMali = 3 Then
                rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                rpt.SetParameterValue("moshakhasat", "")
            End If
            rpt.SetParameterValue("name_sh", set_data.name_shercat)
            If TextBox1.Text = "" Then
                rpt.RecordSelectionFormula = "{show_moror_dasta_chek.code_a}='" & code_a & "' and {show_moror_dasta_chek.code_sh}='" & code_sh & "' and {show_moror_dasta_chek.code_b}='" & code_b & "' and {show_moror_dasta_chek.code_da}='" & code_da & "' and {show_moror_dasta_chek.code_dy}='" & code_dy & "' and  {show_moror_dasta_chek.salmali}=" & id_salmali & "  "
            Else
                rpt.RecordSelectionFormula = "{show_moror_dasta_chek.code_a}='" & code_a & "' and {show_moror_dasta_chek.code_sh}='" & code_sh & "' and {show_moror_dasta_chek.code_b}='" & code_b & "' and {show_moror_dasta_chek.code_da}='" & code_da & "' and {show_moror_dasta_chek.code_dy}='" & code_dy & "' and  {show_moror_dasta_chek.salmali}=" & id_salmali & " and {show_moror_dasta_chek.code_gb}=" & code_g & "and  {show_moror_dasta_chek.code_kb}=" & code_k & " and  {show_moror_dasta_chek.code_mb}=" & code_m & " and  {show_moror_dasta_chek.code_tb}=" & code_t & " and  {show_moror_dasta_chek.code_t2b}=" & code_t2 & " "
            End If

            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt

            Form_gozaresh.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Backspace in TextBox1 clears it and the three boxes after it at once, and their TextChanged
    ''' handlers reset the column visibility and empty the grid.
    ''' </summary>
    Private Sub TextBox1_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Back Then

            TextBox1.Clear()
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Backspace clears TextBox3 and TextBox4, and clearing TextBox4 empties the grid.
    ''' </summary>
    Private Sub TextBox3_KeyDown_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Back Then

            TextBox3.Clear()
            TextBox4.Clear()

        End If
    End Sub

    Private Sub ch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch1.CheckedChanged
        If loadaval Then Exit Sub
        data_show()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Reformats the date filter while the user types: slashes are stripped, Val keeps the digits,
    ''' and Format fills ####/##/## from the right. Typing "1402011" shows "140/20/11", and one more
    ''' "5" turns "140/20/115" into "1402/01/15". With every digit removed Format yields "//", which
    ''' is replaced by an empty string.
    ''' </summary>
    Private Sub tt3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt3.TextChanged
        If Not tt3.Text.Trim = "" Then

            If Not tt3.Text.Trim = "//" Then


                ' Assigning Text raises this handler again, but that pass formats to the identical
                ' string, and assigning an identical string raises no further event.
                tt3.Text = Format(Val(Replace(tt3.Text, "/", "", 1, -1, CompareMethod.Text)), "####/##/##")
                ' Assigning Text resets the caret, so it is moved back to the end for the next
                ' keystroke.
                tt3.SelectionStart = Len(tt3.Text)
            Else
                tt3.Text = ""
            End If
        End If
        If loadaval Then Exit Sub
        data_show()
    End Sub

    Private Sub tt2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt2.TextChanged
        If loadaval Then Exit Sub
        data_show()
    End Sub

    ''' <summary>
    ''' Saves an edited row: records for KeyUp whether the edit was on the last row, reformats a
    ''' date typed in column 4, rejects a date that IsDate refuses after tabdil, and otherwise
    ''' writes columns 3 to 6 to moror_dasta_chek.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                i = 0
            Else
                i = 1
            End If
        Catch ex As Exception

        End Try
        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
            ' Same ####/##/## formatting as the tt3 filter, so "14020115" is stored as
            ' "1402/01/15".
            DataGridView1.CurrentCell.Value = Format(Val(Replace(Trim(DataGridView1.CurrentCell.Value.ToString), "/", "", 1, -1, CompareMethod.Text)), "####/##/##")
        End If



        ' An empty date is allowed; a rejected one is cleared, its position is kept for KeyUp to
        ' return to, and Exit Sub skips the database update.
        If (Not DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim() = "") And (DataGridView1.CurrentCell.ColumnIndex = 4 And Not IsDate(tabdil(DataGridView1.CurrentRow.Cells(4).Value.ToString))) Then

            radif_khata = DataGridView1.CurrentCell.RowIndex
            sotoon_khata = DataGridView1.CurrentCell.ColumnIndex
            DataGridView1.CurrentRow.Cells(4).Value = ""
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        ' Val turns an empty or non-numeric amount into 0, and the text fields use N'' literals
        ' with quotes doubled; vazeatd is not written here, only by the two status buttons.
        objDbfunctions.FunQry(" update moror_dasta_chek set mablagd='" & Val(DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim) & "' ,date_chd='" & Replace(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim()), "'", "''") & "',babatd=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString.Trim()), "'", "''") & "',daryaftkonandehh=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString.Trim()), "'", "''") & "'  where  code_gb=" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "and code_kb=" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_mb=" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_tb=" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2b=" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString) & " and code_d=" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString) & shart_filter & " and sh_chek=" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
    End Sub

    ''' <summary>
    ''' Enter normally moves the grid down one row, so KeyDown records whether that move can happen:
    ''' on the last row it cannot (i = 0), elsewhere it can (i = 1), and KeyUp then undoes the move.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If DataGridView1.Rows.Count > 0 Then
            If e.KeyCode = Keys.Enter Then

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                    i = 0
                Else
                    i = 1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns Enter into a step to the next column over columns up to 6. Enter on row 2, column 3
    ''' first moves the grid to row 3; with i = 1, KeyUp puts the cell at row 2, column 4. On column
    ''' 6 with i = 1 the cell goes to column 3 of the row below, the next check's amount; on the
    ''' last row (i = 0) or row 0 it just moves right.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try

            If DataGridView1.Rows.Count > 0 Then
                If e.KeyCode = Keys.Enter Then

                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 7 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    End If
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 7 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 7 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(3)

                    End If
                End If
            End If
            ' After a rejected date the current cell goes back to the recorded position so the
            ' date can be retyped there.
            If sotoon_khata > -1 And radif_khata > -1 Then
                DataGridView1.CurrentCell = DataGridView1.Rows(radif_khata).Cells(sotoon_khata)

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                sotoon_khata = -1
                radif_khata = -1
            End If
            i = -5
        Catch ex As Exception

        End Try
    End Sub

    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt4.TextChanged
        If loadaval Then Exit Sub
        data_show()
    End Sub

    Private Sub tt5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt5.TextChanged
        If loadaval Then Exit Sub
        data_show()
    End Sub

    ''' <summary>
    ''' Before opening Form_ChapChek1 for the selected row, it requires a status other than 2, a
    ''' non-zero amount, a date that IsDate accepts after tabdil and non-empty text in column 5,
    ''' moving the current cell to the first failing field. The dialog receives the five code parts,
    ''' the account code built by Form_tarif_hasab.code_hasab and the name from column 0, and is
    ''' disposed once it closes.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        Try
            If DataGridView1.Rows.Count > 0 Then

                If DataGridView1.CurrentCell.Selected Then
                    If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = 2 Then
                        Pmsgbox.ShowMessage(1, "چک مورد نظر  ابطال شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    If Val(DataGridView1.CurrentRow.Cells(3).Value.ToString()) = 0 Then
                        Pmsgbox.ShowMessage(1, "لطفا مبلغ چک را وارد نمایید ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(3)
                        Exit Sub
                    End If
                    If Not IsDate(tabdil(DataGridView1.CurrentRow.Cells(4).Value.ToString())) Then
                        Pmsgbox.ShowMessage(1, "لطفا تاریخ چک چک را وارد نمایید ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(4)
                        Exit Sub
                    End If

                    If Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString()) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا در وجه  را وارد نمایید ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(5)
                        Exit Sub
                    End If
                    Form_ChapChek1.code_g = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString())
                    Form_ChapChek1.code_k = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString())
                    Form_ChapChek1.code_m = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString())
                    Form_ChapChek1.code_t = Val(DataGridView1.CurrentRow.Cells(11).Value.ToString())
                    Form_ChapChek1.code_t2 = Val(DataGridView1.CurrentRow.Cells(12).Value.ToString())

                    Form_ChapChek1.TextBox1.Text = ""
                    Form_ChapChek1.TextBox1.Text = Form_tarif_hasab.code_hasab(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()), Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()), Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()), Val(DataGridView1.CurrentRow.Cells(11).Value.ToString()), Val(DataGridView1.CurrentRow.Cells(12).Value.ToString()))
                    Form_ChapChek1.TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString())
                    Form_ChapChek1.ShowDialog()
                    Form_ChapChek1.Dispose()
                Else
                    Pmsgbox.ShowMessage(1, "لطفا چک مورد نظر را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            End If
        Catch ex As Exception
            ' Any exception here, including one from a missing current cell, ends with the same
            ' request to select a check.
            Pmsgbox.ShowMessage(1, "چک مورد نظر را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Re-applies the pink marking of cancelled rows after a column sort, using the same test as
    ''' data_show.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            If DataGridView1.Rows.Count > 0 Then
                For i As Integer = 0 To DataGridView1.Rows.Count - 1

                    If Trim(DataGridView1.Rows(i).Cells(7).Value.ToString) = "2" Then
                        DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.Pink

                    ElseIf Trim(DataGridView1.Rows(i).Cells(7).Value.ToString) = "1" Then
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid's contents through ClsFunction.ExportToExcelKoli.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ClsFunction.ExportToExcelKoli(DataGridView1, "")
    End Sub

End Class
