' Windows the payroll opens (or names) whose content nothing in the code shows: each holds only the
' members its callers use, under the title of the menu item that opens it.

''' <summary>Base of these windows: a titled, right-to-left dialog.</summary>
Public Class PayrollDialog
    Inherits System.Windows.Forms.Form

    Public Sub New()
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(480, 320)
    End Sub

    Protected Function AddText(ByVal label As String, ByVal box As Control, ByVal row As Integer) As Control
        Dim l As New Label
        l.Text = label
        l.SetBounds(360, 12 + row * 30, 110, 20)
        box.SetBounds(20, 10 + row * 30, 330, 22)
        Controls.Add(l)
        Controls.Add(box)
        Return box
    End Function
End Class

''' <summary>Chooses a group of related parties (noe 1: for the related-party accounts, 2: for their links).</summary>
Public Class Form_Entekhabe_groh_vabaste
    Inherits PayrollDialog
    Public noe As Integer
    Public Sub New()
        Text = "انتخاب گروه وابسته"
    End Sub
End Class

''' <summary>Chooses an account of the chart of accounts.</summary>
Public Class Form_Entekhabe_Hesab
    Inherits PayrollDialog
    Public Sub New()
        Text = "انتخاب حساب"
    End Sub
End Class

''' <summary>Loan payment voucher (date t2, description t7, amount t8, account t9).</summary>
Public Class M_Frm_As_Pardakht_Vam
    Inherits PayrollDialog
    Friend WithEvents t2 As New TextBox
    Friend WithEvents t7 As New TextBox
    Friend WithEvents t8 As New TextBox
    Friend WithEvents t9 As New TextBox
    Public Sub New()
        Text = "سند پرداخت وام"
        AddText("تاریخ", t2, 0) : AddText("شرح", t7, 1) : AddText("مبلغ", t8, 2) : AddText("حساب", t9, 3)
    End Sub
End Class

''' <summary>Loan instalment deduction voucher (date t2, description t7, amount t8, account t9).</summary>
Public Class M_Frm_As_Kasregeste_Vam
    Inherits PayrollDialog
    Friend WithEvents t2 As New TextBox
    Friend WithEvents t7 As New TextBox
    Friend WithEvents t8 As New TextBox
    Friend WithEvents t9 As New TextBox
    Public Sub New()
        Text = "سند کسر قسط وام"
        AddText("تاریخ", t2, 0) : AddText("شرح", t7, 1) : AddText("مبلغ", t8, 2) : AddText("حساب", t9, 3)
    End Sub
End Class

''' <summary>Staff of a benefits payment (employment type TextboxX_chekadAll2).</summary>
Public Class M_Frm_As_Pardakht_Hogog_Per1
    Inherits PayrollDialog
    Friend WithEvents TextboxX_chekadAll2 As New TextBox
    Public Sub New()
        Text = "پرسنل پرداخت مزایا"
        AddText("نوع استخدام", TextboxX_chekadAll2, 0)
    End Sub
    Public Sub dg2_show()
    End Sub
End Class

''' <summary>Savings-fund disk for Bank Melli (employment type te1; village council TDeh).</summary>
Public Class G_Frm_M_ListBankMelliPasAndaz
    Inherits PayrollDialog
    Friend WithEvents te1 As New TextBox
    Friend WithEvents TDeh As New TextBox
    Friend WithEvents LDeh As New Label
    Public Sub New()
        Text = "پس انداز"
        AddText("نوع استخدام", te1, 0)
        AddText("دهیاری", TDeh, 1)
    End Sub
End Class

Public Class Update_Db
    Inherits PayrollDialog
    Public Sub New()
        Text = "بروزرسانی پایگاه داده"
    End Sub
End Class

Public Class H_Frm_Pishfarz
    Inherits PayrollDialog
    Public Sub New()
        Text = "تعیین مقادیر پیش فرض"
    End Sub
End Class

Public Class Form_p_Tarif_Sanavat
    Inherits PayrollDialog
    Public Sub New()
        Text = "تعرفه سنوات"
    End Sub
End Class

Public Class M_Frm_As_Pardakht_Hogog_mazaya
    Inherits PayrollDialog
    Public Sub New()
        Text = "پرداخت مزایا"
    End Sub
End Class

Public Class M_Frm_As_Pardakht_Hogog_mazayaA
    Inherits PayrollDialog
    Public Sub New()
        Text = "پرداخت مزایا"
    End Sub
End Class

Public Class Frm_scanDeh
    Inherits PayrollDialog
    Public Sub New()
        Text = "اسکن"
    End Sub
End Class

''' <summary>The staff window's attachments (its ضمائم button, once the person is saved): the
''' attachments window on Table_P_zamayem, for the person the staff window shows.</summary>
Public Class Form_zamayem
    Inherits Form_zamayemDeh
    Public Sub New()
        FrmName = "اطلاعات پرسنلی"
        CodeRadif = Trim(C_Frm_Etlate_persnel12.TextBox1.Text)
    End Sub
End Class
