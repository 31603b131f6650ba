' The attachment form's context, which the Bravara registers set before they open it:
' FrmName and CodeRadif name the form and record the files belong to; HasId says the record has
' its code, HasRecordInDb that it is saved; OnlyShow opens the list read-only; sharh is the
' description of the file being added; SFormZamayem is the one attachment form.
Partial Public Class set_data
    Public Shared FrmName As String = ""
    Public Shared CodeRadif As String = ""
    Public Shared HasId As Boolean
    Public Shared HasRecordInDb As Boolean
    Public Shared OnlyShow As Boolean
    Public Shared sharh As String = ""
    Public Shared SFormZamayem As New Form_zamayemDeh
End Class
