''' <summary>
''' The form has no designer part; its export routines read the folder picker
''' (FolderBrowserDialog1), the amounts' scale (ComboBox9, whose index sets tagsim and zarb) and
''' the administrative-services choice of R_5_6A (R5). The constructor makes them as a designer
''' would, with the scale starting on rials so the routines never divide by a zero tagsim.
''' One button per export routine, labelled with the name its workbooks are saved under, starts
''' it; R5 (with a partner for the other services branch) stands beside the services button and
''' R9 to R12, which pick R_9A's report, beside R_9A's button.
''' </summary>
Partial Public Class Frm_ExportToexcelBodje1

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button

    Public Sub New()
        FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        ComboBox9 = New System.Windows.Forms.ComboBox()
        R5 = New System.Windows.Forms.RadioButton()
        SuspendLayout()
        ' Index order as ComboBox9_SelectedIndexChanged reads it: divide by 1, 1000, 1000000,
        ' then multiply by 1000, 1000000.
        ComboBox9.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBox9.Items.AddRange(New Object() {"ریال", "هزار ریال", "میلیون ریال", "ضرب در 1000", "ضرب در 1000000"})
        ComboBox9.Location = New Point(12, 12)
        ComboBox9.Name = "ComboBox9"
        ComboBox9.Size = New Size(160, 21)
        ComboBox9.TabIndex = 0
        R5.Name = "R5"
        R5.TabIndex = 1
        R5.Text = "خدمات اداري"
        Button1 = AddButton(1, "بودجه مصوب عمران")
        Button2 = AddButton(2, "بودجه مصوب درآمد")
        Button3 = AddButton(3, "اصلاحيه خدمات")
        Button4 = AddButton(4, "اصلاحيه عمران")
        Button5 = AddButton(5, "اصلاحيه درآمد")
        Button6 = AddButton(6, "اصلاحيه درآمد (همه دهیاری ها)")
        Button7 = AddButton(7, "عملکرد بودجه")
        ' The services workbook is R5's administrative services or, unchecked, the other services.
        Dim services As New RadioButton With {.Text = "خدمات", .Checked = True}
        AddChoices(Button3, R5, services)
        R9.Text = "خدمات اداري"
        R10.Text = "خدمات"
        R11.Text = "عمران"
        R12.Text = "درآمد"
        R9.Checked = True
        AddChoices(Button7, R9, R10, R11, R12)
        Controls.Add(ComboBox9)
        ClientSize = New Size(560, 300)
        StartPosition = FormStartPosition.CenterScreen
        Text = "ارسال به ایکسل"
        RightToLeft = RightToLeft.Yes
        ResumeLayout(False)
        PerformLayout()
        ComboBox9.SelectedIndex = 0
    End Sub

    Private Function AddButton(ByVal row As Integer, ByVal title As String) As Button
        Dim b As New Button With {.Text = title, .Location = New Point(12, 8 + 34 * row), .Size = New Size(230, 28)}
        Controls.Add(b)
        Return b
    End Function

    ''' <summary>Radio buttons on a panel of their own beside a button, so each set is chosen apart.</summary>
    Private Sub AddChoices(ByVal beside As Button, ByVal ParamArray choices() As RadioButton)
        Dim p As New FlowLayoutPanel With {.Location = New Point(250, beside.Top), .Size = New Size(300, 28)}
        For Each c As RadioButton In choices
            c.AutoSize = True
            p.Controls.Add(c)
        Next
        Controls.Add(p)
    End Sub

    ''' <summary>The year the workbooks name (sal) is the fiscal year chosen when the form opens.</summary>
    Private Sub Frm_ExportToexcelBodje1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        sal = set_data.salmali
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        R_3A()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        R_4()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        R_5_6A()
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        R_7A()
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        R_8()
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        R_8A()
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        R_9A()
    End Sub
End Class
