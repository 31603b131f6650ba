Option Compare Text
' Toolbar, print-menu and keyboard handlers of Form_Kh_DaryaftListA, calling the form's own
' DbShow1, reset and printsotodeh1.
Partial Public Class Form_Kh_DaryaftListA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The designer makes the name filter as TextboxX_fensaro1, the box Form_Kh_DaryaftList filters
    ''' by; this form's code reads it as TextboxX_chekad1. One control: New points the second name at it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        TextboxX_chekad1 = TextboxX_fensaro1
    End Sub

    ''' <summary>
    ''' Load (بارگذاری): lists the people of the chosen income account.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        DbShow1()
    End Sub

    ''' <summary>
    ''' Remove filter (حذف فیلتر): back to the whole fiscal year and no account, with an empty list.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        reset()
        GridEX1.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Print (F7) and "contract with penalty" both print the current row's contract through
    ''' printsotodeh1, after the register dialog (number, date, name) that it reads.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click, چاپقراردادباجریمهToolStripMenuItem.Click
        If GridEX1.CurrentRow Is Nothing Then Exit Sub
        Form_Kh_Daryaft2PrintSotodeh.code_d = Form_Kh_DaryaftList.ReceiptOf(GridEX1)
        Form_Kh_Daryaft2PrintSotodeh.Noeprintsotodeh2 = 1
        Form_Kh_Daryaft2PrintSotodeh.ShowDialog()
        printsotodeh1()
    End Sub

    ''' <summary>
    ''' F1 in the income-account box opens the account picker, which fills t9/t10 and the codes and
    ''' reloads the list; Enter and Down go on to the date range.
    ''' </summary>
    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 1
            Form_entakhab_hasab_asli.ShowDialog()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If t11.Visible Then t11.Focus() Else If t1.Visible Then t1.Focus() Else GridEX1.Focus()
        End If
    End Sub

    Private Sub t11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t11.KeyDown
        If e.KeyCode = Keys.Up Then t9.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If t1.Visible Then t1.Focus() Else GridEX1.Focus()
        End If
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Up Then t9.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t2.Focus()
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        If e.KeyCode = Keys.Enter Then DbShow1()
    End Sub

End Class
