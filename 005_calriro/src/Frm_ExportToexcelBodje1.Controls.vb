''' <summary>
''' The form has no designer part; its export routines read the folder picker
''' (FolderBrowserDialog1), the amounts' scale (ComboBox9, whose index sets tagsim and zarb) and
''' the administrative-services choice of R_5_6A (R5). The constructor makes them as a designer
''' would, with the scale starting on rials so the routines never divide by a zero tagsim.
''' </summary>
Partial Public Class Frm_ExportToexcelBodje1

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
        R5.AutoSize = True
        R5.Location = New Point(12, 42)
        R5.Name = "R5"
        R5.TabIndex = 1
        R5.Text = "خدمات اداري"
        Controls.Add(ComboBox9)
        Controls.Add(R5)
        RightToLeft = RightToLeft.Yes
        ResumeLayout(False)
        PerformLayout()
        ComboBox9.SelectedIndex = 0
    End Sub
End Class
