Option Compare Text
Imports DevComponents.DotNetBar
Imports calriro.FunctionTable
Imports calriro.FunctionCrystal
Imports calriro.FunctionBudget
Imports Janus.Windows.GridEX
Imports System.Data.OleDb
Partial Public Class Form_Budget_Motamem_Hazine_Jari
    Dim sal As Integer = 0
    Dim sal_gagl As Boolean                      ' baraye nashan : 1 sal magabl pish bini shavad  0 no
    Dim sal_magabl As Boolean
    ''' <summary>
    ''' Booleans start False, so the form begins in add mode until this is set.
    ''' </summary>
    Dim sabt_form As Boolean                            ' baraye nashan: edit = true , add = false
    Dim flag As Boolean                          ' baraey inke 2etla be 2dastur baray safahaye gagl review bashad
    Dim i As Integer = 0       '------baraey register baraey taradod counter
    Dim s1 As String                'baraye print.mostaghim kodam ghayde entekhab shode 
    Dim s2 As String                'baraye print. sharh   "
    Dim jostajo As Boolean                ' true bargashtan 


    ''' <summary>
    ''' Code touching controls must come after InitializeComponent; the designer fields are Nothing
    ''' until it runs.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
