''' <summary>
''' mivirel's shared state: the data layer every form queries through, the fiscal year shown in the
''' main window, the company name and print options read at start (Form_main.Form2_Shown).
''' </summary>
Public Module modPublic
    Public objDbfunctions As New ClsFunction
    ''' <summary>Code of the fiscal year shown (sal_mali.code).</summary>
    Public codesalmali As String = ""
    ''' <summary>The fiscal year as the main window shows it; the name starts at character 11.</summary>
    Public namesalmali As String = ""
    Public sal As String = ""
    ''' <summary>The company name from sharcat.</summary>
    Public nameshekat As String = ""
    ''' <summary>Decimal places of quantities and of unit prices in prints (sabt_asnad).</summary>
    Public TadadAshar As Integer
    Public TadadMablagVahed As Integer
    ''' <summary>The signed-in user's vorod.Flag, counted up at each sign-in.</summary>
    Public FlagKarbar As Integer
    ''' <summary>1 while the opening-balance date is still to be asked once.</summary>
    Public voroddate_moj_aval_dore_one_time As Integer

    ''' <summary>A Shamsi date "yyyy/mm/dd" as the Gregorian "yyyy/MM/dd"; "" when it is no date.</summary>
    Public Function ShamsiToMiladi(ByVal shamsi As String) As String
        Return Global.fensaro.shamsi_to_miliadi.tabdil(shamsi)
    End Function
End Module
