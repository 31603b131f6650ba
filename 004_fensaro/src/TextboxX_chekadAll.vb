''' <summary>
''' The suite's text box under the name most forms give it. It is the same control as
''' TextboxX_fensaroAll (same TypeAll/NoeEjbariAll behaviour), so a field declared as
''' TextboxX_fensaroAll may hold it (not the other way round).
''' </summary>
Public Class TextboxX_chekadAll
    Inherits TextboxX_fensaroAll
End Class
