' Maps four-digit codes to Persian labels, recreates and shows the Form_salmali dialog, and checks
' whether a date string lies between the shoro and payan values of a sal_mali row. Option Compare
' Text makes every string comparison below textual instead of binary. This applies both to the
' code equality tests and to the date ordering tests. The date check picks its row by
' set_data.id_salmali, so that shared value must be set before test is called.
Option Compare Text
Imports calriro.fensaro_schema
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Partial Public Class set_data
    ''' <summary>
    ''' Returns the label for an exact match of code, and several codes ending in 99 share one
    ''' label. "0" yields a dashed placeholder. Any other input yields an empty string, and so does
    ''' Nothing, since VB treats Nothing as an empty string in = comparisons. A code with padding,
    ''' such as " 1101", matches no branch and returns "".
    ''' </summary>
    Public Shared Function NameDaramad(ByVal code As String) As String
        If code = "1101" Then
            Return "عوارض برفروش كالا و ارائه خدمات ( بند الف ماده 38 ماليات برارزش افزوده)"
        ElseIf code = "1102" Then
            Return "عوارض آلايندگي (تبصره 1ذيل ماده 38 ماليات برارزش افزوده)"
        ElseIf code = "1103" Then
            Return "عوارض ناشي از اجراي ماده 23 رسيدگي به تخلفات رانندگي"
        ElseIf code = "1199" Then
            Return "ساير موارد"
        ElseIf code = "1201" Then
            Return "عوارض سطح روستا"
        ElseIf code = "1202" Then
            Return "عوارض بر پروانه هاي ساختماني"
        ElseIf code = "1203" Then
            Return "عوارض بر تفكيك اراضي و ساختمان"
        ElseIf code = "1204" Then
            Return "عوارض بر معاملات غير منقول"
        ElseIf code = "1205" Then
            Return "عوارض حصاركشي(ديوار گذاري)"
        ElseIf code = "1299" Then
            Return "ساير موارد"
        ElseIf code = "1301" Then
            Return "عوارض بليت مسافرت و باربري"
        ElseIf code = "1399" Then
            Return "ساير موارد"
        ElseIf code = "1401" Then
            Return "عوارض برپروانه هاي كسب و پيشه و حق صدور پروانه"
        ElseIf code = "1499" Then
            Return "ساير موارد"
        ElseIf code = "2101" Then
            Return "عوارض حق بيمه ( حريق و …)"
        ElseIf code = "2199" Then
            Return "ساير موارد"
        ElseIf code = "0" Then
            Return "-----------"
        ElseIf code = "2201" Then
            Return "سهم دهياري از عوارض وصولي متمركز (موضوع تبصره 2 ماده 39 قانون ماليات بر ارزش افزوده)"
        ElseIf code = "2299" Then
            Return "ساير موارد"
        ElseIf code = "3101" Then
            Return "حق اسفالت، لكه گيري و ترميم حفاري"
        ElseIf code = "3102" Then
            Return "درآمد حاصل از خدمات پيمانكاري"
        ElseIf code = "3103" Then
            Return "درآمد حاصل از جمع آوري زباله"
        ElseIf code = "3104" Then
            Return "درآمد خدمات آماده سازي و تسطيح اراضي"
        ElseIf code = "3105" Then
            Return "درآمد حاصل از فروش بليت"
        ElseIf code = "3106" Then
            Return "درآمد حاصل از خدمات گردشگري"
        ElseIf code = "3107" Then
            Return "درآمد حاصل از خدمات پاركينگ هاي عمومي"
        ElseIf code = "3199" Then
            Return "ساير موارد"
        ElseIf code = "3201" Then
            Return "درآمد كشتارگاه"
        ElseIf code = "3202" Then
            Return "درآمد هتل، مهمانسرا، پلاژ و ساير مراكز رفاهي دهياري"
        ElseIf code = "3203" Then
            Return "درآمد غسالخانه و گورستان"
        ElseIf code = "3204" Then
            Return "درآمد حاصل از فروش محصولات كارخانجات"
        ElseIf code = "3205" Then
            Return "درآمد حاصل از تأسيسات معدن"
        ElseIf code = "3206" Then
            Return "درآمد حاصل از فروش گل و گياه و ساير محصولات"
        ElseIf code = "3299" Then
            Return "ساير موارد"
        ElseIf code = "4101" Then
            Return "درآمد حاصل از سرمايه‌گذاري در بخش عمومي و خصوصي"
        ElseIf code = "4102" Then
            Return "درآمد حاصل از وجوه سپرده‌هاي دهياري"
        ElseIf code = "4103" Then
            Return "درآمد حاصل از سود سهام دهياري در شركت تعاوني دهياريها"
        ElseIf code = "4199" Then
            Return "ساير موارد"
        ElseIf code = "4201" Then
            Return "درآمد حاصل از كرايه ماشين آلات و وسايط نقليه"
        ElseIf code = "4202" Then
            Return "درآمد حاصل از بازارهاي روز و هفتگي"
        ElseIf code = "4203" Then
            Return "درآمد حاصل از مال‌الاجاره ساختمانها و تأسيسات"
        ElseIf code = "4299" Then
            Return "ساير موارد"
        ElseIf code = "5101" Then
            Return "كمك‌هاي جاري دولت و سازمانهاي دولتي"
        ElseIf code = "5102" Then
            Return "كمك هاي عمراني دولت و سازمانهاي دولتي"
        ElseIf code = "5103" Then
            Return "كمك هاي جاري دولت ازمحل تبصره 3 ماده 41 قانون ماليات برارزش افزوده"
        ElseIf code = "5104" Then
            Return "كمك هاي عمراني دولت ازمحل تبصره 3 ماده 41 قانون ماليات برارزش افزوده"
        ElseIf code = "6101" Then
            Return "وام دريافتي از بانكها و ساير موسسات اعتباري"
        ElseIf code = "6199" Then
            Return "ساير درآمدها (وامهاي عمراني دريافتي)"
        ElseIf code = "6201" Then
            Return "فروش اموال منقول، غيرمنقول و اسقاط"
        ElseIf code = "6202" Then
            Return "فروش سرقفلي و حقوق انتفاعي"
        ElseIf code = "6299" Then
            Return "ساير موارد"
        ElseIf code = "6301" Then
            Return "مازاد درآمد بر هزينه دوره‌هاي قبل (پس از كسر ديون)"
        ElseIf code = "6302" Then
            Return "مازاد اقساط بر هزينه دوره قبل"
        ElseIf code = "6399" Then
            Return "ساير موارد"
        ElseIf code = "7101" Then
            Return "كمكها، هدايا و خودياري اهالي، اشخاص و سازمانهاي خصوصي"
        ElseIf code = "7102" Then
            Return "درآمد حاصل از پرداخت زكات اهالي"
        ElseIf code = "7199" Then
            Return "ساير موارد"
        ElseIf code = "7201" Then
            Return "جرايم تخلفات ساختماني و غرامت‌ها"
        ElseIf code = "7202" Then
            Return "ضبط سپرده‌هاي مطالبه نشده"
        ElseIf code = "7203" Then
            Return "جريمه قطع اشجار روستايي و غرامت‌ها"
        ElseIf code = "7204" Then
            Return "درآمد حاصل از تغيير كاربري‌ها"
        ElseIf code = "7299" Then
            Return "ساير موارد"
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Replaces the shared SFrm_salmali with a fresh form carrying the current code_* values and
    ''' shows it modally.
    ''' </summary>
    Public Shared Sub LodeSalmali()
        Try

            ' On the first call SFrm_salmali may be Nothing. The resulting exception is swallowed
            ' by the empty Catch, so the sub still goes on to build a new form.
            SFrm_salmali.Dispose()

        Catch ex As Exception

        End Try
        ' A disposed form cannot be shown again, so a new instance is created on every call.
        SFrm_salmali = New Form_salmali
        ' The organisation whose years it lists and saves: the one the module is open on, which
        ' every caller has just set here and on the form it disposed.
        SFrm_salmali.code_a = code_a : SFrm_salmali.code_sh = code_sh : SFrm_salmali.code_b = code_b : SFrm_salmali.code_da = code_da : SFrm_salmali.code_dy = code_dy
        Try

            ' ShowDialog blocks until the form closes. Any exception raised while it is shown is
            ' reported to the user in a message box.
            SFrm_salmali.ShowDialog()

        Catch ex As Exception
            ' The error is shown with an error icon, right-aligned text and an OK button only.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
Public Class test_date_in_salmali
    ''' <summary>
    ''' Returns True when date_t lies between shoro and payan inclusive, or when no sal_mali row
    ''' matches. Otherwise it returns False.
    ''' </summary>
    Public Shared Function test(ByVal date_t As String) As Boolean
        Dim dar_salmali As Boolean = True
        Dim dt_s_m As New DataTable()
        ' The query text is built from the string form of set_data.id_salmali. The initial empty
        ' DataTable is replaced by the FunQry result, which DirectCast requires to be a DataTable.
        ' Only the first returned row is read.
        dt_s_m = DirectCast(modPublic.objDbfunctions.FunQry("select shoro,payan from sal_mali where code=" & set_data.id_salmali.ToString() & "", ClsFunction.DataType.DataTable), DataTable)
        ' When no sal_mali row matches, the date is accepted, because dar_salmali starts True.
        If dt_s_m.Rows.Count > 0 Then
            ' Column 1 is payan and column 0 is shoro, following the select order. The bounds are
            ' trimmed but date_t is not. The comparison is by text, not by date value, so it
            ' orders correctly only when all three values share one fixed-width,
            ' most-significant-first layout. For example, with shoro "1402/01/01" and payan
            ' "1402/12/29", "1402/05/10" passes and "1403/01/01" fails. A date equal to either
            ' bound passes.
            If ((date_t > Trim(dt_s_m.Rows(0)(1).ToString())) Or date_t < (Trim(dt_s_m.Rows(0)(0).ToString()))) Then
                dar_salmali = False
            End If
        End If
        ' The result is False only when a row exists and date_t falls outside its bounds.
        Return dar_salmali
    End Function
End Class
