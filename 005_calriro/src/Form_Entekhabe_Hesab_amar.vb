''' <summary>
''' Form_Entekhabe_Hesab_amar: the account picker of the monthly statistics (Form_Amare_Mahane's
''' ButtonX5 and ButtonX1, noe 1 and 2): the general-account picker Form_Entekhabe_Hesab_koli
''' already lists the accounts for that form and fills its range (TextBoxX7/X5, TextBoxX3/X2,
''' code_g1/k1, code_g2/k2), so it is that picker.
''' </summary>
Public Class Form_Entekhabe_Hesab_amar
    Inherits Form_Entekhabe_Hesab_koli

    Public Sub New()
        Name = "Form_Entekhabe_Hesab_amar"
    End Sub
End Class
