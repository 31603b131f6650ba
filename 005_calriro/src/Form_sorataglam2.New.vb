Partial Public Class Form_sorataglam2

    ''' <summary>
    ''' The totals boxes the designer creates as TextboxX_chekad1 to 6 (net, discount, value added,
    ''' payable, amount, count) are the ones the code reads and writes as TextboxX_fensaro1 to 6.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        TextboxX_fensaro1 = TextboxX_chekad1
        TextboxX_fensaro2 = TextboxX_chekad2
        TextboxX_fensaro3 = TextboxX_chekad3
        TextboxX_fensaro4 = TextboxX_chekad4
        TextboxX_fensaro5 = TextboxX_chekad5
        TextboxX_fensaro6 = TextboxX_chekad6
    End Sub
End Class
