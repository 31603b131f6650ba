' Decides whether a requested leave still fits the employee's remaining entitlement for the chosen
' leave type. mande_gabel_estefade reads the leave settings for the current year and month from
' morakhasie_motabar and hands yearly leave to mande_gabel_estefade_salane. That function turns
' the ceiling and the reserve into minutes, subtracts the leave already recorded in the fiscal
' year and compares the rest with the request on the form. Both share the dt field and rely on
' id_salmali, code_estekhdam_girande, code_morakhasi and dRemoteDate being set before they are
' called.
Imports System.Data.SqlClient
Partial Public Class D_Frm_Av_Morakhasi_Mojavez
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the request in modat, jam_hh and jam_mm, in minutes, does not exceed what
    ''' is left for the fiscal year id_salmali. It returns False when the settings row is missing or
    ''' the request is larger.
    ''' </summary>
    Private Function mande_gabel_estefade_salane() As Boolean

        Dim bool As Boolean

        Dim shoro_sal, pordn_sal As String
        shoro_sal = "" : pordn_sal = ""
        ' The first four characters of the fiscal year's shoro give the year used to build the
        ' year's first and last dates.
        dt = objDbfunctions.FunQry("SELECT substring(shoro,1,4) as sal from p_sal_mali where code='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            shoro_sal = Trim(date_rooz(Trim(dt.Rows(0).Item(0).ToString), "01", "01"))
            pordn_sal = Trim(date_rooz(Trim(dt.Rows(0).Item(0).ToString), "12", ""))
        End If
        ' Slots 0 to 3 hold the ceiling, the reserve, the minutes already used and the minutes
        ' still available, all in minutes.
        Dim arr(0, 3) As Double

        Dim masraf_sal_gozashte As Integer
        ' For the current year the settings are read as of the current month, and for any other
        ' year as of month 12.
        If Val(Mid(shoro_sal, 1, 4)) = Val(Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)) Then
            dt = objDbfunctions.Exec_SP(2, "morakhasie_motabar", "@sal_rooz", Val(Mid(shoro_sal, 1, 4)), "@mah_rooz", Val(Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)), "", 0, "", "")
        Else
            dt = objDbfunctions.Exec_SP(2, "morakhasie_motabar", "@sal_rooz", Val(Mid(shoro_sal, 1, 4)), "@mah_rooz", 12, "", 0, "", "")
        End If

        Dim dv As DataView = dt.DefaultView
        ' dv is dt.DefaultView, so this filter also narrows the dt.DefaultView(0) reads that
        ' follow.
        dv.RowFilter = " code_estekhdam='" & code_estekhdam_girande & "' and code_morakhasi='" & code_morakhasi & "' "
        Try
            Dim day, hour, min As Integer
            day = Val(dt.DefaultView(0)("sagfe_m_rooz").ToString)
            hour = Val(dt.DefaultView(0)("sagfe_m_saat").ToString)
            min = Val(dt.DefaultView(0)("sagfe_m_dagige").ToString)
            ' Day, hour and minute values are converted into one minute total so they can be added
            ' and compared.
            arr(0, 0) = convert_to_Min(day, hour, min)

            min = Val(dt.DefaultView(0)("zakhire_m_rooz").ToString)
            hour = Val(dt.DefaultView(0)("zakhire_m_saat").ToString)
            day = Val(dt.DefaultView(0)("zakhire_m_dagige").ToString)
            arr(0, 1) = convert_to_Min(min, hour, day)
        Catch ex As Exception
            ' With no matching settings row, the index throws and the function leaves with its
            ' default value, False.
            Exit Function
        End Try
        Dim code_p_safe As String = Replace(Trim(Me.TextBox6.Text), "'", "''")
        ' The four UNION ALL branches cover earlier permits of this person and leave type, leaving
        ' out the record being edited: inside the year, starting in it and ending after, covering
        ' all of it, and starting before it and ending in it. Each branch counts the non-holiday
        ' calendar days that fall within the year.
        dt = objDbfunctions.FunQry("select  case when (start_date BETWEEN '" & shoro_sal & "' AND '" & pordn_sal & "') then  jam_rooz -  (SELECT  COUNT(*) AS tatilat  FROM  p_tagvim_rooz WHERE salmali = '" & id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' AND (date_rooz BETWEEN start_date AND end_date) AND    name_tatili <> N'هیچکدام') else '-100' end AS rooz_rafte,case when ( in_date BETWEEN '" & shoro_sal & "' AND '" & pordn_sal & "') then sub_to_min else '0' end as sub_to_min, start_date, end_date, 'True' AS dar_yek_sal   FROM    dbo.p_morakhasi_mojavez_show mojavez where (code_p = N'" & code_p_safe & "')" & "and shomare<> '" & Val(Me.TextBox5.Text) & "' and (code_morakhasi = '" & code_morakhasi & "') and (((start_date BETWEEN '" & shoro_sal & "' and '" & pordn_sal & "' ) and (end_date BETWEEN '" & shoro_sal & "' and '" & pordn_sal & "' )) or in_date BETWEEN '" & shoro_sal & "' and '" & pordn_sal & "' ) UNION ALL  SELECT   (SELECT  COUNT(*) AS tatilat FROM p_tagvim_rooz WHERE  salmali = '" & id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' AND (date_rooz BETWEEN start_date AND '" & pordn_sal & "') AND name_tatili <> N'هیچکدام') AS rooz_rafte,'0' as sub_to_min,start_date, '" & pordn_sal & "' as end_date, 'False0--...>' AS dar_yek_sal   FROM    dbo.p_morakhasi_mojavez_show mojavez where (code_p = N'" & code_p_safe & "') and shomare<> '" & Val(Me.TextBox5.Text) & "' and (code_morakhasi = '" & code_morakhasi & "') and (start_date BETWEEN '" & shoro_sal & "' and '" & pordn_sal & "' ) and (end_date>'" & pordn_sal & "')  UNION ALL  SELECT   (SELECT  COUNT(*) AS tatilat FROM p_tagvim_rooz WHERE  salmali = '" & id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' AND (date_rooz BETWEEN '" & shoro_sal & "' AND '" & pordn_sal & "') AND name_tatili <> N'هیچکدام') AS rooz_rafte,'0' as sub_to_min, '" & shoro_sal & "' as start_date, '" & pordn_sal & "' as end_date, 'False<...>' AS dar_yek_sal   FROM    dbo.p_morakhasi_mojavez_show mojavez where (code_p = N'" & code_p_safe & "') and shomare<> '" & Val(Me.TextBox5.Text) & "' and (code_morakhasi = '" & code_morakhasi & "') and (start_date <'" & shoro_sal & "') and (end_date>'" & pordn_sal & "')  UNION ALL  SELECT  (SELECT   COUNT(*) AS tatilat FROM p_tagvim_rooz WHERE  salmali = '" & id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' AND (date_rooz BETWEEN '" & shoro_sal & "' AND end_date) AND name_tatili <> N'هیچکدام') AS rooz_rafte,'0' as sub_to_min, '" & shoro_sal & "' as start_date,end_date, 'False<...---0' AS dar_yek_sal   FROM    dbo.p_morakhasi_mojavez_show mojavez where (code_p = N'" & code_p_safe & "') and shomare<> '" & Val(Me.TextBox5.Text) & "' and (code_morakhasi = '" & code_morakhasi & "')  and (end_date BETWEEN '" & shoro_sal & "' and '" & pordn_sal & "' ) and (start_date<'" & shoro_sal & "') ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Dim str_dar_yek_sal As String
            For j As Integer = 0 To dt.Rows.Count - 1
                str_dar_yek_sal = (Trim(dt.Rows(j).Item(4).ToString))
                Select Case str_dar_yek_sal

                    Case "True"
                        ' A -100 marks a permit whose start_date is outside the year, so only its
                        ' minutes in sub_to_min are counted.
                        If Trim(dt.Rows(j).Item(0).ToString) = "-100" Then
                            arr(0, 2) = arr(0, 2) + Val(dt.Rows(j).Item(1).ToString)
                        Else
                            ' Days are working days, found as jam_rooz minus the holidays in the
                            ' range, with sub_to_min added as extra minutes.
                            arr(0, 2) = arr(0, 2) + convert_to_Min(Val(dt.Rows(j).Item(0).ToString), 0, Val(dt.Rows(j).Item(1).ToString))
                        End If

                    Case "False<...---0", "False0--...>", "False<...>"
                        ' Days within the year are ShamsiDateSub(end, start) plus one, minus the
                        ' holiday count. For a clipped range of 10 days with 2 holidays, this
                        ' counts 8 days.
                        arr(0, 2) = arr(0, 2) + convert_to_Min(Val(ShamsiDateSub(Trim(dt.Rows(j).Item(3).ToString), Trim(dt.Rows(j).Item(2).ToString)) + 1 - Val(dt.Rows(j).Item(0).ToString)), 0, 0)

                End Select

            Next
        End If

        ' For the current or a later year everything left is available. For an earlier year it is
        ' capped by the reserve, so with a ceiling of 1000, 200 used and a reserve of 500, only
        ' 500 remains.
        If Val(Mid(shoro_sal, 1, 4)) >= Val(Mid(Trim(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), 1, 4)) Then
            arr(0, 3) = arr(0, 0) - arr(0, 2)
        Else
            If arr(0, 0) - arr(0, 2) > arr(0, 1) Then
                arr(0, 3) = arr(0, 1)
            Else
                arr(0, 3) = arr(0, 0) - arr(0, 2)
            End If
        End If
        ' masraf_sal_gozashte starts at 0, so it takes the value of arr(0, 3), converted to
        ' Integer.
        masraf_sal_gozashte = masraf_sal_gozashte + arr(0, 3)


        ' A request exactly equal to the remaining minutes is still allowed.
        If convert_to_Min(Val(Me.modat.Text), Val(Me.jam_hh.Text), Val(Me.jam_mm.Text)) > masraf_sal_gozashte Then
            bool = False
        Else
            bool = True
        End If
        Return bool
    End Function
    Private Function mande_gabel_estefade() As Boolean
        Dim dt_m_gabli As New DataTable
        ' The year and the two-digit month are taken from tabdil's date string for dRemoteDate.
        dt_m_gabli = objDbfunctions.Exec_SP(2, "morakhasie_motabar", "@sal_rooz", Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4), "@mah_rooz", Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2), "", 0, "", "")
        Dim dv As DataView = dt_m_gabli.DefaultView
        dv.RowFilter = " code_estekhdam='" & code_estekhdam_girande & "' and code_morakhasi='" & code_morakhasi & "' "
        ' If the employee has no settings for this leave type, the request is refused.
        If dv.Count = 0 Then
            Return False
        End If
        ' Leave measured as "سالانه" (yearly) goes through the fiscal-year check, and any other
        ' measure goes through mande_gabel_estefade_mahane.
        If Trim(dt_m_gabli.DefaultView(0)("megyas").ToString) = "سالانه" Then
            Return mande_gabel_estefade_salane()
        Else
            Return mande_gabel_estefade_mahane()
        End If


    End Function



End Class
