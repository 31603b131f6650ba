''' <summary>
''' The list of uploads ("لیست ارسال ها"): which villages of the chosen scope (IdDeh) have sent
''' their accounts to the central database (Ersal), for which year and when, the latest first.
''' </summary>
Public Class Frm_EntakhabGozareshErsali
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView

    Public Sub New()
        Text = "لیست ارسال ها"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        KeyPreview = True
        ClientSize = New Size(640, 420)
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.ReadOnly = True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.RowHeadersVisible = False
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Controls.Add(DataGridView1)
    End Sub

    Private Sub Frm_EntakhabGozareshErsali_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim scope As String = ""
        If IdDeh <> "0" Then scope = " where code_dy in (select code_dy from dehyariShow where Id='" & Replace(IdDeh, "'", "''") & "') "
        DataGridView1.DataSource = objDbfunctions.FunQry(" select code_a as [استان], code_sh as [شهرستان], code_b as [بخش], code_da as [دهستان], code_dy as [دهیاری], SalErsal as [سال], DateErsal as [تاریخ ارسال] from Ersal " & scope & " order by DateErsal desc ", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub Frm_EntakhabGozareshErsali_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
