Option Compare Text
''' <summary>
''' Form_Kh_Vosol_Filter: the filter of the received cheques that the collection window
''' (Form_Kh_Vosol1) and the payments' operations window (Form_Kh_PardakhtAmaliyat) list (F3 or
''' ToolStripButton4), after its siblings Form_Kh_Odat_Filter and Form_Kh_Nagd_Filter: the range of
''' bank accounts the cheques are at, from t9 (F1, the bank list of Form_entakhab_hasab_asli noe 1,
''' which also sets the "to" account) to t11 (F1, noe 2), with their names t10 and t12 and the
''' levels gb1..tb12 and gb2..tb22 the picker hands over. Show (ToolStripButton1) builds shart,
''' refreshes the open list and closes; the callers dispose the form, and "حذف فیلتر" empties shart.
''' </summary>
Public Class Form_Kh_Vosol_Filter
    Inherits System.Windows.Forms.Form

    Friend WithEvents t9 As TextBox
    Friend WithEvents t10 As TextBox
    Friend WithEvents t11 As TextBox
    Friend WithEvents t12 As TextBox
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Public shart As String = ""
    Public gb1 As String = ""
    Public kb1 As String = ""
    Public mb1 As String = ""
    Public tb1 As String = ""
    Public tb12 As String = ""
    Public gb2 As String = ""
    Public kb2 As String = ""
    Public mb2 As String = ""
    Public tb2 As String = ""
    Public tb22 As String = ""

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        t9 = FormParts.Field(row, "t9", "از حساب بانک (F1)", New TextBox With {.ReadOnly = True}, 100)
        t10 = FormParts.Field(row, "t10", "", New TextBox With {.ReadOnly = True}, 160)
        t11 = FormParts.Field(row, "t11", "تا حساب بانک (F1)", New TextBox With {.ReadOnly = True}, 100)
        t12 = FormParts.Field(row, "t12", "", New TextBox With {.ReadOnly = True}, 160)
        Dim bar As New ToolStrip With {.Dock = DockStyle.Top, .RightToLeft = RightToLeft.Yes}
        ToolStripButton1 = New ToolStripButton("نمایش") With {.Name = "ToolStripButton1"}
        ToolStripButton2 = New ToolStripButton("خروج") With {.Name = "ToolStripButton2"}
        bar.Items.AddRange(New ToolStripItem() {ToolStripButton1, ToolStripButton2})
        Controls.Add(bar)
        ClientSize = New Size(900, 120)
        Name = "Form_Kh_Vosol_Filter"
        Text = "فیلتر اسناد دریافتنی"
    End Sub

    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t9.KeyDown, t11.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = If(sender Is t9, 1, 2)
            Form_entakhab_hasab_asli.ShowDialog()
        End If
        If e.KeyCode = Keys.Enter And sender Is t9 Then t11.Focus()
    End Sub

    ''' <summary>
    ''' The bound on the cheques' bank account (code_g_bank .. code_t2_bank) read as an ordered tuple
    ''' down to its last level above zero: op "&gt;" for the lower bound, "&lt;" for the upper, the last
    ''' level taken inclusively; nothing when no level is set.
    ''' </summary>
    Private Function BankBound(ByVal op As String, ByVal ParamArray levels() As String) As String
        Dim cols() As String = {"code_g_bank", "code_k_bank", "code_m_bank", "code_t_bank", "code_t2_bank"}
        Dim last As Integer = -1
        For i As Integer = 0 To 4
            If Val(levels(i)) > 0 Then last = i
        Next
        If last < 0 Then Return ""
        Dim cond As String = cols(last) & " " & op & "= " & Val(levels(last))
        For i As Integer = last - 1 To 0 Step -1
            cond = "(" & cols(i) & " " & op & " " & Val(levels(i)) & " or (" & cols(i) & " = " & Val(levels(i)) & " and " & cond & "))"
        Next
        Return " and " & cond & " "
    End Function

    ''' <summary>Builds shart from the range, refreshes the list that is open and closes.</summary>
    Private Sub nomayesh()
        shart = ""
        ' The payments' operations list (PardakhtAmaliyat_show) has no bank columns.
        If Form_Kh_Vosol1.Visible = True Then
            shart = BankBound(">", gb1, kb1, mb1, tb1, tb12) & BankBound("<", gb2, kb2, mb2, tb2, tb22)
            Form_Kh_Vosol1.db_show()
        End If
        If Form_Kh_PardakhtAmaliyat.Visible = True Then Form_Kh_PardakhtAmaliyat.db_show()
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        nomayesh()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
End Class
