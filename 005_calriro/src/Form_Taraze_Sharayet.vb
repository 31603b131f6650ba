Option Compare Text
''' <summary>
''' The conditions of the related trial balances (Form_Taraze_Vabaste11, Form_Taraze_Vabaste_Hesab),
''' as the general trial balance Form_Taraze_Kol takes them and Form_Show_Taraz2.filter_preint reads
''' them: the voucher numbers TextBox1 to TextBox2 (when both are given) or the dates TextBox3 to
''' TextBox4 (the year's vouchers' to begin with), the vouchers' status ComboBox2 (temporary, draft,
''' final, all), the balance condition ComboBox29 and an amount range (two boxes each form names);
''' "نمایش" (ToolStripButton3) opens the two-, four-, six- or eight-column balance of ComboBox4.
''' </summary>
Public Class Form_Taraze_Sharayet
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox29 As ComboBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents ToolStripButton3 As Button
    Friend WithEvents ToolStripButton2 As Button
    Protected Row As FlowLayoutPanel
    Private ReadOnly amounts() As TextBox

    ''' <summary>az and ta name the amount range's boxes as the form's callers read them.</summary>
    Protected Sub New(ByVal az As String, ByVal ta As String)
        Row = FormParts.TopRow(Me)
        Row.FlowDirection = FlowDirection.RightToLeft
        TextBox1 = FormParts.Field(Row, "TextBox1", "از سند", New TextBox, 60)
        TextBox2 = FormParts.Field(Row, "TextBox2", "تا سند", New TextBox, 60)
        TextBox3 = FormParts.Field(Row, "TextBox3", "از تاریخ", New TextBox, 90)
        TextBox4 = FormParts.Field(Row, "TextBox4", "تا تاریخ", New TextBox, 90)
        amounts = {FormParts.Field(Row, az, "مانده از", New TextBox, 90), FormParts.Field(Row, ta, "تا", New TextBox, 90)}
        ComboBox2 = FormParts.Field(Row, "ComboBox2", "اسناد", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 110)
        ComboBox2.Items.AddRange({"اسناد موقت", "اسناد پيش نويس ", "اسناد دايم ", "كليه اسناد "})
        ComboBox29 = FormParts.Field(Row, "ComboBox29", "حسابها", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 110)
        ComboBox29.Items.AddRange({"مانده غير صفر", "مانده صفر", "همه حسابها"})
        ComboBox4 = FormParts.Field(Row, "ComboBox4", "تراز", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 90)
        ComboBox4.Items.AddRange({"چهار ستونی ", "دو ستونی", "شش ستونی", "هشت ستونی"})
        ToolStripButton3 = FormParts.Btn(Row, "ToolStripButton3", "نمایش")
        ToolStripButton2 = FormParts.Btn(Row, "ToolStripButton2", "بازگشت")
        ClientSize = New Size(900, 160)
    End Sub

    ''' <summary>The opening state, as Form_Taraze_Kol.reset leaves it: the year's dates, all vouchers, non-zero balances, four columns.</summary>
    Public Overridable Sub reset()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Text = If(ParamValue("select min(date_s) from sanad1 where salmali=@salmali and " & UnitWhere), "").ToString.Trim
        TextBox4.Text = If(ParamValue("select max(date_s) from sanad1 where salmali=@salmali and " & UnitWhere), "").ToString.Trim
        For Each t As TextBox In amounts
            t.Text = "0"
        Next
        ComboBox2.SelectedIndex = 3
        ComboBox29.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0
    End Sub

    Private Sub Form_Taraze_Sharayet_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        reset()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        Select Case ComboBox4.SelectedIndex
            Case 0 : Form_Show_Taraz4.ShowDialog()
            Case 1 : Form_Show_Taraz2.ShowDialog()
            Case 2 : Form_Show_Taraz6.ShowDialog()
            Case 3 : Form_Show_Taraz8.ShowDialog()
        End Select
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub
End Class
