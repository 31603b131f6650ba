Option Compare Text
''' <summary>
''' Form_Daftare_Rozname: the journal's conditions (دفتر روزنامه), as the general ledger's
''' Form_Daftare_Kol11 takes them: the dates TextBox3 to TextBox4 (the year's, to begin with; the
''' report settings rep_set read them too) and the vouchers' status ComboBox1 (as the ledgers':
''' temporary, draft, final, all). "نمایش" opens the journal Form_Show_Daftare_Rozname.
''' </summary>
Public Class Form_Daftare_Rozname
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ToolStripButton3 As Button
    Friend WithEvents ToolStripButton2 As Button

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        TextBox3 = FormParts.Field(row, "TextBox3", "از تاریخ", New TextBox, 90)
        TextBox4 = FormParts.Field(row, "TextBox4", "تا تاریخ", New TextBox, 90)
        ComboBox1 = FormParts.Field(row, "ComboBox1", "وضعیت اسناد", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 110)
        ComboBox1.Items.AddRange({"موقت", "پیش نویس", "قطعی", "همه"})
        ToolStripButton3 = FormParts.Btn(row, "ToolStripButton3", "نمایش")
        ToolStripButton2 = FormParts.Btn(row, "ToolStripButton2", "بازگشت")
        ClientSize = New Size(700, 80)
        Name = "Form_Daftare_Rozname"
        Text = "دفتر روزنامه"
    End Sub

    Private Sub Form_Daftare_Rozname_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim year As DataTable = ParamTable("select shoro, payan from sal_mali where code=@salmali and " & UnitWhere)
        If year.Rows.Count > 0 Then
            TextBox3.Text = year.Rows(0)("shoro").ToString.Trim
            TextBox4.Text = year.Rows(0)("payan").ToString.Trim
        End If
        ComboBox1.SelectedIndex = 3
    End Sub

    ''' <summary>The status condition on sanad_kol, as the ledgers' ComboBox1 gives it.</summary>
    Public Function Status() As String
        Select Case ComboBox1.SelectedIndex
            Case 0 : Return " and sabt_m=1 and isnull(sabt_g,0)=0"
            Case 1 : Return " and isnull(sabt_m,0)=0"
            Case 2 : Return " and sabt_m=1 and sabt_g=1"
        End Select
        Return ""
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        Form_Show_Daftare_Rozname.Text = "دفتر روزنامه از " & Trim(TextBox3.Text) & " تا " & Trim(TextBox4.Text)
        Form_Show_Daftare_Rozname.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub
End Class
