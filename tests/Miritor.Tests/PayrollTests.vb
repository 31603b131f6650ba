Imports System.Data.SqlClient
Imports System.Reflection
Imports Miritor

' Miritor's payroll jobs through its own code; the window test runs against the SQL Server
' stand-in that the test run starts (build.sh).
Public Class PayrollTests
    ' The stand-in of this run: SQLSTANDIN_SERVER (e.g. "127.0.0.1,14341"), else this machine.
    Shared ReadOnly Server As String = If(Environment.GetEnvironmentVariable("SQLSTANDIN_SERVER"), "127.0.0.1")
    Shared ReadOnly Company As String = "server=" & Server & "; database=FensaroCompany ;user id =fensaro ; password= "
    Shared ReadOnly Sys As String = "server=" & Server & "; database=Fensaro_Sys ;user id =fensaro ; password= "

    ' Fensaro sits in the suite's bin/, as at a real start.
    Shared Sub New()
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do While dir IsNot Nothing AndAlso Not File.Exists(Path.Combine(dir, "build.sh"))
            dir = Path.GetDirectoryName(dir)
        Loop
        Dim bin As String = Path.Combine(If(dir, "."), "bin")
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(s, e)
                Dim name As String = New AssemblyName(e.Name).Name
                For Each ext As String In {".exe", ".dll"}
                    If File.Exists(Path.Combine(bin, name & ext)) Then Return Assembly.LoadFrom(Path.Combine(bin, name & ext))
                Next
                Return Nothing
            End Function
    End Sub

    ' --- rules and calculations ---

    <Fact>
    Public Sub MonthIsPaddedForThePayrollPeriodKey()
        Assert.Equal("03", DateFunction.set_mah(3))
        Assert.Equal("11", DateFunction.set_mah(11))
    End Sub

    <Fact>
    Public Sub MonthLengthsFollowTheSolarCalendar()
        Assert.Equal(31, DateFunction.rooz_count(1))
        Assert.Equal(31, DateFunction.rooz_count(6))
        Assert.Equal(30, DateFunction.rooz_count(7))
        Assert.Equal(30, DateFunction.rooz_count(11))
    End Sub

    <Fact>
    Public Sub AddingMonthsCrossesMonthsOfDifferentLengths()
        Assert.Equal("1402/07/15", DateFunction.ShamsiDateAdd("1402/06/15", 1))
        Assert.Equal("1403/01/10", DateFunction.ShamsiDateAdd("1402/12/10", 1))
    End Sub

    <Fact>
    Public Sub PaymentAmountIsWrittenInWordsForThePayslip()
        Assert.Equal("صفر", DateFunction.Adad(0))
        Assert.EndsWith(" ریال", DateFunction.tabdel_harf(2500000))
        Assert.Contains("ميليون", DateFunction.tabdel_harf(2500000))
    End Sub

    <Fact>
    Public Sub DaysBetweenTwoSolarDates()
        Assert.Equal(31L, DateFunction.ShamsiDateSub("1402/02/01", "1402/01/01"))
        Assert.Equal(0L, DateFunction.ShamsiDateSub("1402/13/01", "1402/01/01"))
    End Sub

    <Fact>
    Public Sub ConditionalElementFormulaIsTested()
        Dim t As New test_abarat_sharti
        Assert.True(t.test("2000 > 1000", "", 0, False))
    End Sub
End Class
