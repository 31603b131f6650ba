' Validates the date typed into t2 and resets or toggles the linked input fields when ch1 changes
' state. date1 reads the fiscal-year row from sal_mali and the nearest earlier and later dates in
' pardakht1, filtered by the same set_data values. It returns True when the date may be used.
' set_ch clears or enables text boxes and resets the integer code fields, then calls sabt1 in both
' branches. Option Compare Text makes the plain string comparisons in date1 use text ordering
' rather than binary ordering.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public code fields for the receiving side; set_ch resets them to 0 when ch1 is unchecked.
    ''' </summary>
    Public code_gv_daryaftkonande, code_zv_daryaftkonande, code_m1_daryaftkonande, code_m2_daryaftkonande, code_m3_daryaftkonande As Integer
    ''' <summary>
    ''' Set back to 0 together with code_zv_daramad by set_ch when ch1 is unchecked.
    ''' </summary>
    Public code_gv_daramad As Integer
    Public code_zv_daramad As Integer
    ''' <summary>
    ''' Returns False when the date is malformed, when it is outside the fiscal year, or when the
    ''' user answers No to the future-date prompt. That last case falls through every branch to End
    ''' Function with the default False. All other paths inside the fiscal-year range return True.
    ''' </summary>
    Private Function date1() As Boolean
        ' The check applies only when noepay is 1; any other value accepts the date without
        ' querying.
        If noepay <> 1 Then
            Return True
        End If
        ' Exit Function here leaves the default return value False.
        If IsDate(shamsi_to_miliadi.tabdil(t2.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If
        Dim adp As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        adp.SelectCommand = New SqlClient.SqlCommand
        adp.SelectCommand.Connection = calriro.ClsFunction.setcon()
        ' Each If(x, "") sends an empty string in place of Nothing, so every filter parameter has
        ' a value.
        adp.SelectCommand.CommandText = "SELECT *FROM sal_mali where code=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
        adp.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        adp.SelectCommand.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        adp.SelectCommand.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        adp.SelectCommand.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        adp.SelectCommand.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        adp.SelectCommand.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        adp.SelectCommand.CommandType = CommandType.Text
        ' Row 0 of sal_mali1 supplies the fiscal-year bounds: column 2 is the lower bound and
        ' column 3 the upper bound tested below.
        adp.Fill(ds, "sal_mali1")
        Dim dif1, dif2 As Integer
        Try
            dif1 = DateDiff("d", shamsi_to_miliadi.tabdil(t2.Text), shamsi_to_miliadi.tabdil(ds.Tables("sal_mali1").Rows(0)(2).ToString))
            dif2 = DateDiff("d", shamsi_to_miliadi.tabdil(t2.Text), shamsi_to_miliadi.tabdil(ds.Tables("sal_mali1").Rows(0)(3).ToString))
        Catch EX As Exception

        End Try
        ' This is a string comparison, so it follows date order only when t2 and both bounds use
        ' the same fixed-width layout.
        If Trim(t2.Text) >= Trim(ds.Tables("sal_mali1").Rows(0)(2).ToString) And Trim(t2.Text) <= Trim(ds.Tables("sal_mali1").Rows(0)(3).ToString) Then
            ' The record boundary is max_code() for a new entry and the number in t1 for an
            ' existing one. For example, t1 = "12" gives Val 12, so "max" covers code_d < 12 and
            ' "min" covers code_d > 12.
            If Trim(t1.Text) = "" Then
                adp.SelectCommand.CommandText = "SELECT max(date)  FROM  pardakht1  where code_d<@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                ' Parameters stay on the same command, so the salmali and code_* values added for
                ' the sal_mali query are reused by both pardakht1 queries.
                adp.SelectCommand.Parameters.AddWithValue("@code_d", CStr(max_code()))
                adp.SelectCommand.CommandType = CommandType.Text
                adp.Fill(ds, "max")
                adp.SelectCommand.CommandText = "SELECT min(date)  FROM  pardakht1  where code_d>@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                ' Only the value is updated, so the collection keeps a single @code_d for the
                ' second query.
                adp.SelectCommand.Parameters("@code_d").Value = CStr(max_code())
                adp.SelectCommand.CommandType = CommandType.Text
                adp.Fill(ds, "min")
            Else
                adp.SelectCommand.CommandText = "SELECT max(date)  FROM  pardakht1  where code_d<@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                adp.SelectCommand.Parameters.AddWithValue("@code_d", CStr(Val(t1.Text)))
                adp.SelectCommand.CommandType = CommandType.Text
                adp.Fill(ds, "max")
                adp.SelectCommand.CommandText = "SELECT min(date)  FROM  pardakht1  where code_d>@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                adp.SelectCommand.Parameters("@code_d").Value = CStr(Val(t1.Text))
                adp.SelectCommand.CommandType = CommandType.Text
                adp.Fill(ds, "min")
            End If
            ' An aggregate with no matching rows still returns one row holding DBNull. DBNull in
            ' "max" therefore means there is no earlier record, and DBNull in "min" means there is
            ' no later record.
            If Not IsDBNull(ds.Tables("max").Rows(0).Item(0)) Then
                If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                    ' With neighbours on both sides, the date must lie between the latest earlier
                    ' date and the earliest later date.
                    If shamsi_to_miliadi.tabdil(t2.Text) >= shamsi_to_miliadi.tabdil(ds.Tables("max").Rows(0).Item(0)) Then
                        If shamsi_to_miliadi.tabdil(t2.Text) <= shamsi_to_miliadi.tabdil(ds.Tables("min").Rows(0).Item(0)) Then
                            ' A date after set_data.date_roze is accepted only if the user answers
                            ' Yes to the prompt.
                            If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                                    Return True
                                End If
                            Else
                                Return True
                            End If
                        Else
                            ' An order mismatch shows a message, but the function still returns
                            ' True.
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Return True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Return True
                    End If
                Else
                    ' Only earlier records exist, so only the lower bound from "max" is checked
                    ' before the future-date prompt.
                    If shamsi_to_miliadi.tabdil(t2.Text) >= shamsi_to_miliadi.tabdil(ds.Tables("max").Rows(0).Item(0)) Then
                        If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                                Return True
                            End If
                        Else
                            Return True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Return True
                    End If
                End If
            Else
                ' Only later records exist, so only the upper bound from "min" is checked.
                If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                    If shamsi_to_miliadi.tabdil(t2.Text) <= shamsi_to_miliadi.tabdil(ds.Tables("min").Rows(0).Item(0)) Then
                        If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                                Return True
                            End If
                        Else
                            Return True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Return True
                    End If
                Else
                    ' With no neighbouring records, only the comparison with set_data.date_roze
                    ' remains.
                    If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                        If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                            Return True
                        End If
                    Else
                        Return True
                    End If
                End If
            End If
        Else
            ' The date falls outside the fiscal-year bounds; the function returns False after the
            ' message.
            date1 = False
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Unchecking ch1 clears t5 through t14 and t24 and zeroes every code field reset here. Which
    ''' boxes stay editable then depends on set_narmafzar.NoeMali. When ch1 is checked, boxes are
    ''' enabled only while t4 is zero.
    ''' </summary>
    Private Sub set_ch()
        If Not ch1.Checked Then
            t5.Clear()
            t6.Clear()
            code_g_daryaftkonande = 0
            code_k_daryaftkonande = 0
            code_m_daryaftkonande = 0
            code_t_daryaftkonande = 0
            code_t2_daryaftkonande = 0
            code_gv_daryaftkonande = 0
            code_zv_daryaftkonande = 0
            code_m1_daryaftkonande = 0
            code_m2_daryaftkonande = 0
            code_m3_daryaftkonande = 0

            t7.Clear()
            t8.Clear()
            t9.Clear()
            t7.Clear()
            t8.Clear()
            t9.Clear()
            t10.Clear()
            t11.Clear()
            t12.Clear()
            t13.Clear()
            t14.Clear()

            code_g_daramad = 0
            code_k_daramad = 0
            code_m_daramad = 0
            code_t_daramad = 0
            code_t2_daramad = 0
            code_gv_daramad = 0
            code_zv_daramad = 0

            t24.Clear()

            ' When NoeMali is 4, t5, t9, t13, t14 and t24 become editable; for any other value
            ' they are disabled.
            If set_narmafzar.NoeMali <> 4 Then
                t5.Enabled = False
                t9.Enabled = False
                t13.Enabled = False
                t14.Enabled = False
                t24.Enabled = False
            Else
                t5.Enabled = True
                t7.Enabled = True
                t9.Enabled = True
                t11.Enabled = False
                t13.Enabled = True
                t14.Enabled = True
                t24.Enabled = True
            End If


            ' These assignments run after both NoeMali branches, so t7 and t11 end up disabled
            ' whichever branch ran, overriding t7.Enabled = True above.
            t7.Enabled = False
            t11.Enabled = False
        Else
            ' Val returns 0 for an empty or non-numeric t4, which also enables the boxes.
            If Val(t4.Text) = 0 Then
                t5.Enabled = True
                t9.Enabled = True
                t13.Enabled = True
                t14.Enabled = True
                t24.Enabled = True
            Else
                t5.Enabled = False
                t9.Enabled = False
                t13.Enabled = False
                t14.Enabled = False
                t24.Enabled = False
            End If

        End If
        ' Runs after both the checked and unchecked paths, once the fields have been set.
        sabt1()
    End Sub
End Class
