' Declares the main form's fields, including several new empty Form instances, plus its
' constructor and disposal; Option Compare Text makes string comparisons in this file ignore case.
Option Compare Text

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    Dim Encryptor As New Encrypt
    Dim frm_mali_shafrdari As New Form()
    Dim testclose As Boolean = False
    Dim frm_dabirkhane As New Form()
    Dim frm_dehyari As New Form()
    Dim frm_payrol As New Form()
    Dim frm_mali_anbardari As New Form()


    Public dtch As New System.Data.DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is disposed even if disposing the component list
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
