' Maintains a multi-level account chart (goroh, kol, moein, tafsili and tafsili2 tables) for the
' current salmali and the scope held in the code_a, code_sh, code_b, code_da and code_dy fields.
' The db_*_show routines fill one grid per level; each query narrows by the parent codes selected
' so far (code_g, then code_k, code_m, code_t) and appends the shared filter fragments s1, s2 and
' s_gfal. The reset routines prepare the entry fields for a new record, proposing the next code as
' the level's maximum plus one within the same scope. The KeyDown handlers move focus through the
' entry fields towards the save button. Option Compare Text makes string comparisons here, such as
' the tab-name checks, case-insensitive.
Option Compare Text

Imports System.Data

Imports Janus.Windows.InputPanel
Imports Janus.Windows.UI
Imports Janus.Windows.Common
Imports Janus.Windows.GridEX
Imports Janus.Data
Imports Janus.Windows.UI.Dock
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.EditControls
Imports Janus.Windows.CalendarCombo
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX.EditControls

Imports GridEX_Files

Imports Janus.Windows.UI.BaseBar


Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the fields for a new tafsili record under the current code_g/code_k/code_m, for
    ''' NoeMali values other than 3.
    ''' </summary>
    Sub reset_tafsiliSh()
        ' Zeroing code_t and code_t2 drops any selected tafsili, so no child level stays tied to
        ' an old parent.
        code_t = 0
        code_t2 = 0
        TextBoxX6.Clear()
        TextBoxX5.Clear()
        TextBoxX11.Clear()
        TextBoxX12.Clear()
        ' The proposed code is the highest code_t in this scope plus one: a maximum of 12 gives
        ' 13. If the result converts to empty text, Val yields 0 and the first code is 1.
        TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_t) as max from tafsili_hasab where salmali=" & Trim(id_salmali.ToString) & _
                                                   "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
        TextBoxX2.Clear()
        TextBoxX13.Clear()
        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = Trim(ComboItem9.Text)
        TextBoxX2.Focus()
        CheckBoxX7.Checked = False
        TextBoxX14.Clear()
        ' TextBoxX2 was focused just above, so focus ends on TextBoxX14 whenever that box is
        ' visible.
        If TextBoxX14.Visible = True Then TextBoxX14.Focus()
        ' With NoeMali = -1 none of these rules run and TextBoxX14 keeps its previous MaxLength.
        If set_narmafzar.NoeMali <> -1 Then
            ' For group 7, NoeMali 5 allows 5 characters; any other NoeMali allows 4.
            If code_g = 7 Then
                If set_narmafzar.NoeMali = 5 Then
                    TextBoxX14.MaxLength = 5
                Else
                    TextBoxX14.MaxLength = 4
                End If

            End If
            ' Kol 1 and 2 under group 8 follow the same 5-or-4 rule as group 7.
            If code_g = 8 And (code_k = 1 Or code_k = 2) Then
                If set_narmafzar.NoeMali = 5 Then
                    TextBoxX14.MaxLength = 5
                Else
                    TextBoxX14.MaxLength = 4
                End If

            End If
            ' Kol 3 under group 8 allows 6 characters whatever NoeMali is.
            If code_g = 8 And code_k = 3 Then
                TextBoxX14.MaxLength = 6
            End If
        End If


        ' Re-enables ComboBoxEx2 and returns it to its first item for the new record.
        ComboBoxEx2.Enabled = True
        ComboBoxEx2.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Second-level version of the reset above, used for NoeMali values other than 3. It keeps
    ''' code_t, so the new tafsili2 code is numbered under the tafsili already selected.
    ''' </summary>
    Sub reset_tafsili2Sh()
        code_t2 = 0
        TextBoxX6.Clear()
        TextBoxX5.Clear()
        ' Next code_t2 is the maximum within the same parent code_t plus one. For example, if the
        ' existing children of code_t 4 top out at 7, the proposal is 8.
        TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_t2) as max from tafsili_hasab2 where salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_t=" & code_t & " and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
        TextBoxX2.Clear()
        TextBoxX13.Clear()
        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = Trim(ComboItem9.Text)
        TextBoxX2.Focus()
        CheckBoxX7.Checked = False
        TextBoxX14.Clear()
        If TextBoxX14.Visible = True Then TextBoxX14.Focus()
        If set_narmafzar.NoeMali <> -1 Then

            If code_g = 7 Then
                TextBoxX14.MaxLength = 7
            End If

            If code_g = 8 And (code_k = 1 Or code_k = 2) Then
                TextBoxX14.MaxLength = 6
            End If

            ' For group 8, kol 3, the second box is pre-filled from the parent tafsili's code_boje
            ' instead of being left empty.
            If code_g = 8 And code_k = 3 Then
                TextBoxX14.MaxLength = 10
                Dim dta As New DataTable
                ' Reads code_boje of the parent tafsili row that matches every scope key plus
                ' code_t.
                dta = objDbfunctions.FunQry(" SELECT code_boje  from tafsili_hasab  where " & _
                                            " salmali='" & id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                Try
                    ' Appends five zeros to the parent code_boje and adds the new code. A
                    ' code_boje of 12 and a code of 3 give Val("1200000") + 3 = 1200003. If no
                    ' parent row exists, Rows(0) throws, the Catch swallows it, and TextBoxX14
                    ' stays empty.
                    TextBoxX14.Text = Val(dta.Rows(0).Item(0).ToString.Trim & "00000") + Val(TextBoxX1.Text)
                    TextBoxX2.Focus()

                Catch ex As Exception


                End Try

            End If
        End If

        ComboBoxEx2.Enabled = True
        ComboBoxEx2.SelectedIndex = 0
        ' Runs after all tafsili2 fields are set, so it sees the freshly reset form.
        reset_Form_tarif_hasab_Bank()

    End Sub

    ''' <summary>
    ''' The dispatchers below pick the Deh routines when NoeMali is 3 and the Sh routines for every
    ''' other value, including -1.
    ''' </summary>
    Private Sub reset_moein()

        If set_narmafzar.NoeMali = 3 Then
            reset_moeinDeh()
        Else
            reset_moeinSh()
        End If
    End Sub
    Private Sub reset_tafsili()
        If set_narmafzar.NoeMali = 3 Then
            reset_tafsiliDeh()
        Else
            reset_tafsiliSh()
        End If
    End Sub
    Private Sub reset_tafsili2()
        If set_narmafzar.NoeMali = 3 Then
            reset_tafsili2Deh()
        Else
            reset_tafsili2Sh()
        End If
    End Sub
    ''' <summary>
    ''' On close, clears every level from group down to tafsili2, then asks the budget forms that
    ''' are still visible to redraw through their db_show.
    ''' </summary>
    Private Sub Form_tarif_hasab_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The order runs from parent to child, matching the hierarchy the reset routines work on.
        reset_groh()
        reset_kol()
        reset_moein()
        reset_tafsili()
        reset_tafsili2()
        If Form_Sabte_Budge.Visible = True Then
            Form_Sabte_Budge.db_show()
        End If
        If Form_Motamem_Budge.Visible = True Then
            Form_Motamem_Budge.db_show()
        End If
    End Sub

    Private Sub Form_tarif_hasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    End Sub

#Region "Private Sub Event"

    ''' <summary>
    ''' Enter or Down moves on only when a code is present. An empty code shows an error and keeps
    ''' focus here.
    ''' </summary>
    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(TextBoxX1.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1)
                TextBoxX1.Focus()
            Else

                If TextBoxX14.Visible = True Then
                    TextBoxX14.Focus()
                Else
                    TextBoxX2.Focus()
                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Up returns to the code box. Down or Enter goes to the name box, setting ActiveControl
    ''' directly when TextBoxX2 is disabled and Focus cannot be used.
    ''' </summary>
    Private Sub TextBoxX14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX14.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextBoxX1.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then

            If TextBoxX2.Enabled = True Then
                TextBoxX2.Focus()
            Else
                ActiveControl = TextBoxX2
            End If

        End If

    End Sub

    ''' <summary>
    ''' Up skips TextBoxX14 when it is hidden. Enter or Down requires a non-blank name.
    ''' </summary>
    Private Sub TextBoxX2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX2.KeyDown
        If e.KeyCode = Keys.Up Then
            If TextBoxX14.Visible = True Then
                TextBoxX14.Focus()
            Else
                Me.TextBoxX1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then

            If Trim(TextBoxX2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1)
                TextBoxX2.Clear()
                TextBoxX2.Focus()
            Else

                ' The trimmed name is kept in the field s and written back after focus leaves, so
                ' the box ends up holding the trimmed text.
                s = Trim(TextBoxX2.Text)
                ActiveControl = TextBoxX13
                TextBoxX2.Text = s

            End If

        End If
    End Sub

    ''' <summary>
    ''' From the description box, TabItem1 goes straight to save. On other tabs focus goes to the
    ''' first enabled control among ComboBoxEx1, ComboBoxEx3 and CheckBoxX7.
    ''' </summary>
    Private Sub TextBoxX13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX13.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextBoxX2.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' Because of Option Compare Text, this name test ignores letter case.
            If TabControl1.SelectedTab.Name = "TabItem1" Then
                ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else


                If ComboBoxEx1.Enabled = True Then
                    ComboBoxEx1.Focus()
                Else
                    If ComboBoxEx3.Enabled = True Then
                        ComboBoxEx3.Focus()
                    Else
                        If CheckBoxX7.Enabled = True Then
                            ActiveControl = CheckBoxX7
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forward from ComboBoxEx1 skips ComboBoxEx3 when it is disabled. If CheckBoxX7 is also
    ''' disabled, focus does not move.
    ''' </summary>
    Private Sub ComboBoxEx1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEx1.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextBoxX13.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If ComboBoxEx3.Enabled = True Then
                ComboBoxEx3.Focus()
            Else
                If CheckBoxX7.Enabled = True Then
                    ActiveControl = CheckBoxX7
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up goes back to ComboBoxEx1 or, if that is disabled, to the description box. Forward ends at
    ''' save on TabItem2 and at CheckBoxX7 on every other tab.
    ''' </summary>
    Private Sub ComboBoxEx3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEx3.KeyDown
        If e.KeyCode = Keys.Up Then
            If ComboBoxEx1.Enabled = True Then
                ComboBoxEx1.Focus()
            Else
                Me.TextBoxX13.Focus()
            End If
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then


            If TabControl1.SelectedTab.Name = "TabItem2" Then
                ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else

                ActiveControl = CheckBoxX7


            End If

        End If
    End Sub


    ''' <summary>
    ''' Handles CheckBoxX7. Up walks back to the first enabled control among ComboBoxEx3,
    ''' ComboBoxEx1 and TextBoxX13.
    ''' </summary>
    Private Sub CheckBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX7.KeyDown
        If e.KeyCode = Keys.Up Then
            If ComboBoxEx3.Enabled = True Then
                ComboBoxEx3.Focus()
            Else
                If ComboBoxEx1.Enabled = True Then
                    ComboBoxEx1.Focus()
                Else
                    Me.TextBoxX13.Focus()
                End If
            End If

        End If
        ' Enter or Down on the check box always moves to the save button on BindingNavigator1.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then

            ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        Else

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Loads the group level for the current scope into DataGridView1, ordered by code_g, and
    ''' clears the code box afterwards.
    ''' </summary>
    Private Sub db_goroh_show()

        Try

            ' s1 and s2 follow the closing parenthesis directly, so each must be empty or begin
            ' with a space and a condition such as " and ...".
            dtab = objDbfunctions.FunQry("select * from goroh_hasab where (salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')  " & s1 & s2 & " order by code_g", ClsFunction.DataType.DataTable)

            ' Detaching the old source first lets the new table bind cleanly.
            DataGridView1.DataSource = Nothing


            ' With AutoGenerateColumns off, the designer's columns are kept and mapped by
            ' position. Reordering them in the designer changes which field each one shows.
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = dtab
            DataGridView1.Columns(0).DataPropertyName = "code_g"
            DataGridView1.Columns(1).DataPropertyName = "name_g"
            DataGridView1.Columns(2).DataPropertyName = "noe_h"
            DataGridView1.Columns(3).DataPropertyName = "sharh"
            '--------------------------------------------------

            Dim style_kol As New DataGridViewCellStyle
            style_kol.BackColor = Color.WhiteSmoke
            DataGridView1.AlternatingRowsDefaultCellStyle = style_kol
            '---------------------------------------------------------
            Try
                ' Leaves no cell selected after loading. Any exception is ignored here so that it
                ' does not reach the outer message box.
                DataGridView1.CurrentCell = Nothing

            Catch ex As Exception

            End Try

            TextBoxX1.Clear()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1)
        End Try

    End Sub


    ''' <summary>
    ''' Loads the kol rows under the current code_g into DataGridView2, ordered by code_k. code_g is
    ''' joined in unquoted, so it must be numeric.
    ''' </summary>
    Sub db_kol_show()

        Try

            Dim dtab2 As New DataTable
            ' s1 and s2 follow code_g with no separator, so each needs its own leading space.
            dtab2 = objDbfunctions.FunQry("select * from kol_hasab where salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g=" & code_g & s1 & s2 & " order by code_k", ClsFunction.DataType.DataTable)

            DataGridView2.DataSource = Nothing


            DataGridView2.AutoGenerateColumns = False

            DataGridView2.DataSource = dtab2
            ' Five columns are mapped here. This grid binds mahiat_h, while the deeper levels bind
            ' maheat_h, and each name has to match its own table's column.
            DataGridView2.Columns(0).DataPropertyName = "code_k"
            DataGridView2.Columns(1).DataPropertyName = "name_k"
            DataGridView2.Columns(2).DataPropertyName = "mahiat_h"
            DataGridView2.Columns(3).DataPropertyName = "sharh"
            DataGridView2.Columns(4).DataPropertyName = "code_boje"


            '--------------------------------------------------

            Dim style_moein As New DataGridViewCellStyle
            style_moein.BackColor = Color.WhiteSmoke
            DataGridView2.AlternatingRowsDefaultCellStyle = style_moein

            '---------------------------------------------------------


            Try
                DataGridView2.CurrentCell = Nothing

            Catch ex As Exception

            End Try



            If code_g > 0 Then



            Else


            End If



        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the moein rows under the current code_g and code_k into DataGridView3. Unlike the two
    ''' upper levels, this query also applies the s_gfal fragment.
    ''' </summary>
    Sub db_moein_show()
        Try

            Dim dtab3 As New DataTable
            ' s_gfal is appended after s1 and s2 in the same way, so it must be empty or start
            ' with a space.
            dtab3 = objDbfunctions.FunQry("select * from moein_hasab where salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g=" & code_g & " and code_k=" & code_k & s1 & s2 & s_gfal & " order by code_m", ClsFunction.DataType.DataTable)

            DataGridView3.DataSource = Nothing


            DataGridView3.AutoGenerateColumns = False


            DataGridView3.DataSource = dtab3
            DataGridView3.Columns(0).DataPropertyName = "code_m"
            DataGridView3.Columns(1).DataPropertyName = "name_m"
            DataGridView3.Columns(2).DataPropertyName = "code_boje"
            ' Columns 2 to 5 use the same field names as the tafsili and tafsili2 grids, so the
            ' three grids share one layout.
            DataGridView3.Columns(3).DataPropertyName = "maheat_h"
            DataGridView3.Columns(4).DataPropertyName = "noe_vabaste"
            DataGridView3.Columns(5).DataPropertyName = "g_fahal"
            DataGridView3.Columns(6).DataPropertyName = "sharh"



            '--------------------------------------------------

            Dim style_tafsili As New DataGridViewCellStyle
            style_tafsili.BackColor = Color.WhiteSmoke
            DataGridView3.AlternatingRowsDefaultCellStyle = style_tafsili
            Try
                DataGridView3.CurrentCell = Nothing

            Catch ex As Exception

            End Try



        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1)
        End Try

    End Sub



    ''' <summary>
    ''' Loads the tafsili rows under the current code_g, code_k and code_m into DataGridView4,
    ''' ordered by code_t.
    ''' </summary>
    Sub db_tafsli_show()

        Try

            Dim dtab4 As New DataTable
            ' The text is kept in a local string before the call, but the filters are the moein
            ' ones plus code_m.
            Dim tafsili_show As String = "select * from tafsili_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_g=" & code_g & " and code_k=" & code_k & "and code_m=" & code_m & s1 & s2 & s_gfal & "  order by code_t"
            dtab4 = objDbfunctions.FunQry(tafsili_show, ClsFunction.DataType.DataTable)
            DataGridView4.DataSource = Nothing


            DataGridView4.AutoGenerateColumns = False
            DataGridView4.DataSource = dtab4
            DataGridView4.Columns(0).DataPropertyName = "code_t"
            DataGridView4.Columns(1).DataPropertyName = "name_t"
            DataGridView4.Columns(2).DataPropertyName = "code_boje"
            DataGridView4.Columns(3).DataPropertyName = "maheat_h"
            DataGridView4.Columns(4).DataPropertyName = "noe_vabaste"
            DataGridView4.Columns(5).DataPropertyName = "g_fahal"
            DataGridView4.Columns(6).DataPropertyName = "sharh"




            '--------------------------------------------------

            Dim style_tafsili As New DataGridViewCellStyle
            style_tafsili.BackColor = Color.WhiteSmoke
            DataGridView4.AlternatingRowsDefaultCellStyle = style_tafsili
            Try
                DataGridView4.CurrentCell = Nothing

            Catch ex As Exception

            End Try

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the tafsili2 rows under the selected tafsili into DataGridView5, ordered by code_t2.
    ''' With code_t still 0 after a tafsili reset, the grid lists only rows whose code_t is 0.
    ''' </summary>
    Sub db_tafsli2_show()

        Try

            Dim dtab5 As New DataTable
            ' Parent keys code_g, code_k, code_t and code_m are all required here, matching the
            ' scope reset_tafsili2Sh uses to number new codes.
            dtab5 = objDbfunctions.FunQry("select * from tafsili_hasab2 where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_g=" & code_g & " and code_k=" & code_k & " and code_t=" & code_t & " and code_m=" & code_m & s1 & s2 & s_gfal & "  order by code_t2", ClsFunction.DataType.DataTable)

            DataGridView5.DataSource = Nothing


            DataGridView5.AutoGenerateColumns = False

            DataGridView5.DataSource = dtab5
            ' The column layout matches DataGridView4, except that the first two columns bind
            ' code_t2 and name_t2.
            DataGridView5.Columns(0).DataPropertyName = "code_t2"
            DataGridView5.Columns(1).DataPropertyName = "name_t2"
            DataGridView5.Columns(2).DataPropertyName = "code_boje"
            DataGridView5.Columns(3).DataPropertyName = "maheat_h"
            DataGridView5.Columns(4).DataPropertyName = "noe_vabaste"
            DataGridView5.Columns(5).DataPropertyName = "g_fahal"
            DataGridView5.Columns(6).DataPropertyName = "sharh"


            '--------------------------------------------------

            Dim style_tafsili2 As New DataGridViewCellStyle
            style_tafsili2.BackColor = Color.WhiteSmoke
            DataGridView5.AlternatingRowsDefaultCellStyle = style_tafsili2
            Try
                DataGridView5.CurrentCell = Nothing

            Catch ex As Exception

            End Try

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1)
        End Try

    End Sub

End Class
