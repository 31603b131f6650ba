' Filters the account-picking lists as the user types in TextBox2. On each change the trimmed,
' quote-escaped text becomes a fragment of the form " and <column> like N'%text%' ". That fragment
' is passed through ClsFunction.toPersianSQL, stored in the shared field s2, and the loader for
' the chosen account level is called. The column and loader are chosen first by noe_frm, the
' calling form's name, and otherwise by which other screens are visible and their noe mode. Option
' Compare Text makes the string comparisons here, such as noe_frm and tab names, text-based rather
' than binary. The two search boxes clear each other on entry, and both Enter and a double-click
' on the grid lead to entakab.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports System
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Janus.Windows.GridEX
Imports calriro.fensaroTexbox
Imports Fensaro
Imports System.Windows

Partial Public Class Form_Entekhabe_Hesab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The second search box. Its text is never read in this file; entering it only empties
    ''' TextBox2.
    ''' </summary>
    Friend WithEvents TextBox1 As fensaroTexbox.TextboxX_fensaro
    ''' <summary>
    ''' Holds the name search text. Every change runs TextBox2_TextChanged, which rebuilds s2 and
    ''' reloads one or more lists.
    ''' </summary>
    Friend WithEvents TextBox2 As fensaroTexbox.TextboxX_fensaro
    ''' <summary>
    ''' Set from outside, since it is Public. It is compared against fixed form names to pick the
    ''' column and loader; when it matches none of them, the visible-screen checks decide instead.
    ''' </summary>
    Public noe_frm As String
    ''' <summary>
    ''' The value "t1" forces the tafsili path (name_t with db_tafsili_show), whatever
    ''' Form_Taraze_Jame.noe holds.
    ''' </summary>
    Public noe_db_show As String
    ''' <summary>
    ''' Either empty or a fragment that begins with " and ". The branches below assign it just
    ''' before calling their loader, so each loader call follows the clause for its own column.
    ''' </summary>
    Dim s2 As String

    ''' <summary>
    ''' Trims the text, then doubles each single quote so the text cannot close the N'...' literal
    ''' early. For example, " a'b " becomes "a''b", which gives name_t like N'%a''b%'.
    ''' </summary>
    Private Function EscapedSearchText() As String
        Return Trim(TextBox2.Text).Replace("'", "''")
    End Function

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Caller forms for the t2 level filter on name_t2 and load db_tafsili2_show. Empty text
        ' resets s2 to "", so the unfiltered list is loaded.
        If noe_frm = "Form_taraz_j_t2_1" Or noe_frm = "Form_taraz_j_t2_2" Or noe_frm = "Form_search_sanad_t2_1" Or noe_frm = "Form_search_sanad_t2_2" Or noe_frm = "Form_search_sanad_kol_t2_1" Or noe_frm = "Form_search_sanad_kol_t2_2" Then

            If Trim(TextBox2.Text) = "" Then
                s2 = ""
            Else
                s2 = " and " & ClsFunction.toPersianSQL("name_t2 like N'%" & EscapedSearchText() & "%' ")
            End If
            db_tafsili2_show()
        ElseIf noe_frm = "Form_taraz_j_g_v1" Or noe_frm = "Form_taraz_j_g_v2" Or noe_frm = "Form_taraztafsili_g_v1" Or noe_frm = "Form_taraztafsili_g_v2" Or noe_frm = "Form_search_sanad_g_v1" Or noe_frm = "Form_search_sanad_g_v2" Or noe_frm = "Form_search_sanad_kol_g_v1" Or noe_frm = "Form_search_sanad_kol_g_v2" Then
            If Trim(TextBox2.Text) = "" Then
                s2 = ""
            Else
                s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
            End If
            groh_vabaste()
        ElseIf noe_frm = "Form_taraz_j_z_v1" Or noe_frm = "Form_taraz_j_z_v2" Or noe_frm = "Form_taraztafsili_z_v1" Or noe_frm = "Form_taraztafsili_z_v2" Or noe_frm = "Form_search_sanad_z_v1" Or noe_frm = "Form_search_sanad_z_v2" Or noe_frm = "Form_search_sanad_kol_z_v1" Or noe_frm = "Form_search_sanad_kol_z_v2" Then
            If Trim(TextBox2.Text) = "" Then
                s2 = ""
            Else
                s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
            End If
            zir_groh_vabaste()
        Else
            ' When noe_frm matches none of the names above, each following If is separate rather
            ' than ElseIf. So if several screens are open at once, each gets its own reload on the
            ' same keystroke, in the order written. Here Form_Taraze_Kol with any positive noe
            ' filters on name_k.
            If Form_Taraze_Kol.Visible And Form_Taraze_Kol.noe > 0 Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & EscapedSearchText() & "%' ")
                End If
                db_kol_show()
            End If
            ' For Form_Taraze_Moein, noe 3 or 4 loads the moein list on name_m, while noe 1 or 2
            ' (next block) loads the kol list on name_k.
            If Form_Taraze_Moein.Visible And (Form_Taraze_Moein.noe = 3 Or Form_Taraze_Moein.noe = 4) Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                End If
                db_moein_show()
            End If
            If Form_Taraze_Moein.Visible And (Form_Taraze_Moein.noe = 1 Or Form_Taraze_Moein.noe = 2) Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & EscapedSearchText() & "%' ")
                End If
                db_kol_show()
            End If
            ' Across these three blocks Form_Taraze_Tafzili maps noe 1/2 to kol, 3/4 to moein and
            ' 5/6 to tafsili on name_t.
            If Form_Taraze_Tafzili.Visible And (Form_Taraze_Tafzili.noe = 3 Or Form_Taraze_Tafzili.noe = 4) Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                End If
                db_moein_show()
            End If
            If Form_Taraze_Tafzili.Visible And (Form_Taraze_Tafzili.noe = 1 Or Form_Taraze_Tafzili.noe = 2) Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & EscapedSearchText() & "%' ")
                End If
                db_kol_show()
            End If
            If Form_Taraze_Tafzili.Visible And (Form_Taraze_Tafzili.noe = 5 Or Form_Taraze_Tafzili.noe = 6) Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_t like N'%" & EscapedSearchText() & "%' ")
                End If
                db_tafsili_show()
            End If
            ' Form_Taraze_Vabaste11 pairs a name_m clause with markaz_hazine.
            If Form_Taraze_Vabaste11.Visible And Form_Taraze_Vabaste11.noe > 0 Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                End If
                markaz_hazine()
            End If
            ' s2 is set in one block and the loads run in the next. If several of these screens
            ' are visible, each load sets its own column in s2 again before it runs.
            If Trim(TextBox2.Text) = "" Then
                ' Empty text clears s2 once for all four Daftare checks below. Their own
                ' assignments run only when text is present, so on empty text each loader receives
                ' "".
                s2 = ""
            Else
                If Form_Daftare_Kol11.Visible And Form_Daftare_Kol11.noe > 0 Then
                    s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & EscapedSearchText() & "%' ")
                End If
                If Form_Daftare_Moen.Visible And Form_Daftare_Moen.noe > 0 Then
                    s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                End If
                If Form_Daftare_Tafsili.Visible And Form_Daftare_Tafsili.noe > 0 Then
                    s2 = " and " & ClsFunction.toPersianSQL("name_t like N'%" & EscapedSearchText() & "%' ")
                End If
                If Form_Daftare_Vabaste1.Visible And Form_Daftare_Vabaste1.noe > 0 Then
                    s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                End If
            End If
            If Form_Daftare_Kol11.Visible And Form_Daftare_Kol11.noe > 0 Then
                If Trim(TextBox2.Text) <> "" Then s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & EscapedSearchText() & "%' ")
                db_kol_show()
            End If
            If Form_Daftare_Moen.Visible And Form_Daftare_Moen.noe > 0 Then
                If Trim(TextBox2.Text) <> "" Then s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                db_moein_show()
            End If
            If Form_Daftare_Tafsili.Visible And Form_Daftare_Tafsili.noe > 0 Then
                If Trim(TextBox2.Text) <> "" Then s2 = " and " & ClsFunction.toPersianSQL("name_t like N'%" & EscapedSearchText() & "%' ")
                db_tafsili_show()
            End If
            If Form_Daftare_Vabaste1.Visible And Form_Daftare_Vabaste1.noe > 0 Then
                If Trim(TextBox2.Text) <> "" Then s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                markaz_hazine()
            End If

            ' These three checks read Form_Taraze_Jame.noe alone, without its Visible flag: 1/2
            ' map to kol, 3/4 to moein and 5/6 to tafsili.
            If Form_Taraze_Jame.noe = 1 Or Form_Taraze_Jame.noe = 2 Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & EscapedSearchText() & "%' ")
                End If
                db_kol_show()
            End If
            If Form_Taraze_Jame.noe = 3 Or Form_Taraze_Jame.noe = 4 Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                End If
                db_moein_show()
            End If
            ' The tafsili list also loads when noe_db_show is "t1", even if Form_Taraze_Jame.noe
            ' is outside 5 and 6.
            If Form_Taraze_Jame.noe = 5 Or Form_Taraze_Jame.noe = 6 Or noe_db_show = "t1" Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_t like N'%" & EscapedSearchText() & "%' ")
                End If
                db_tafsili_show()
            End If
            ' In mode 1, Form_tarif_hasab is handled by its selected tab. TabItem2 maps to groups
            ' (name_g, db_goroh_show), TabItem3 to kol, TabItem5 to moein and TabItem22 to
            ' tafsili. On any other tab with text present, s2 keeps its earlier value and no
            ' loader runs.
            If Form_tarif_hasab.Visible = True And Form_tarif_hasab.noe = 1 Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem2" Then
                        s2 = " and " & ClsFunction.toPersianSQL("name_g like N'%" & EscapedSearchText() & "%' ")
                    End If
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem3" Then
                        s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & EscapedSearchText() & "%' ")
                    End If
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem5" Then
                        s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                    End If
                    If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem22" Then
                        s2 = " and " & ClsFunction.toPersianSQL("name_t like N'%" & EscapedSearchText() & "%' ")
                    End If

                End If
                If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem2" Then
                    db_goroh_show()
                End If
                If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem3" Then
                    db_kol_show()
                End If
                If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem5" Then
                    db_moein_show()
                End If
                If Form_tarif_hasab.TabControl1.SelectedTab.Name = "TabItem22" Then
                    db_tafsili_show()
                End If
            End If
            ' Runs only when Form_sanad_ha1a is open and neither search form is, leaving the
            ' search forms to the block further down.
            If Form_sanad_ha1a.Visible = True And Form_search_sanad.Visible = False And Form_search_sanad_kol.Visible = False Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                End If
                markaz_hazine()
            End If
            ' One name_k clause serves both calls, markaz_hazine first and then db_kol_show.
            If Form_Amare_MahaneDeh.Visible = True And Form_Amare_MahaneDeh.noe > 0 Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & EscapedSearchText() & "%' ")
                End If
                markaz_hazine()
                db_kol_show()
            End If
            ' Either search form maps noe 1/4 to kol (name_k), 2/5 to moein (name_m) and 3/6 to
            ' tafsili (name_t). Each test pairs a form's noe with that same form's Visible flag,
            ' so a hidden form's mode does not count.
            If Form_search_sanad.Visible = True Or Form_search_sanad_kol.Visible = True Then
                If Trim(TextBox2.Text) = "" Then
                    s2 = ""
                Else
                    If ((Form_search_sanad.noe = 1 Or Form_search_sanad.noe = 4) And Form_search_sanad.Visible = True) Or ((Form_search_sanad_kol.noe = 1 Or Form_search_sanad_kol.noe = 4) And Form_search_sanad_kol.Visible = True) Then
                        s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & EscapedSearchText() & "%' ")
                    End If
                    If ((Form_search_sanad.noe = 2 Or Form_search_sanad.noe = 5) And Form_search_sanad.Visible = True) Or ((Form_search_sanad_kol.noe = 2 Or Form_search_sanad_kol.noe = 5) And Form_search_sanad_kol.Visible = True) Then
                        s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                    End If
                    If ((Form_search_sanad.noe = 3 Or Form_search_sanad.noe = 6) And Form_search_sanad.Visible = True) Or ((Form_search_sanad_kol.noe = 3 Or Form_search_sanad_kol.noe = 6) And Form_search_sanad_kol.Visible = True) Then
                        s2 = " and " & ClsFunction.toPersianSQL("name_t like N'%" & EscapedSearchText() & "%' ")
                    End If
                End If
                If ((Form_search_sanad.noe = 1 Or Form_search_sanad.noe = 4) And Form_search_sanad.Visible = True) Or ((Form_search_sanad_kol.noe = 1 Or Form_search_sanad_kol.noe = 4) And Form_search_sanad_kol.Visible = True) Then
                    db_kol_show()
                End If
                If ((Form_search_sanad.noe = 2 Or Form_search_sanad.noe = 5) And Form_search_sanad.Visible = True) Or ((Form_search_sanad_kol.noe = 2 Or Form_search_sanad_kol.noe = 5) And Form_search_sanad_kol.Visible = True) Then
                    db_moein_show()
                End If
                If ((Form_search_sanad.noe = 3 Or Form_search_sanad.noe = 6) And Form_search_sanad.Visible = True) Or ((Form_search_sanad_kol.noe = 3 Or Form_search_sanad_kol.noe = 6) And Form_search_sanad_kol.Visible = True) Then
                    db_tafsili_show()
                End If
                ' Modes 7 and 8 build their own name_m clause here because the assignment block
                ' above covers only modes 1 to 6.
                If ((Form_search_sanad.noe = 7 Or Form_search_sanad.noe = 8) And Form_search_sanad.Visible = True) Or ((Form_search_sanad_kol.noe = 7 Or Form_search_sanad_kol.noe = 8) And Form_search_sanad_kol.Visible = True) Then
                    If Trim(TextBox2.Text) = "" Then
                        s2 = ""
                    Else
                        s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & EscapedSearchText() & "%' ")
                    End If
                    markaz_hazine()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering either search box empties the other, so at most one of them holds text at a time.
    ''' </summary>
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub

    ''' <summary>
    ''' Pressing Enter on the grid goes through entakab, the same routine a row double-click uses.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Enter) Then
            entakab()
        End If
    End Sub

    ''' <summary>
    ''' A row double-click selects through entakab, matching the Enter key path.
    ''' </summary>
    Private Sub DataGridView1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs)
        entakab()
    End Sub

End Class
