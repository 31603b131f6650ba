' Option Compare Text makes string comparisons in this file ignore case. The form lets the user
' pick a main account and a subsidiary account through modal dialogs. It then checks the user's
' access restrictions in DatstrasiHesab before printing the ledger. The selected codes live in the
' public fields g, z and g1 through t12. noe is 1 only while the subsidiary picker is open.
Option Compare Text
Imports System.Data.OleDb
Imports calriro.Validation
Imports Janus.Windows
Partial Public Class Form_Daftare_Vabaste1
    Inherits System.Windows.Forms.Form

    Public g As Integer
    Public z As Integer


    Public noe As Integer  'noe=1 asel else hasabe moein
    ''' <summary>
    ''' g1, k1, m1, t1 and t12 are the five levels of the selected account code; g1 = 0 means no
    ''' account is selected.
    ''' </summary>
    Public g1 As Integer
    Public k1 As Integer
    Public m1 As Integer
    Public t1 As Integer
    Public t12 As Integer

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click

        noe = 1
        ' And binds tighter than Or, so this reads (NoeMali=1 and salmali>=1399) or (NoeMali=3 and
        ' salmali>=1402); for example NoeMali=3 with salmali=1401 falls to the Else branch.
        If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Or set_narmafzar.NoeMali = 3 And set_data.salmali >= 1402 Then

            ' Only when g1 equals CodeGHazine is Form_entakhab_hasab_vabaste1 used; every other
            ' case opens Form_entakhab_hasab_vabaste11.
            If (g1 = CodeGHazine) Then

                If (g1 > 0) Then

                    ' shart is an extra SQL condition on sanad2 built from all five codes; with g1
                    ' = 0 it is left unset and the dialog opens unfiltered.
                    Form_entakhab_hasab_vabaste1.shart = "and (sanad2.code_g='" & g1 & "' and sanad2.code_k='" & k1 & "' and  sanad2.code_m='" & m1 & "' and  sanad2.code_t='" & t1 & "' and sanad2.code_t2='" & t12 & "' )"
                End If

                Form_entakhab_hasab_vabaste1.ShowDialog()
                ' Clearing shart after the modal dialog closes keeps the next opening from
                ' inheriting this filter.
                Form_entakhab_hasab_vabaste1.shart = ""

            Else

                If (g1 > 0) Then

                    Form_entakhab_hasab_vabaste11.shart = "and (sanad2.code_g='" & g1 & "' and sanad2.code_k='" & k1 & "' and  sanad2.code_m='" & m1 & "' and  sanad2.code_t='" & t1 & "' and sanad2.code_t2='" & t12 & "' )"
                End If

                Form_entakhab_hasab_vabaste11.ShowDialog()
                Form_entakhab_hasab_vabaste11.shart = ""

            End If

        Else

            If (g1 > 0) Then

                Form_entakhab_hasab_vabaste11.shart = "and (sanad2.code_g='" & g1 & "' and sanad2.code_k='" & k1 & "' and  sanad2.code_m='" & m1 & "' and  sanad2.code_t='" & t1 & "' and sanad2.code_t2='" & t12 & "' )"
            End If

            Form_entakhab_hasab_vabaste11.ShowDialog()
            Form_entakhab_hasab_vabaste11.shart = ""


        End If
        noe = 0

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox2.Text = TextBox1.Text
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        ' TextBox6 must be filled by an account selection before printing.
        If Trim(TextBox6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            ' check daftar tarife shode
            Dim dv As New DataTable
            ' A row for this user matches if it names g with z, or g with code_v2=0, or the
            ' selected account at any level whose deeper codes are zero; e.g. a row with code_g=1,
            ' code_k=2, code_m=0 matches every account under g1=1, k1=2.
            dv = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(code, "'", "''") & "' and  (('" & Me.g & "'=code_v1 and '" & Me.z & "'=code_v2   ) or ('" & Me.g & "'=code_v1 and  code_v2=0 )  or (  '" & Me.g1 & "'>0 and  '" & Me.g1 & "'=code_g   and '" & Me.k1 & "'=code_k  and code_m=0 ) or (  '" & Me.g1 & "'>0 and  '" & Me.g1 & "'=code_g   and '" & Me.k1 & "'=code_k and '" & Me.m1 & "'=code_m and code_t=0 ) or (  '" & Me.g1 & "'>0 and  '" & Me.g1 & "'=code_g   and '" & Me.k1 & "'=code_k and '" & Me.m1 & "'=code_m  and '" & Me.t1 & "'=code_t and code_t>0 and code_t2=0 )or (  '" & Me.g1 & "'>0 and  '" & Me.g1 & "'=code_g   and '" & Me.k1 & "'=code_k and '" & Me.m1 & "'=code_m  and '" & Me.t1 & "'=code_t and '" & t12 & "'=code_t2 and code_t2>0 ))", ClsFunction.DataType.DataTable)
            ' Any matching row blocks viewing, so the rows act as restrictions.
            If dv.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            Form_Show_Dafater.print(False, False, "")
        End If


    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        noe = 0
        reset()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Failures to open the help page, such as a missing file, are silently ignored.
            System.Diagnostics.Process.Start(buffer & "\helpSh\Help_Shahrdari_files\Page5010.htm")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' Form_entakhab_hasab_asli.noe is 1 only for the duration of this modal dialog.
        Form_entakhab_hasab_asli.noe = 1
        Form_entakhab_hasab_asli.ShowDialog()
        Form_entakhab_hasab_asli.noe = 0
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        ' Editing TextBoxX1 discards the earlier selection, so printing is refused until an
        ' account is chosen again.
        g = 0 : z = 0 : TextBox5.Clear() : TextBox6.Clear()


    End Sub

    Private Sub TextBoxX1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        ' Any key pressed here moves focus to TextBox5.
        TextBox5.Focus()
    End Sub

End Class
