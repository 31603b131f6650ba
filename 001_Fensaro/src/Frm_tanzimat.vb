Imports System.Data.SqlClient

''' <summary>
''' Program settings of the chosen company (shercat): the folder of the closing backup
''' (PatchBakUp), whether that backup is differential (BakupNoe) and compressed (BakupNoeF), and
''' the font the modules' reports use (cc1, N1; NameFont, SizeFont). dt_show loads them.
''' </summary>
Public Class Frm_tanzimat
    Inherits System.Windows.Forms.Form

    Friend WithEvents cc1 As New ComboBox
    Friend WithEvents N1 As New NumericUpDown
    Friend WithEvents t1 As New TextBox
    Friend WithEvents ButtonPath As New Button
    Friend WithEvents c1 As New CheckBox
    Friend WithEvents c2 As New CheckBox
    Friend WithEvents ButtonSave As New Button

    Public Sub New()
        Text = "تنظیمات"
        RightToLeft = RightToLeft.Yes
        RightToLeftLayout = True
        StartPosition = FormStartPosition.CenterScreen
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        KeyPreview = True
        ClientSize = New Size(460, 210)
        Dim y As Integer = 15
        For Each pair In New Object()() {New Object() {"مسیر پشتیبان", t1}, New Object() {"قلم گزارش", cc1}, New Object() {"اندازه قلم", N1}}
            Dim l As New Label With {.Text = CStr(pair(0)), .Location = New Point(340, y + 3), .Size = New Size(110, 20)}
            Dim c As Control = CType(pair(1), Control)
            c.Location = New Point(60, y)
            c.Size = New Size(270, 22)
            Controls.Add(l)
            Controls.Add(c)
            y += 32
        Next
        ButtonPath.Text = "..."
        ButtonPath.Location = New Point(15, 15)
        ButtonPath.Size = New Size(40, 22)
        c1.Text = "پشتیبان جزئی"
        c1.Location = New Point(230, y)
        c1.Size = New Size(200, 22)
        c2.Text = "فشرده سازی"
        c2.Location = New Point(230, y + 26)
        c2.Size = New Size(200, 22)
        ButtonSave.Text = "ثبت"
        ButtonSave.Location = New Point(15, y + 50)
        ButtonSave.Size = New Size(90, 28)
        cc1.DropDownStyle = ComboBoxStyle.DropDownList
        For Each f As FontFamily In FontFamily.Families
            cc1.Items.Add(f.Name)
        Next
        N1.Minimum = 6
        N1.Maximum = 36
        N1.Value = 10
        Controls.AddRange(New Control() {ButtonPath, c1, c2, ButtonSave})
    End Sub

    ''' <summary>Loads the chosen company's settings into the controls.</summary>
    Public Sub dt_show()
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry_Sys(" select * from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
        cc1.Text = "Tahoma"
        If dt.Rows.Count > 0 Then
            Dim r As DataRow = dt.Rows(0)
            t1.Text = r("PatchBakUp").ToString.Trim
            c1.Checked = r("BakupNoe").ToString.Trim = "1"
            c2.Checked = r("BakupNoeF").ToString.Trim = "1"
            If dt.Columns.Contains("NameFont") AndAlso r("NameFont").ToString.Trim <> "" Then
                If Not cc1.Items.Contains(r("NameFont").ToString.Trim) Then cc1.Items.Add(r("NameFont").ToString.Trim)
                cc1.Text = r("NameFont").ToString.Trim
            End If
            If dt.Columns.Contains("SizeFont") AndAlso Val(r("SizeFont").ToString) >= N1.Minimum And Val(r("SizeFont").ToString) <= N1.Maximum Then N1.Value = CDec(Val(r("SizeFont").ToString))
        End If
    End Sub

    Private Sub Frm_tanzimat_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        dt_show()
    End Sub

    Private Sub Frm_tanzimat_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.F4 Then sabt()
    End Sub

    Private Sub ButtonPath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonPath.Click
        Using d As New FolderBrowserDialog
            d.SelectedPath = t1.Text
            If d.ShowDialog = DialogResult.OK Then t1.Text = d.SelectedPath
        End Using
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSave.Click
        sabt()
    End Sub

    ''' <summary>Saves the settings for the chosen company.</summary>
    Private Sub sabt()
        If id_shercat = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If set_data.con_Sys.State = ConnectionState.Closed Then set_data.con_Sys.Open()
        Dim cmd As New SqlCommand(" update shercat set PatchBakUp=@PatchBakUp, BakupNoe=@BakupNoe, BakupNoeF=@BakupNoeF, NameFont=@NameFont, SizeFont=@SizeFont where id=@id ", set_data.con_Sys)
        cmd.Parameters.AddWithValue("@PatchBakUp", t1.Text.Trim)
        cmd.Parameters.AddWithValue("@BakupNoe", If(c1.Checked, "1", "0"))
        cmd.Parameters.AddWithValue("@BakupNoeF", If(c2.Checked, "1", "0"))
        cmd.Parameters.AddWithValue("@NameFont", cc1.Text.Trim)
        cmd.Parameters.AddWithValue("@SizeFont", CInt(N1.Value))
        cmd.Parameters.AddWithValue("@id", id_shercat)
        cmd.ExecuteNonQuery()
        Pmsgbox.ShowMessage(1, "اطلاعات ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub
End Class
