''' <summary>
''' Form_entakhab_kala: the goods picker (انتخاب کالا) of this program, Form_select_kalaa.
''' </summary>
Public Class Form_entakhab_kala
    Inherits Form_select_kalaa
End Class
