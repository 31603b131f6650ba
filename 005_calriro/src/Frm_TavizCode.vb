' A form where the user enters a "from" pair (T1, T2) and a "to" pair (T3, T4). Enter moves focus
' from T1 to T3 and then to ToolStripButton2. F1 in T1 or T3 opens Form_Search_Hesab modally after
' storing in Noe which box asked. ToolStripButton2 shows an error when both pairs are equal. Load
' zeroes all fourteen integer fields and clears the boxes; Option Compare Text makes the string
' comparisons case-insensitive.
Option Compare Text

Public Class Frm_TavizCode
    Public g1 As Integer
    Public k1 As Integer
    Public m1 As Integer
    Public t11 As Integer
    Public t21 As Integer
    Public v11 As Integer
    Public v21 As Integer
    Public g2 As Integer
    Public k2 As Integer
    Public m2 As Integer
    Public t12 As Integer
    Public t22 As Integer
    Public v12 As Integer
    Public v22 As Integer

    ''' <summary>
    ''' Set to 1 from T1 or 2 from T3 just before the search dialog opens and not reset here, so it
    ''' holds the box that last pressed F1.
    ''' </summary>
    Public Noe As Integer


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()

    End Sub

    Private Sub T1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles T1.KeyDown
        ' KeyCode 13 is Enter, so Enter in T1 jumps straight to T3, skipping T2.
        If e.KeyCode = 13 Then
            T3.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Noe = 1
            Form_Search_Hesab.ShowDialog()
        End If

    End Sub

    Private Sub T3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles T3.KeyDown
        ' KeyCode 38 is the Up arrow, which sends focus back to T1.
        If e.KeyCode = 38 Then
            T1.Focus()
        End If
        If e.KeyCode = 13 Then
            ' Making the navigator the active control first lets Select put keyboard focus on its
            ' button.
            Me.ActiveControl = Me.BindingNavigator1
            ToolStripButton2.Select()
        End If
        If e.KeyCode = Keys.F1 Then
            Noe = 2
            Form_Search_Hesab.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' And evaluates both comparisons, and each value is trimmed, so " 12" matches "12"; the
        ' error shows only when T1 equals T3 and T2 equals T4.
        If T1.Text.Trim = T3.Text.Trim And T2.Text.Trim = T4.Text.Trim Then
            Pmsgbox.ShowMessage(1, "حساب از و حساب تا نمی توانند برابر باشند", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
            Exit Sub
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Frm_TavizCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g1 = 0
        k1 = 0
        m1 = 0
        t11 = 0
        t12 = 0
        v11 = 0
        v12 = 0

        g2 = 0
        k2 = 0
        m2 = 0
        t21 = 0
        t22 = 0
        v21 = 0
        v22 = 0

        T1.Clear()
        T2.Clear()
        T3.Clear()
        T4.Clear()

        T1.Focus()
    End Sub
End Class
