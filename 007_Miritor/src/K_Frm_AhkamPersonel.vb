''' <summary>
''' Declares a public class whose body here adds no members or behavior.
''' </summary>
Public Class K_Frm_AhkamPersonel

End Class
