Imports System.Data.SqlClient

''' <summary>
''' Leave types carried over (انواع مرخصی of the leave carry-over): the leave types of the
''' employment type the carry-over shows; the rows chosen become its list of leave codes.
''' </summary>
Public Class F1_Frm_morakhasi_entegal
    Inherits F1_Frm_Picker

    Public Sub New()
        DataGridView1.MultiSelect = True
    End Sub

    Protected Overrides Function Query() As String
        Text = "انتقال مرخصی"
        Return "select code_morakhasi, name_karkard from p_av_moarefi_morakhasi where code_estekhdam=@code_estekhdam and" & Org & "order by code_morakhasi"
    End Function

    Protected Overrides Sub AddValues(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_estekhdam", CStr(Val(D_Frm_Av_Morakhasi_Entegal.code_estekhdam.Text)))
    End Sub

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        If frm_name <> "morakhasie_Entegal" Then Exit Sub
        Dim codes As New List(Of String)
        For Each row As DataGridViewRow In DataGridView1.SelectedRows
            codes.Add(Trim(row.Cells(0).Value & ""))
        Next
        If codes.Count = 0 Then codes.Add(code)
        D_Frm_Av_Morakhasi_Entegal.morakhasiha = String.Join(",", codes)
    End Sub
End Class
