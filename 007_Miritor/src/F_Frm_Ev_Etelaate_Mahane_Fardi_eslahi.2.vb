' Both personel_motabar functions turn a year and month into first and last day strings of the
' form year/month/day. They then query the personel_motabar_mahane table function for that range,
' filtered by employment code plus the s_name and s_code_p texts. The first row found fills dt_p,
' sh_hokm, olaviat and t7, and the selective variant also fills t6. The Boolean result tells
' whether any row matched. set_mah builds the same kind of range from c1 and t3 into aval_mah,
' akhar_mah and count_mah.
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi
    Inherits System.Windows.Forms.Form

    Public Function personel_motabar_entakhbi(ByVal sal As Integer, ByVal mah As String, ByVal code_estekhdam As Integer) As Boolean
        ' A one-digit month is zero-padded, so "8" becomes "08" in the date strings.
        If Val(mah) < 10 Then mah = "0" & mah

        Dim tarikh_payan_mah As String
        Dim tarikh_shoro_mah As String


        tarikh_shoro_mah = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "01")
        '**********berasi azash_chand_raz_darad
        Select Case Val(mah)
            Case Is < 7
                tarikh_payan_mah = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "31")
            Case 12 'esfand
                tarikh_payan_mah = DateFunction.date_rooz(Trim(sal.ToString), Trim(mah.ToString), "")
            Case Else
                tarikh_payan_mah = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "30")

        End Select

        personel_motabar_entakhbi = False
        dt_p.Rows.Clear()
        sh_hokm = ""
        ' s_name and s_code_p are appended straight after the employment code condition, so each
        ' must be empty or start with its own " and ..." clause.
        dt_p = objDbfunctions.FunQry(" select code_p,name_k,olaviat,code_estekhdam,sh_hokm from personel_motabar_mahane('" & tarikh_shoro_mah & "','" & tarikh_payan_mah & "') where " & _
                                     "code_estekhdam=" & code_estekhdam & s_name & s_code_p, ClsFunction.DataType.DataTable)
        ' Only the first row is used. With no match, the boxes are cleared and olaviat is reset to
        ' 0.
        If dt_p.Rows.Count > 0 Then
            personel_motabar_entakhbi = True
            t6.Text = Trim(dt_p.Rows(0)(0).ToString)
            sh_hokm = Trim(dt_p.Rows(0)(4).ToString)
            t7.Text = Trim(dt_p.Rows(0)(1).ToString)
            olaviat = Val(dt_p.Rows(0)(2).ToString)
        Else
            t6.Text = ""
            t7.Text = ""
            olaviat = 0
        End If

    End Function
    Public Function personel_motabar(ByVal sal As Integer, ByVal mah As String, ByVal code_estekhdam As Integer) As Boolean
        If Val(mah) < 10 Then mah = "0" & mah

        Dim tarikh_payan_mah As String
        Dim tarikh_shoro_mah As String


        tarikh_shoro_mah = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "01")
        '**********berasi azash_chand_raz_darad
        Select Case Val(mah)
            Case Is < 7
                tarikh_payan_mah = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "31")
            Case 12 'esfand
                tarikh_payan_mah = DateFunction.date_rooz(Trim(sal.ToString), Trim(mah.ToString), "")
            Case Else
                tarikh_payan_mah = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/" & "30")

        End Select

        personel_motabar = False
        dt_p.Rows.Clear()
        sh_hokm = ""
        dt_p = objDbfunctions.FunQry(" select code_p,name_k,olaviat,code_estekhdam,sh_hokm from personel_motabar_mahane('" & tarikh_shoro_mah & "','" & tarikh_payan_mah & "') where " & _
                                     "code_estekhdam=" & code_estekhdam & s_code_p & s_name & " ", ClsFunction.DataType.DataTable)
        ' Unlike the selective variant, t6 is not filled here, and olaviat keeps its old value
        ' when nothing matches.
        If dt_p.Rows.Count > 0 Then
            personel_motabar = True
            sh_hokm = Trim(dt_p.Rows(0)(4).ToString)
            t7.Text = Trim(dt_p.Rows(0)(1).ToString)
            olaviat = Val(dt_p.Rows(0)(2).ToString)
        Else
            sh_hokm = ""
            t7.Text = ""
        End If
    End Function
    Private Sub set_mah()
        ' c1's index is zero-based, so index 0 means month 1. Months 1 to 9 get a leading "0", so
        ' index 9 gives "/10/" without one.
        If c1.SelectedIndex + 1 < 7 Then
            aval_mah = Trim(t3.Text) & "/0" & Trim((c1.SelectedIndex + 1)).ToString & "/" & "01"
            akhar_mah = Trim(t3.Text) & "/0" & Trim((c1.SelectedIndex + 1)).ToString & "/" & "31"
            count_mah = 31
        End If
        If (c1.SelectedIndex + 1) > 6 And (c1.SelectedIndex + 1) < 10 Then
            aval_mah = Trim(t3.Text) & "/0" & Trim((c1.SelectedIndex + 1)).ToString & "/" & "01"
            akhar_mah = Trim(t3.Text) & "/0" & Trim((c1.SelectedIndex + 1)).ToString & "/" & "30"
            count_mah = 30
        End If
        If (c1.SelectedIndex + 1) > 9 And (c1.SelectedIndex + 1) < 12 Then
            aval_mah = Trim(t3.Text) & "/" & Trim((c1.SelectedIndex + 1)).ToString & "/" & "01"
            akhar_mah = Trim(t3.Text) & "/" & Trim((c1.SelectedIndex + 1)).ToString & "/" & "30"

            count_mah = 30
        End If

        If (c1.SelectedIndex + 1) = 12 Then
            aval_mah = Trim(t3.Text) & "/" & Trim((c1.SelectedIndex + 1)).ToString & "/" & "01"
            akhar_mah = DateFunction.date_rooz(Trim(t3.Text), Trim((c1.SelectedIndex + 1)).ToString, "")

            ' For month 12 the day count is read from the last two characters of the date_rooz
            ' result.
            count_mah = Val(Strings.Right(akhar_mah, 2))
        End If
    End Sub
End Class
