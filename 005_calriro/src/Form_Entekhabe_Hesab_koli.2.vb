' Shows a grid of accounts to pick from, filtered by two search boxes and loaded by whichever
' loader fits the calling form. db_show chooses the loader from noe_frm and from the visibility
' and noe values of other open forms. The form's Shown and search-box events call db_show again
' after each change. TextBox1 and TextBox2 each build a condition string (s1 and s2) that is
' rebuilt before every reload. Because of Option Compare Text, every string comparison here,
' including the noe_frm tests and the Select Case on noe_db_show, ignores letter case.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Partial Public Class Form_Entekhabe_Hesab_koli
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TextBox2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' The caller sets these before showing the form. noe_frm is matched against fixed form-name
    ''' strings in db_show. code_k, code_m, code_t and code_m_h are cleared on some loader paths.
    ''' </summary>
    Public code_g, code_k, code_m, code_t, code_m_h, noe_frm As String
    ''' <summary>
    ''' Chooses the column each search box filters on. The values handled are "g", "k", "m", "t",
    ''' "t1", "t2", "gv", "zgv" and "mh"; any other value leaves both filters empty.
    ''' </summary>
    Public noe_db_show As String
    Public shart_taraz_jam As String
    ''' <summary>
    ''' Condition fragments from the two search boxes, each either empty or starting with " and ".
    ''' </summary>
    Dim s1, s2 As String
    ''' <summary>
    ''' Each check is a separate If rather than an ElseIf chain. When several conditions hold, for
    ''' example a matching noe_frm and a visible Form_Taraze_Kol, every matching loader runs, in the
    ''' order written.
    ''' </summary>
    Private Sub db_show()
        Try
            If (noe_frm = "Form_taraz_j_t2_1" Or noe_frm = "Form_taraz_j_t2_2" Or noe_frm = "Form_search_sanad_t2_1" Or noe_frm = "Form_search_sanad_t2_2" Or noe_frm = "Form_search_sanad_kol_t2_1" Or noe_frm = "Form_search_sanad_kol_t2_2") Then
                db_tafsili2_show()
            End If

            If (noe_frm = "Form_taraz_j_g_v1" Or noe_frm = "Form_taraz_j_g_v2" Or noe_frm = "Form_taraztafsili_g_v1" Or noe_frm = "Form_taraztafsili_g_v2" Or noe_frm = "Form_search_sanad_g_v1" Or noe_frm = "Form_search_sanad_g_v2" Or noe_frm = "Form_search_sanad_kol_g_v1" Or noe_frm = "Form_search_sanad_kol_g_v2") Then
                groh_vabaste()
            End If

            If (noe_frm = "Form_search_sanad_kol_m1_1" Or noe_frm = "Form_search_sanad_kol_m2_1" Or noe_frm = "Form_search_sanad_kol_m3_1" Or noe_frm = "Form_search_sanad_kol_m1_2" Or noe_frm = "Form_search_sanad_kol_m2_2" Or noe_frm = "Form_search_sanad_kol_m3_2" Or noe_frm = "Form_search_sanad_m1_1" Or noe_frm = "Form_search_sanad_m2_1" Or noe_frm = "Form_search_sanad_m3_1" Or noe_frm = "Form_search_sanad_m1_2" Or noe_frm = "Form_search_sanad_m2_2" Or noe_frm = "Form_search_sanad_m3_2" Or noe_frm = "Form_taraz_j_z_vm11" Or noe_frm = "Form_taraz_j_z_vm12" Or noe_frm = "Form_taraz_j_z_vm21" Or noe_frm = "Form_taraz_j_z_vm22" Or noe_frm = "Form_taraz_j_z_vm31" Or noe_frm = "Form_taraz_j_z_vm32" Or noe_frm = "Form_taraztafsili_m1_1" Or noe_frm = "Form_taraztafsili_m2_1" Or noe_frm = "Form_taraztafsili_m3_1" Or noe_frm = "Form_taraztafsili_m1_2" Or noe_frm = "Form_taraztafsili_m2_2" Or noe_frm = "Form_taraztafsili_m3_2" Or noe_frm = "Form_taraz_j_z_v1" Or noe_frm = "Form_taraz_j_z_v2" Or noe_frm = "Form_taraztafsili_z_v1" Or noe_frm = "Form_taraztafsili_z_v2" Or noe_frm = "Form_search_sanad_z_v1" Or noe_frm = "Form_search_sanad_z_v2" Or noe_frm = "Form_search_sanad_kol_z_v1" Or noe_frm = "Form_search_sanad_kol_z_v2") Then
                zir_groh_vabaste()
            End If

            If (Form_sanad_ha1a.Visible = True And Form_sanad_ha1a.noe > 0) Then
                markaz_hazine()
            End If
            If (Form_search_sanad.Visible = True And (Form_search_sanad.noe = 7 Or Form_search_sanad.noe = 8)) Then
                ' This path clears code_k, code_m and code_t before markaz_hazine; the
                ' Form_sanad_ha1a and Form_search_sanad_kol paths keep them.
                code_k = "" : code_m = "" : code_t = ""
                markaz_hazine()
            End If
            If (Form_search_sanad_kol.Visible = True And (Form_search_sanad_kol.noe = 7 Or Form_search_sanad_kol.noe = 8)) Then
                markaz_hazine()
            End If

            ' The same account level is requested under different noe pairs per form. For
            ' db_kol_show these are Form_Taraze_Jame 1/2, Form_search_sanad 1/4 and
            ' Form_search_sanad_kol 1/4; the next two blocks repeat the pattern for db_moein_show
            ' and db_tafsili_show.
            If (((Form_Taraze_Jame.noe = 1 Or Form_Taraze_Jame.noe = 2) And Form_Taraze_Jame.Visible = True) Or ((Form_search_sanad.noe = 1 Or Form_search_sanad.noe = 4) And Form_search_sanad.Visible = True) Or ((Form_search_sanad_kol.noe = 1 Or Form_search_sanad_kol.noe = 4) And Form_search_sanad_kol.Visible = True)) Then
                db_kol_show()
            End If

            If (((Form_Taraze_Jame.noe = 3 Or Form_Taraze_Jame.noe = 4) And Form_Taraze_Jame.Visible = True) Or ((Form_search_sanad.noe = 2 Or Form_search_sanad.noe = 5) And Form_search_sanad.Visible = True) Or ((Form_search_sanad_kol.noe = 2 Or Form_search_sanad_kol.noe = 5) And Form_search_sanad_kol.Visible = True)) Then
                db_moein_show()
            End If

            If (((Form_Taraze_Jame.noe = 5 Or Form_Taraze_Jame.noe = 6) And Form_Taraze_Jame.Visible = True) Or ((Form_search_sanad.noe = 3 Or Form_search_sanad.noe = 6) And Form_search_sanad.Visible = True) Or ((Form_search_sanad_kol.noe = 3 Or Form_search_sanad_kol.noe = 6) And Form_search_sanad_kol.Visible = True)) Then
                db_tafsili_show()
            End If

            ' While Form_tarif_hasab is open in mode 1, the selected tab name decides the level
            ' loaded. A tab not listed loads nothing here.
            If (Form_tarif_hasab.Visible = True And Form_tarif_hasab.noe = 1) Then
                code_k = "" : code_m = "" : code_t = ""
                If (Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem2") Then
                    db_goroh_show()
                End If
                If (Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem3") Then
                    db_kol_show()
                End If
                If (Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem5") Then
                    code_m_h = ""
                    db_moein_show()
                End If
                If (Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem22") Then
                    code_m_h = ""
                    db_tafsili_show()
                End If

            End If

            If (Form_Amare_Mahane.Visible = True And Form_Amare_Mahane.noe > 0) Then
                db_kol_show()
            End If

            If (Form_MororHesab2.Visible = True And Form_MororHesab2.noe > 0) Then
                ' A single-line If applies to every statement after Then on that line, so code_m_h
                ' is cleared only when that index is chosen. Index 4 also needs c2 to pick between
                ' groh_vabaste and zir_groh_vabaste.
                If Form_MororHesab2.c1.SelectedIndex = 0 Then db_kol_show()
                If Form_MororHesab2.c1.SelectedIndex = 1 Then code_m_h = "" : db_moein_show()
                If Form_MororHesab2.c1.SelectedIndex = 2 Then code_m_h = "" : db_tafsili_show()
                If Form_MororHesab2.c1.SelectedIndex = 3 Then code_m_h = "" : db_tafsili2_show()
                If (Form_MororHesab2.c1.SelectedIndex = 4 And Form_MororHesab2.c2.SelectedIndex = 0) Then code_m_h = "" : groh_vabaste()
                If (Form_MororHesab2.c1.SelectedIndex = 4 And Form_MororHesab2.c2.SelectedIndex = 1) Then code_k = "" : code_m = "" : code_t = "" : zir_groh_vabaste()
            End If

            If (Form_Daftare_Kol11.Visible = True And Form_Daftare_Kol11.noe > 0) Then
                db_kol_show()
            End If

            If (Form_Daftare_Moen.Visible = True And Form_Daftare_Moen.noe > 0) Then
                code_m_h = "" : db_moein_show()
            End If

            If (Form_Daftare_Tafsili.Visible = True And Form_Daftare_Tafsili.noe > 0) Then
                code_m_h = "" : db_tafsili_show()
            End If

            If (Form_Daftare_Vabaste1.Visible = True And Form_Daftare_Vabaste1.noe > 0) Then
                code_k = "" : code_m = "" : code_t = "" : markaz_hazine()
            End If

            If (Form_Taraze_Kol.Visible = True And Form_Taraze_Kol.noe > 0) Then
                db_kol_show()
            End If

            ' Unlike most blocks, this one does not test noe > 0. A visible Form_Taraze_Moein with
            ' noe other than 1 to 4 triggers no loader.
            If (Form_Taraze_Moein.Visible = True) Then
                If (Form_Taraze_Moein.noe = 3 Or Form_Taraze_Moein.noe = 4) Then
                    db_moein_show()
                ElseIf (Form_Taraze_Moein.noe = 1 Or Form_Taraze_Moein.noe = 2) Then
                    db_kol_show()
                End If
            End If

            If (Form_Taraze_Tafzili.Visible = True) Then
                If (Form_Taraze_Tafzili.noe = 3 Or Form_Taraze_Tafzili.noe = 4) Then
                    db_moein_show()
                ElseIf (Form_Taraze_Tafzili.noe = 5 Or Form_Taraze_Tafzili.noe = 6) Then
                    db_tafsili_show()
                ElseIf (Form_Taraze_Tafzili.noe = 1 Or Form_Taraze_Tafzili.noe = 2) Then
                    db_kol_show()
                End If
            End If

            If (Form_Taraze_Vabaste11.Visible = True And Form_Taraze_Vabaste11.noe > 0) Then
                code_k = "" : code_m = "" : code_t = "" : markaz_hazine()
            End If

        Catch ex As Exception
            ' Any exception from a loader unbinds the grid, so the user sees an empty list and the
            ' error message.
            DataGridView1.DataSource = Nothing
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears code_m_h and shart_taraz_jam on close, so the next time the form opens it does not
    ''' start with them.
    ''' </summary>
    Private Sub Form_Entekhabe_Hesab_koli_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        code_m_h = "" : shart_taraz_jam = ""
    End Sub

    Private Sub Form_Entekhabe_Hesab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F2 opens the account-definition form only while NewToolStripButton is visible. Shown
        ' hides that button, so F2 stays inactive unless something makes it visible again.
        If e.KeyCode = Keys.F2 And NewToolStripButton.Visible = True Then
            Try
                ' Shows the form modally and then disposes it. Calling db_show afterwards reloads
                ' the grid so that accounts added in that dialog appear in it. Exceptions are
                ' swallowed.
                Form_tarif_hasab.ShowDialog()
                Form_tarif_hasab.Dispose()
                db_show()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub Form_Entekhabe_Hesab_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        NewToolStripButton.Visible = False
        ' If a box still holds text, clearing it raises TextChanged, which resets its fragment and
        ' runs db_show once. The explicit reset and db_show below then cover boxes that were
        ' already empty.
        TextBox1.Clear()
        TextBox2.Clear()
        s1 = "" : s2 = ""
        db_show()

        Try
            ' Paints every other grid row WhiteSmoke so rows are easier to tell apart.
            Dim dgvCellStyle As New DataGridViewCellStyle
            dgvCellStyle.BackColor = Color.WhiteSmoke
            DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle
        Catch ex As Exception

        End Try

        Try
            ' Puts focus on the first cell so arrow keys work at once. If the grid is empty,
            ' Rows(0) throws and the handler ignores it.
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub

    Private Sub Button1_KeyUp(sender As Object, e As KeyEventArgs)
        ' F12 runs the same entakab selection as the toolbar button.
        If e.KeyCode = Keys.F12 Then entakab()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        s1 = ""
        If Trim(TextBox1.Text) <> "" Then
            ' Each single quote is doubled so the text stays inside the SQL literal. For example,
            ' ab'c becomes ab''c, giving code_h like '%ab''c%'.
            Dim txt As String = Replace(Trim(TextBox1.Text), "'", "''")
            ' The codes "k", "m", "t", "t1" and "t2" all search code_h; only "g", "gv", "zgv" and
            ' "mh" use their own columns.
            Select Case noe_db_show
                Case "g"
                    s1 = " and code_g like '%" & txt & "%' "
                Case "k"
                    s1 = " and code_h like '%" & txt & "%' "
                Case "m"
                    s1 = " and code_h like '%" & txt & "%' "
                Case "t"
                    s1 = " and code_h like '%" & txt & "%' "
                Case "t1"
                    s1 = " and code_h like '%" & txt & "%' "
                Case "t2"
                    s1 = " and code_h like '%" & txt & "%' "
                Case "gv"
                    s1 = " and code_groh like '%" & txt & "%' "
                Case "zgv"
                    s1 = " and code_zirgroh like '%" & txt & "%' "
                Case "mh"
                    ' For "mh", Val reads the raw text as a number rather than using txt. For
                    ' example, "12ab" gives '%12%', and text with no leading digits gives '%0%'.
                    s1 = " and code_m like '%" & Val(TextBox1.Text) & "%' "
            End Select
        End If
        ' The grid reloads on every keystroke, so each character typed runs a full db_show.
        db_show()
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        s2 = ""
        If Trim(TextBox2.Text) <> "" Then
            Dim txt As String = Replace(Trim(TextBox2.Text), "'", "''")
            ' The name filter uses an N'...' literal so Unicode text compares correctly, and the
            ' condition is passed through ClsFunction.toPersianSQL. "t" has no case here, so the
            ' name box adds no filter for that mode. "zgv" and "mh" both search name_m.
            Select Case noe_db_show
                Case "g"
                    s2 = " and " & ClsFunction.toPersianSQL("name_g like N'%" & txt & "%' ")
                Case "k"
                    s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & txt & "%' ")
                Case "m"
                    s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & txt & "%' ")
                Case "t1"
                    s2 = " and " & ClsFunction.toPersianSQL("name_t like N'%" & txt & "%' ")
                Case "t2"
                    s2 = " and " & ClsFunction.toPersianSQL("name_t2 like N'%" & txt & "%' ")
                Case "gv"
                    s2 = " and " & ClsFunction.toPersianSQL("name_groh like N'%" & txt & "%' ")
                Case "zgv"
                    s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & txt & "%' ")
                Case "mh"
                    s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & txt & "%' ")
            End Select
        End If
        db_show()
    End Sub

    Private Sub TextBox2_Enter(sender As Object, e As EventArgs) Handles TextBox2.Enter
        ' Entering one box empties the other, so only one filter is in force at a time. The
        ' cleared box's TextChanged resets its fragment and reloads the grid.
        TextBox1.Clear()
    End Sub

    Private Sub TextBox1_Enter(sender As Object, e As EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub

    Private Sub NewToolStripButton_Click(sender As Object, e As EventArgs) Handles NewToolStripButton.Click
        Try
            ' Same path as F2: the definition form is shown modally, disposed, and the list
            ' reloaded, with any exception ignored.
            Form_tarif_hasab.ShowDialog()
            Form_tarif_hasab.Dispose()
            db_show()
        Catch ex As Exception

        End Try
    End Sub

End Class
