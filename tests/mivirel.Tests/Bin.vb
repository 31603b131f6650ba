Imports System.Reflection

''' <summary>mivirel runs beside the suite's other parts in bin/ (Fensaro, calriro, the text box), as at a real start.</summary>
Module Bin
    Private hooked As Boolean
    ''' <summary>The program folder, bin/, where the programs run from.</summary>
    Public Folder As String

    Sub Hook()
        If hooked Then Return
        hooked = True
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do While dir IsNot Nothing AndAlso Not File.Exists(Path.Combine(dir, "build.sh"))
            dir = Path.GetDirectoryName(dir)
        Loop
        Bin.Folder = Path.Combine(If(dir, "."), "bin")
        Dim folder As String = Bin.Folder
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(s, e)
                Dim name As String = New AssemblyName(e.Name).Name
                For Each ext As String In {".exe", ".dll"}
                    If File.Exists(Path.Combine(folder, name & ext)) Then Return Assembly.LoadFrom(Path.Combine(folder, name & ext))
                Next
                Return Nothing
            End Function
    End Sub
End Module
