''' <summary>
''' The individual monthly input's look-ups, as the correction window (F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi)
''' holds them: the staff valid in a month (personel_motabar_mahane) of an employment type, and the
''' month's first and last day.
''' </summary>
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2

    ''' <summary>First and last Shamsi day of month mah of year sal ("yyyy/mm/dd").</summary>
    Private Shared Sub MonthRange(ByVal sal As Integer, ByVal mah As Integer, ByRef first As String, ByRef last As String)
        Dim m As String = Format(mah, "00")
        first = sal & "/" & m & "/01"
        last = DateFunction.date_rooz(CStr(sal), m, "")
    End Sub

    Private Function Motabar(ByVal sal As Integer, ByVal mah As String, ByVal code_estekhdam As Integer) As DataTable
        Dim first As String = "", last As String = ""
        MonthRange(sal, CInt(Val(mah)), first, last)
        dt_p.Rows.Clear()
        sh_hokm = ""
        Return objDbfunctions.FunQry(" select code_p,name_k,olaviat,code_estekhdam,sh_hokm from personel_motabar_mahane('" & first & "','" & last & "') where " & _
                                     "code_estekhdam=" & code_estekhdam & s_code_p & s_name & " ", ClsFunction.DataType.DataTable)
    End Function

    ''' <summary>The first valid person matching the code/name filter becomes the current one (t6, t7).</summary>
    Public Function personel_motabar_entakhbi(ByVal sal As Integer, ByVal mah As String, ByVal code_estekhdam As Integer) As Boolean
        dt_p = Motabar(sal, mah, code_estekhdam)
        If dt_p.Rows.Count < 1 Then Return False
        t6.Text = Trim(dt_p.Rows(0)(0).ToString)
        sh_hokm = Trim(dt_p.Rows(0)(4).ToString)
        t7.Text = Trim(dt_p.Rows(0)(1).ToString)
        olaviat = Val(dt_p.Rows(0)(2).ToString)
        Return True
    End Function

    ''' <summary>The decree and name of the person in the filter; t7 is cleared when there is none.</summary>
    Public Function personel_motabar(ByVal sal As Integer, ByVal mah As String, ByVal code_estekhdam As Integer) As Boolean
        dt_p = Motabar(sal, mah, code_estekhdam)
        If dt_p.Rows.Count < 1 Then
            sh_hokm = ""
            t7.Text = ""
            Return False
        End If
        sh_hokm = Trim(dt_p.Rows(0)(4).ToString)
        t7.Text = Trim(dt_p.Rows(0)(1).ToString)
        olaviat = Val(dt_p.Rows(0)(2).ToString)
        Return True
    End Function

    ''' <summary>The chosen month's first and last day and its length.</summary>
    Private Sub set_mah()
        MonthRange(CInt(Val(t3.Text)), c1.SelectedIndex + 1, aval_mah, akhar_mah)
        count_mah = CInt(Val(Mid(akhar_mah, 9, 2)))
    End Sub
End Class
