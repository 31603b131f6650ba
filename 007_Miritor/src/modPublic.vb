''' <summary>Miritor's shared data object, as calriro's modPublic holds its own.</summary>
Public Module modPublic
    Public objDbfunctions As New ClsFunction
End Module
