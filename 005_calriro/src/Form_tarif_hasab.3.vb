' Event handlers and reset routines for an account-definition form that works down a hierarchy of
' codes (code_g, code_k, code_m, code_t, code_t2) held in shared variables. A picker dialog or a
' reset routine sets those codes; each reset zeroes the codes below its own level, clears the
' entry fields and proposes the next free code as the table maximum plus one. That maximum is
' filtered by salmali and the code_a to code_dy values. TextBoxX14's visibility and MaxLength are
' recalculated from code_g, code_k and set_narmafzar whenever a level is reset or the box is
' entered.
Option Compare Text

Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports excel = Microsoft.Office.Interop.Excel

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user pick an account through a modal dialog and then reloads the code_k level list.
    ''' noe is 1 only while the dialog is open. The code_g the dialog leaves behind decides whether
    ''' a next code_k can be proposed.
    ''' </summary>
    Private Sub ButtonX3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        TextBoxX5.Clear()
        TextBoxX6.Clear()
        noe = 1
        Form_Entekhabe_Hesab.ShowDialog()
        noe = 0
        db_kol_show()
        Me.ActiveControl = TextBoxX2
        TextBoxX2.Focus()
        TextBoxX9.Clear()
        TextBoxX10.Clear()
        TextBoxX7.Clear()
        TextBoxX8.Clear()

        ' code_g below 1 means no group is chosen, so no code is proposed. Otherwise an existing
        ' maximum code_k of 12 under that group puts 13 in TextBoxX1.
        If code_g >= 1 Then
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_k) as max from kol_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " ", ClsFunction.DataType.Int16).ToString) + 1
        Else
            TextBoxX1.Clear()
        End If
        DataGridView3.DataSource = Nothing
        DataGridView4.DataSource = Nothing
        TextBoxX2.Clear()
        TextBoxX13.Clear()
    End Sub

    ''' <summary>
    ''' Same flow as ButtonX3, but one level deeper: it reloads the tafsili list and proposes the
    ''' next code_t under the chosen code_g, code_k and code_m.
    ''' </summary>
    Private Sub ButtonX6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        TextBoxX5.Clear()
        TextBoxX6.Clear()
        noe = 1
        Form_Entekhabe_Hesab.ShowDialog()
        noe = 0
        db_tafsli_show()
        Me.ActiveControl = TextBoxX2
        TextBoxX2.Focus()
        TextBoxX9.Clear()
        TextBoxX10.Clear()
        TextBoxX3.Clear()
        TextBoxX4.Clear()

        ' All three parent codes must be at least 1 before a next code_t can be computed. If any
        ' is missing, TextBoxX1 is left empty.
        If code_g < 1 Or code_k < 1 Or code_m < 1 Then
            TextBoxX1.Clear()
        Else
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_t) as max from tafsili_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
        End If
        DataGridView3.DataSource = Nothing
        DataGridView2.DataSource = Nothing
        TextBoxX2.Clear()
        TextBoxX13.Clear()

        ' The extra field LabelX11/TextBoxX14 is shown only for code_g 6 or 7, and only when
        ' NoeMali is not 4 and NoeVorod is not 1. It is cleared in every case and gets focus only
        ' when shown.
        If (code_g = 6 Or code_g = 7) Then
            If set_narmafzar.NoeMali <> 4 And set_narmafzar.NoeVorod <> 1 Then
                LabelX11.Visible = True
                TextBoxX14.Visible = True
            Else
                LabelX11.Visible = False
                TextBoxX14.Visible = False
            End If
        Else
            LabelX11.Visible = False
            TextBoxX14.Visible = False
        End If
        TextBoxX14.Clear()
        If TextBoxX14.Visible = True Then TextBoxX14.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub TextBoxX14_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX14.Enter
        ' And binds tighter than Or, so the condition reads NoeMali = 1, or NoeMali = 0 with
        ' SystemB set. salmali must also be 1399 or later. When the condition fails, MaxLength
        ' keeps its previous value.
        If salmali >= 1399 And (set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Then
            ' The tab index stands for the hierarchy level. For code_g 8 on tab 1 the limit
            ' depends on the typed code in TextBoxX1: 1 to 3 allow 6 characters and 4 upward allow
            ' 1. On tabs 2 to 4 it depends on code_k instead. For code_k 4 or more the limit is 3,
            ' 5 or 12 depending on the tab.
            If TabControl1.SelectedTabIndex = 1 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And Val(TextBoxX1.Text) < 4 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And Val(TextBoxX1.Text) > 3 Then TextBoxX14.MaxLength = 1
            End If
            If TabControl1.SelectedTabIndex = 2 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k < 4 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k > 3 Then TextBoxX14.MaxLength = 3
            End If
            If TabControl1.SelectedTabIndex = 3 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k < 4 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k > 3 Then TextBoxX14.MaxLength = 5
            End If
            If TabControl1.SelectedTabIndex = 4 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k < 4 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k > 3 Then TextBoxX14.MaxLength = 12
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by TextBoxX1, TextBoxX6 and TextBoxX14 so these fields accept only digits and
    ''' backspace. Every other key has its character replaced before it reaches the box.
    ''' </summary>
    Private Sub TextBoxX1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX1.KeyPress, TextBoxX6.KeyPress, TextBoxX14.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Top-level reset: zeroes every level code and reloads the group list. It also disables
    ''' ComboBoxEx2, which is enabled again only by the moein-level and deeper resets.
    ''' </summary>
    Public Sub reset_groh()
        code_g = 0
        code_k = 0
        code_m = 0
        code_t = 0
        db_goroh_show()
        TextBoxX1.Clear()
        TextBoxX2.Clear()
        TextBoxX13.Clear()
        TextBoxX6.Clear()
        TextBoxX5.Clear()
        TextBoxX7.Clear()
        TextBoxX8.Clear()
        TextBoxX9.Clear()
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        TextBoxX10.Clear()
        TextBoxX11.Clear()
        TextBoxX12.Clear()
        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = ""
        TextBoxX1.Focus()
        CheckBoxX7.Checked = False
        ComboBoxEx2.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns to the code_k level under the current code_g: zeroes code_k, code_m and code_t and
    ''' proposes the next code_k.
    ''' </summary>
    Public Sub reset_kol()
        code_k = 0
        code_m = 0
        code_t = 0
        TextBoxX6.Clear()
        TextBoxX5.Clear()
        ' Any failure of the max query is swallowed, which leaves TextBoxX1 as it was. The
        ' remaining clears still run.
        Try
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_k) as max from kol_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " ", ClsFunction.DataType.Int16).ToString) + 1
        Catch ex As Exception

        End Try

        TextBoxX2.Clear()
        TextBoxX13.Clear()
        TextBoxX7.Clear()
        TextBoxX8.Clear()
        TextBoxX9.Clear()
        TextBoxX10.Clear()
        TextBoxX11.Clear()
        TextBoxX12.Clear()
        ComboBoxEx1.Text = ""
        ' ComboBoxEx3 is reset to ComboItem9's text, not blank as in reset_groh.
        ComboBoxEx3.Text = Trim(ComboItem9.Text)
        TextBoxX2.Focus()
        CheckBoxX7.Checked = False
        ComboBoxEx2.Enabled = False
    End Sub

    ''' <summary>
    ''' Prepares entry of a new code_m under the current code_g and code_k. It proposes
    ''' max(code_m)+1 and sets TextBoxX14's length limit for the group.
    ''' </summary>
    Public Sub reset_moeinDeh()
        code_m = 0
        code_t = 0
        TextBoxX6.Clear()
        TextBoxX5.Clear()
        TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_m) as max from moein_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "", ClsFunction.DataType.Int16).ToString) + 1
        TextBoxX2.Clear()
        TextBoxX13.Clear()
        TextBoxX7.Clear()
        TextBoxX8.Clear()
        TextBoxX11.Clear()
        TextBoxX12.Clear()
        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = Trim(ComboItem9.Text)
        TextBoxX2.Focus()
        CheckBoxX7.Checked = False

        TextBoxX14.Clear()
        If TextBoxX14.Visible = True Then TextBoxX14.Focus()
        ' code_g 6 allows 5 characters when NoeMali is 5 and 4 otherwise. code_g 7 with code_k 1,
        ' 2 or 3 allows 5. Other combinations keep the previous MaxLength.
        If code_g = 6 Then
            If set_narmafzar.NoeMali = 5 Then
                TextBoxX14.MaxLength = 5
            Else
                TextBoxX14.MaxLength = 4
            End If
        End If
        If (code_g = 7) And (code_k = 1 Or code_k = 2) Then TextBoxX14.MaxLength = 5
        If code_g = 7 And code_k = 3 Then TextBoxX14.MaxLength = 5

        ' From this level down, ComboBoxEx2 is enabled and starts on its first item.
        ComboBoxEx2.Enabled = True
        ComboBoxEx2.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Prepares entry of a new code_t under code_g, code_k and code_m. It also zeroes code_t2,
    ''' since any second-level tafsili selection belonged to the previous code_t. It applies the
    ''' same TextBoxX14 limits as reset_moeinDeh.
    ''' </summary>
    Public Sub reset_tafsiliDeh()
        code_t = 0
        code_t2 = 0
        TextBoxX6.Clear()
        TextBoxX5.Clear()
        TextBoxX11.Clear()
        TextBoxX12.Clear()
        TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_t) as max from tafsili_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
        TextBoxX2.Clear()
        TextBoxX13.Clear()
        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = Trim(ComboItem9.Text)
        TextBoxX2.Focus()
        CheckBoxX7.Checked = False

        TextBoxX14.Clear()
        If TextBoxX14.Visible = True Then TextBoxX14.Focus()
        If code_g = 6 Then
            If set_narmafzar.NoeMali = 5 Then
                TextBoxX14.MaxLength = 5
            Else
                TextBoxX14.MaxLength = 4
            End If
        End If
        If (code_g = 7) And (code_k = 1 Or code_k = 2) Then TextBoxX14.MaxLength = 5
        If code_g = 7 And code_k = 3 Then TextBoxX14.MaxLength = 5

        ComboBoxEx2.Enabled = True
        ComboBoxEx2.SelectedIndex = 0

        ' Called last, after the codes and fields have been reset.
        reset_Form_tarif_hasab_Bank()
    End Sub

    ''' <summary>
    ''' Prepares entry of a new code_t2 under the full parent path including code_t. It proposes
    ''' max(code_t2)+1 from tafsili_hasab2.
    ''' </summary>
    Public Sub reset_tafsili2Deh()
        code_t2 = 0
        TextBoxX6.Clear()
        TextBoxX5.Clear()
        TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_t2) as max from tafsili_hasab2 where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_t=" & code_t & " and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
        TextBoxX2.Clear()
        TextBoxX13.Clear()
        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = Trim(ComboItem9.Text)
        TextBoxX2.Focus()
        CheckBoxX7.Checked = False

        TextBoxX14.Clear()
        If TextBoxX14.Visible = True Then TextBoxX14.Focus()
        If code_g = 6 Then
            If set_narmafzar.NoeMali = 5 Then
                TextBoxX14.MaxLength = 5
            Else
                TextBoxX14.MaxLength = 4
            End If
        End If
        If (code_g = 7) And (code_k = 1 Or code_k = 2) Then TextBoxX14.MaxLength = 5

        ' For code_g 7 with code_k 3, TextBoxX14 is prefilled from the parent tafsili row's
        ' code_boje.
        If code_g = 7 And code_k = 3 Then
            Dim chek As New DataTable
            ' This query matches the parent row by the same codes but compares them as quoted
            ' strings. It reads salmali from set_data.id_salmali.
            chek = objDbfunctions.FunQry(" SELECT code_boje  from tafsili_hasab  where  salmali='" & set_data.id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            TextBoxX14.MaxLength = 5
            Try
                ' The prefill is code_boje plus the proposed code_t2, for example 200 + 5 = 205.
                ' If no parent row exists, Rows(0) throws, the exception is swallowed and
                ' TextBoxX14 stays empty.
                TextBoxX14.Text = Val(chek.Rows(0).Item(0).ToString) + Val(TextBoxX1.Text)
                TextBoxX2.Focus()
            Catch ex As Exception

            End Try

        End If

        ComboBoxEx2.Enabled = True
        ComboBoxEx2.SelectedIndex = 0
        reset_Form_tarif_hasab_Bank()
    End Sub

    ''' <summary>
    ''' Blocks typing in ComboBoxEx1 and ComboBoxEx3, so their values change only by selecting from
    ''' the list.
    ''' </summary>
    Private Sub ComboBoxEx3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEx3.KeyPress, ComboBoxEx1.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Variant of reset_moeinDeh whose TextBoxX14 limits depend mainly on NoeMali and
    ''' system_daryaft and cover code_g 7 and 8.
    ''' </summary>
    Public Sub reset_moeinSh()
        code_m = 0
        code_t = 0
        TextBoxX6.Clear()
        TextBoxX5.Clear()

        TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_m) as max from moein_hasab where salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "", ClsFunction.DataType.Int16).ToString) + 1
        TextBoxX2.Clear()
        TextBoxX13.Clear()
        TextBoxX7.Clear()
        TextBoxX8.Clear()
        TextBoxX11.Clear()
        TextBoxX12.Clear()
        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = Trim(ComboItem9.Text)
        TextBoxX2.Focus()
        CheckBoxX7.Checked = False

        TextBoxX14.Clear()
        If TextBoxX14.Visible = True Then TextBoxX14.Focus()
        ' Inside this block, code_g 7 gets 2 characters unless NoeMali is 2. code_g 8 gets 1 for
        ' code_k 1 or 2, and 4 or 5 for code_k 3.
        If set_narmafzar.NoeMali <> -1 Or set_narmafzar.system_daryaft = True Then
            If code_g = 7 And set_narmafzar.NoeMali = 2 Then
                If set_narmafzar.NoeMali = 5 Then
                    TextBoxX14.MaxLength = 5
                Else
                    TextBoxX14.MaxLength = 4
                End If
            End If
            If code_g = 7 And set_narmafzar.NoeMali <> 2 Then TextBoxX14.MaxLength = 2
            If (code_g = 8) And (code_k = 1 Or code_k = 2) Then TextBoxX14.MaxLength = 1
            If code_g = 8 And (code_k = 3) Then
                If set_narmafzar.NoeMali = 5 Then
                    TextBoxX14.MaxLength = 5
                Else
                    TextBoxX14.MaxLength = 4
                End If
            End If
        End If

        ' This block runs after the one above and overrides it when NoeMali is 5. For example,
        ' code_g 7 first gets MaxLength 2, since NoeMali is not 2, and ends with 7.
        If set_narmafzar.NoeMali = 5 Then
            If code_g = 7 Then
                TextBoxX14.MaxLength = 7
            End If
            If code_g = 8 Then
                TextBoxX14.MaxLength = 5
            End If
        End If

        ComboBoxEx2.Enabled = True
        ComboBoxEx2.SelectedIndex = 0
    End Sub

End Class
