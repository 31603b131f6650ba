''' <summary>
''' Form_Search_Hesab: the account search (جستجوی حساب). Its form stands in Form_Search_HesabD, whose
''' designer names it Form_Search_Hesab; this class is that form under the name its callers use.
''' </summary>
Public Class Form_Search_Hesab
    Inherits Form_Search_HesabD
End Class
