''' <summary>
''' The form has no designer part; its code reads the budget stage (c1), the budget form (c2),
''' the project code and name that Form_entakhab_hasabProge99 fills (t1, t2) and the preview
''' button (ToolStripButton9) on its strip (BindingNavigator1). The constructor makes them as
''' Form_Budget_Rep's designer makes its own, with the same lists, since both print through
''' Form_Budget_Rep.ChapBodje, and joins the form's handlers to them.
''' </summary>
Partial Public Class Form_Budget_Rep99

    Public Sub New()
        BindingNavigator1 = New System.Windows.Forms.BindingNavigator(False)
        ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        c1 = New System.Windows.Forms.ComboBox()
        c2 = New System.Windows.Forms.ComboBox()
        t1 = New Global.calriro.fensaroTexbox.TextboxX_fensaro()
        t2 = New Global.calriro.fensaroTexbox.TextboxX_fensaro()
        BindingNavigator1.SuspendLayout()
        SuspendLayout()
        BindingNavigator1.GripStyle = ToolStripGripStyle.Hidden
        BindingNavigator1.Items.Add(ToolStripButton9)
        BindingNavigator1.Name = "BindingNavigator1"
        BindingNavigator1.RightToLeft = RightToLeft.No
        ToolStripButton9.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripButton9.Name = "ToolStripButton9"
        ToolStripButton9.Text = "& پیش نمایش چاپ- F7"
        c1.DropDownStyle = ComboBoxStyle.DropDownList
        c1.Items.AddRange(New Object() {"بودجه پیشنهادی", "بودجه مصوب", "اصلاح و متمم پیشنهادی بودجه", "اصلاح و متمم مصوب بودجه", "فرم خالی"})
        c1.Location = New Point(275, 44)
        c1.Name = "c1"
        c1.Size = New Size(171, 21)
        c1.TabIndex = 0
        c2.DropDownStyle = ComboBoxStyle.DropDownList
        c2.Items.AddRange(New Object() {"1- درآمد ها و منابع تامین اعتبار  ", "2- جدول تعیین سهم اعتبارات جاری و عمرانی از درآمدها و منابع تامین اعتبار", "3- وظیفه خدمات اداری ", "4- وظیفه خدمات   ", "5- برآورد مجموع اعتبارات جاری", "6- برآورد اعتبار اجرای پروژه ها ، طرح ها و برنامه های وظیفه عمران ", "7- فرم مشخصات پروژه ها", "8- خلاصه کل درآمدها و اعتبارات                  "})
        c2.Location = New Point(19, 71)
        c2.Name = "c2"
        c2.Size = New Size(427, 21)
        c2.TabIndex = 1
        t1.Location = New Point(361, 98)
        t1.MaxLength = 6
        t1.Name = "t1"
        t1.ReadOnly = True
        t1.Size = New Size(85, 20)
        t1.TabIndex = 2
        t1.WatermarkText = "انتخاب با F1"
        t2.Enabled = False
        t2.Location = New Point(19, 98)
        t2.Name = "t2"
        t2.Size = New Size(343, 20)
        t2.TabIndex = 3
        ClientSize = New Size(466, 140)
        Controls.Add(t2)
        Controls.Add(t1)
        Controls.Add(c2)
        Controls.Add(c1)
        Controls.Add(BindingNavigator1)
        KeyPreview = True
        Name = "Form_Budget_Rep99"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        BindingNavigator1.ResumeLayout(False)
        BindingNavigator1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub
End Class
