Option Compare Text
''' <summary>
''' Form_Amare_MahaneDeh: the village's monthly statistics of revenue and expense (آمار درآمد و
''' هزینه), as Form_Amare_Mahane takes them: the period ComboBox3 (a month, a half, nine months, the
''' year, or the dates TextBox1/TextBox2), giving min_date/max_date; the range of general accounts
''' from TextBoxX7/TextBoxX5 to TextBoxX3/TextBoxX2 (code_g1/k1, code_g2/k2), picked with ButtonX5
''' and ButtonX1 in Form_Entekhabe_Hesab while noe is 1 or 2. "نمایش" (ToolStripButton3) opens
''' Form_Show_Amare_mahane, which reads them (procedure amar).
''' </summary>
Public Class Form_Amare_MahaneDeh
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBoxX7 As TextBox
    Friend WithEvents TextBoxX5 As TextBox
    Friend WithEvents ButtonX5 As Button
    Friend WithEvents TextBoxX3 As TextBox
    Friend WithEvents TextBoxX2 As TextBox
    Friend WithEvents ButtonX1 As Button
    Friend WithEvents ToolStripButton3 As Button
    Friend WithEvents ToolStripButton2 As Button
    Public min_date As String = ""
    Public max_date As String = ""
    Public code_g1 As String = ""
    Public code_k1 As String = ""
    Public code_g2 As String = ""
    Public code_k2 As String = ""
    Public noe As Integer ' a number, as the pickers compare it

    ' The last day of each month (Form_Amare_Mahane.date_s), and the spans of items 12 to 15.
    Private Shared ReadOnly Payan() As String = {"31", "31", "31", "31", "31", "31", "30", "30", "30", "30", "30", "29"}
    Private Shared ReadOnly Baze()() As Integer = {({1, 6}), ({7, 12}), ({1, 9}), ({1, 12})}

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        ComboBox3 = FormParts.Field(row, "ComboBox3", "دوره", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 100)
        ComboBox3.Items.AddRange({"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان ", "آذر", "دی", "بهمن", "اسفند", "نیمسال اول", "نیمسال دوم", "نه ماهه", "کل سال", "تاریخ"})
        TextBox1 = FormParts.Field(row, "TextBox1", "از تاریخ", New TextBox, 90)
        TextBox2 = FormParts.Field(row, "TextBox2", "تا تاریخ", New TextBox, 90)
        TextBoxX7 = FormParts.Field(row, "TextBoxX7", "از حساب", New TextBox With {.ReadOnly = True}, 60)
        TextBoxX5 = FormParts.Field(row, "TextBoxX5", "", New TextBox With {.ReadOnly = True}, 140)
        ButtonX5 = FormParts.Btn(row, "ButtonX5", "...")
        TextBoxX3 = FormParts.Field(row, "TextBoxX3", "تا حساب", New TextBox With {.ReadOnly = True}, 60)
        TextBoxX2 = FormParts.Field(row, "TextBoxX2", "", New TextBox With {.ReadOnly = True}, 140)
        ButtonX1 = FormParts.Btn(row, "ButtonX1", "...")
        ToolStripButton3 = FormParts.Btn(row, "ToolStripButton3", "نمایش")
        ToolStripButton2 = FormParts.Btn(row, "ToolStripButton2", "بازگشت")
        ClientSize = New Size(900, 120)
        Name = "Form_Amare_MahaneDeh"
        Text = "آمار درآمد و هزینه"
    End Sub

    Private Sub Form_Amare_MahaneDeh_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        code_g1 = "0" : code_k1 = "0" : code_g2 = "0" : code_k2 = "0"
        For Each t As TextBox In {TextBoxX2, TextBoxX3, TextBoxX5, TextBoxX7, TextBox1, TextBox2}
            t.Clear()
        Next
        ComboBox3.SelectedIndex = 0
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX5.Click, ButtonX1.Click
        noe = If(sender Is ButtonX5, 1, 2)
        Form_Entekhabe_Hesab.ShowDialog()
        noe = 0
    End Sub

    ''' <summary>The period's dates, in the year the fiscal year starts.</summary>
    Private Sub date_s()
        Dim i As Integer = ComboBox3.SelectedIndex
        If i = 16 Then
            min_date = Trim(TextBox1.Text) : max_date = Trim(TextBox2.Text)
            Exit Sub
        End If
        Dim sal As String = Mid(If(ParamValue("select shoro from sal_mali where code=@salmali and " & UnitWhere), set_data.date_roze).ToString.Trim, 1, 4)
        Dim az As Integer = If(i < 12, i + 1, Baze(i - 12)(0)), ta As Integer = If(i < 12, i + 1, Baze(i - 12)(1))
        min_date = sal & "/" & az.ToString("00") & "/01"
        max_date = sal & "/" & ta.ToString("00") & "/" & Payan(ta - 1)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        date_s()
        If Val(ParamValue("select count(*) from sanad1 where salmali=@salmali and isnull(sabt_m,0)<>1 and date_s between @az and @ta and " & UnitWhere, "@az", min_date, "@ta", max_date) & "") > 0 Then
            Pmsgbox.ShowMessage(1, "برخی اسناد ثبت نشده و ممکن است نتیجه گزارش اشتباه باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Form_Show_Amare_mahane.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub
End Class
