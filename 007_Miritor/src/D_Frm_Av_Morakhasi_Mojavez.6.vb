' Computes the length of a leave request from the form's inputs. modate_morakhasi counts the days
' from start to end date inclusive, shows that total in TextBoxX8, and returns it minus the days
' in p_tagvim_rooz for this year and employee whose name_tatili is not N'هیچکدام'. jame_saat takes
' the from-time from the to-time and writes zero-padded hours and minutes.
Partial Public Class D_Frm_Av_Morakhasi_Mojavez
    Inherits System.Windows.Forms.Form

    Private Function modate_morakhasi() As Integer
        Dim tedad_rooz_mojavez As Integer = 0
        ' Dates are compared as text, so the order check holds only when both use the same
        ' fixed-width format; a bad or reversed range clears TextBoxX8 and returns 0.
        If Not IsDate(tabdil(Trim(date_end.Text))) Or Not IsDate(tabdil(Trim(date_start.Text))) Or Trim(date_start.Text) > Trim(date_end.Text) Then
            TextBoxX8.Text = ""
        Else
            dt = objDbfunctions.FunQry("SELECT count(*) FROM p_tagvim_rooz  WHERE  (salmali = '" & id_salmali & "') AND (code_estekhdam = '" & code_estekhdam_girande & "') AND (date_rooz BETWEEN '" & SqlLiteral(Trim(date_start.Text)) & "' AND '" & SqlLiteral(Trim(date_end.Text)) & "') AND (name_tatili <> N'هیچکدام')", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                If Trim(dt.Rows(0).Item(0).ToString) <> "" Then
                    ' With a day difference of 9 and 2 matching days, this gives 9 + 1 - 2 = 8.
                    tedad_rooz_mojavez = DateFunction.ShamsiDateSub(Trim(date_end.Text), Trim(date_start.Text)) + 1 - Val(dt.Rows(0).Item(0).ToString)
                End If
            Else
                tedad_rooz_mojavez = DateFunction.ShamsiDateSub(Trim(date_end.Text), Trim(date_start.Text)) + 1


            End If
            TextBoxX8.Text = DateFunction.ShamsiDateSub(Trim(date_end.Text), Trim(date_start.Text)) + 1
        End If
        Return tedad_rooz_mojavez
    End Function
    Private Shared Function SqlLiteral(ByVal value As String) As String
        If value Is Nothing Then Return ""
        ' Doubling single quotes keeps the date text inside its SQL string literal.
        Return value.Replace("'", "''")
    End Function
    Private Sub jame_saat()
        Dim tedad_saat As Integer = 0
        Dim dumb1 As Integer = 0
        Dim sa As Integer = 0
        Dim ta_saat As Integer = Val(hh_ta.Text)
        Dim ta_min As Integer = Val(mm_ta.Text)
        Dim ta_halat As Integer
        Dim az_saat As Integer = 0
        Dim az_saat1 As Integer = Val(hh_az.Text)
        Dim az_min As Integer = Val(mm_az.Text)
        Dim az_halat As Integer
        ta_halat = DateFunction.convert_to_Min(sa, ta_saat, ta_min)
        az_halat = DateFunction.convert_to_Min(az_saat, az_saat1, az_min)
        tedad_saat = ta_halat - az_halat
        dumb1 = 0
        ' A negative span blanks both boxes. A span of 105 minutes gives quotient 1 and remainder
        ' 45, shown as "01" and "45".
        If Math.DivRem(tedad_saat, 60, dumb1) < 0 Or tedad_saat < 0 Then
            jam_hh.Text = ""
            jam_mm.Text = ""
        Else
            jam_hh.Text = Math.DivRem(tedad_saat, 60, dumb1)
            jam_mm.Text = dumb1
            If Len(Trim(jam_hh.Text)) < 2 Then
                jam_hh.Text = "0" & Trim(jam_hh.Text)
            End If
            If Len(Trim(jam_mm.Text)) < 2 Then
                jam_mm.Text = "0" & Trim(jam_mm.Text)
            End If
        End If


    End Sub

End Class
