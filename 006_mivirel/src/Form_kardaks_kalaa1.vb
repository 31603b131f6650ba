''' <summary>
''' The stock card (کاردکس کالا) of one item in one warehouse, up to a date: the menu opens it to
''' choose warehouse (TextBox6, F1 picks; its name in TextBox11), item (TextBox7, its code1 and
''' code2; F1 picks; its name in TextBox10), date (TextBox13) and goods or assets (ComboBox5), then
''' Show builds the card (kardaks) into the grid and Print hands it to the report kardekes_kala.
''' The documents build an item's card themselves (kardaks, BazsaziKala, BazsaziAmval) and, with
''' showprint, open this window on it.
''' </summary>
Partial Public Class Form_kardaks_kalaa1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox6 As New TextBox
    Friend WithEvents TextBox11 As New TextBox With {.ReadOnly = True}
    Friend WithEvents TextBox7 As New TextBox
    Friend WithEvents TextBox10 As New TextBox With {.ReadOnly = True}
    Friend WithEvents TextBox13 As New TextBox
    Friend WithEvents TextBox4 As New TextBox
    Friend WithEvents TextBox1 As New TextBox With {.ReadOnly = True}
    Friend WithEvents ComboBox5 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents Button1 As New Button With {.Text = "نمایش"}
    Friend WithEvents Button2 As New Button With {.Text = "چاپ"}
    Friend WithEvents DataGridView1 As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .Dock = DockStyle.Fill}
    Public c_g_k As String = ""
    Public c_m_k As String = ""
    Public t_m As Double
    Public m_v_m As Double
    Public NoeKalaAsli As Integer
    Public showprint As Boolean
    Public m_k_m As Double
    Public st1 As String = ""
    Public st2 As String = ""
    Public st3 As String = ""
    Public st4 As String = ""

    Public Sub New()
        Dim bala As New TableLayoutPanel With {.Dock = DockStyle.Top, .Height = 120, .ColumnCount = 6}
        ComboBox5.Items.AddRange(New Object() {"کالا", "اموال"})
        ComboBox5.SelectedIndex = 0
        For Each pair In New Object()() {New Object() {"انبار", TextBox6}, New Object() {"", TextBox11}, New Object() {"کالا", TextBox7}, New Object() {"", TextBox10},
                                         New Object() {"تا تاریخ", TextBox13}, New Object() {"نوع", ComboBox5}, New Object() {"حساب", TextBox4}, New Object() {"", TextBox1}}
            bala.Controls.Add(New Label With {.Text = CStr(pair(0)), .AutoSize = True})
            bala.Controls.Add(CType(pair(1), Control))
        Next
        bala.Controls.Add(Button1)
        bala.Controls.Add(Button2)
        Controls.Add(DataGridView1)
        Controls.Add(bala)
        Name = "Form_kardaks_kalaa1"
        Text = "کاردکس کالا"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
