' Evaluates a condition formula written as "~"-separated tokens. Each parameter token is swapped
' for a number, the joined text is checked against a whitelist pattern, and it is then wrapped in
' a small VB If block that is compiled and run through cVBEvalProvider. test is the entry point:
' it calls GenerateCannedRoutine, passes the generated code to CompileAndRunCode, and turns the
' returned "True", "False" or "ERROR" string into a Boolean, optionally showing an error message.
' The numbers come from database queries filtered by controls on F_Frm_Ev_Etelaate_Mahane_Fardi2.
' The visibility of that form, of F_Frm_Ev_Etelaate_Mahane2 and of F_Frm_Ev_AhkamMaMoriyat decides
' both how tokens are replaced and whether a "False" outcome counts as failure.
Imports System
Imports VB = Microsoft.VisualBasic
Imports System.CodeDom.Compiler
Imports System.Diagnostics
Imports System.Resources
Imports System.Text
Imports System.Text.RegularExpressions
Public Class test_abarat_sharti

    ''' <summary>
    ''' Returns Nothing when the substituted expression fails IsConditionExpression; otherwise it
    ''' returns a routine that yields the string "True" or "False". Tokens are replaced in place in
    ''' str_shart and then joined with no separator.
    ''' </summary>
    Private Function GenerateCannedRoutine(ByVal shart As String, Optional ByVal noe As String = "", Optional ByVal mablag As Integer = 0) As System.Text.StringBuilder

        Dim vasf_shart As String
        ' The formula window stores greater-or-equal as "=>", which the evaluator reads only as ">=".
        shart = Replace(shart, "=>", ">=")
        ' For example "ka01~>=~5" gives the three tokens "ka01", ">=" and "5".
        Dim str_shart() As String = Split(shart, "~")
        Dim j As Integer = 0
        For j = 0 To str_shart.GetUpperBound(0)
            ' Only tokens of two or more characters that are not a listed keyword, comparison
            ' operator or parenthesis are treated as parameter names. Single-character tokens,
            ' such as a one-digit number or "+", pass through unchanged.
            If str_shart(j) <> "" And str_shart(j).Length > 1 And str_shart(j) <> "and" And str_shart(j) <> "or" And str_shart(j) <> "not" And str_shart(j) <> "<>" And str_shart(j) <> "<" And str_shart(j) <> ">" And str_shart(j) <> "<=" And str_shart(j) <> ">=" And str_shart(j) <> "=" And str_shart(j) <> ")" And str_shart(j) <> "(" Then

                ' With F_Frm_Ev_Etelaate_Mahane_Fardi2 hidden there is no record to read from, so
                ' every parameter becomes "1" and the run only shows whether the formula is well
                ' formed.
                If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = False Then

                    str_shart(j) = "1"
                Else

                    Dim Dt As New DataTable, Dt2 As DataTable
                    Dim shart_future As String = VB.Trim(str_shart(j))
                    ' The first two characters of the trimmed token choose the source table; a
                    ' prefix that matches none of the cases yields 0.
                    Select Case VB.Mid(shart_future, 1, 2)
                        Case "ka"
                            Dim saat As Double = 0
                            Dt2 = New DataTable
                            ' Reads the calendar row for month c1.SelectedIndex + 1 in the
                            ' p_sal_mali period whose shoro to payan range contains the text t3,
                            ' "/", DateFunction.set_mah(month), "/01".
                            Dt2 = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  mah=" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & " and salmali in (select code from p_sal_mali where  shoro<='" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text)) & "/" & DateFunction.set_mah(Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1)) & "/01' and  payan>='" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text)) & "/" & DateFunction.set_mah(Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1)) & "/01' )", ClsFunction.DataType.DataTable)
                            If Dt2.Rows.Count > 0 Then
                                ' saat keeps the two-decimal result. For example, 7 h 20 min
                                ' gives 7.33.
                                saat = Math.Round(Val(Dt2.Rows(0).Item(0).ToString) + (Val(Dt2.Rows(0).Item(1).ToString) / 60), 2)
                            End If
                            Dim shart_ok As Boolean = False
                            ' The parameter name is saved here because str_shart(j) is reset to 0
                            ' and overwritten by the first query, and the later two queries still need the name.
                            Dim shart_kol As String = str_shart(j)
                            str_shart(j) = 0
                            ' This first query matches the p_av_karkard name_karkard for this
                            ' parameter plus a fixed suffix, filtered by the same code_estakhdam,
                            ' sal_jari, mah_jari and code_p keys and a noe starting with k. Its
                            ' magdar is taken as is.
                            Dt = objDbfunctions.FunQry("select magdar from p_Ev_Etelaate_Mahane where code_estakhdam='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t1, TextBox).Text) & "' and  sal_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text) & "' and  mah_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "' and  code_p ='" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6, TextBox).Text)) & "' and noe like 'k%' and name in (select  (name_karkard + ' _ روز')  as  name_karkard from p_av_karkard where parameter='" & SqlText(Trim(shart_kol)) & "')  ", ClsFunction.DataType.DataTable)
                            If Dt.Rows.Count > 0 Then
                                str_shart(j) = Val(Dt.Rows(0).Item(0).ToString)

                                shart_ok = True
                            End If
                            ' The second and third queries differ from the first only in the
                            ' suffix. Their magdar values are divided by saat and by 60 times saat
                            ' respectively, rounded, and added on. For example, values 3, 16 and
                            ' 960 with saat 8 give 3 + 2 + 2 = 7.
                            Dt = objDbfunctions.FunQry("select magdar,name from p_Ev_Etelaate_Mahane where code_estakhdam='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t1, TextBox).Text) & "' and  sal_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text) & "' and  mah_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "' and  code_p ='" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6, TextBox).Text)) & "' and noe like 'k%' and name in (select  (name_karkard + ' _ ساعت')  as  name_karkard from p_av_karkard where parameter='" & SqlText(Trim(shart_kol)) & "')  ", ClsFunction.DataType.DataTable)
                            ' The saat > 0 guard stops a division by zero when no calendar row was
                            ' found; in that case only the first query can contribute.
                            If Dt.Rows.Count > 0 AndAlso saat > 0 Then
                                ' Because str_shart(j) is a String and Math.Round returns a
                                ' Double, + converts the string and adds numerically rather than
                                ' concatenating.
                                str_shart(j) = str_shart(j) + Math.Round(Val(Dt.Rows(0).Item(0).ToString) / saat)
                                shart_ok = True
                            End If
                            Dt = objDbfunctions.FunQry("select magdar,name from p_Ev_Etelaate_Mahane where code_estakhdam='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t1, TextBox).Text) & "' and  sal_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text) & "' and  mah_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "' and  code_p ='" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6, TextBox).Text)) & "' and noe like 'k%' and name in (select  name_karkard + N' _ دقیقه'  as  name_karkard from p_av_karkard where parameter='" & SqlText(Trim(shart_kol)) & "')  ", ClsFunction.DataType.DataTable)
                            If Dt.Rows.Count > 0 AndAlso saat > 0 Then
                                str_shart(j) = str_shart(j) + Math.Round(Val(Dt.Rows(0).Item(0).ToString) / (60 * saat))
                                shart_ok = True
                            End If
                            ' If none of the three queries supplied a value, the token ends as 0.
                            ' A row from the first query alone is enough to keep its value.
                            If shart_ok = False Then
                                str_shart(j) = 0
                            End If
                        ' Ma, ko and ta share one shape: magdar from p_M_Mohasebe_Hogog for the
                        ' same employee keys. noe_amalkar starts with M, s or t, and name_amalkar
                        ' is mapped from the token through p_av_moarefi_mazaya,
                        ' p_av_moarefi_kosorat or p_av_moarefi_taahodat. A missing row gives 0.
                        Case "Ma"
                            Dt = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where code_estakhdam='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t1, TextBox).Text) & "' and  sal_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text) & "' and  mah_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "' and  code_p ='" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6, TextBox).Text)) & "' and noe_amalkar like 'M%' and name_amalkar in (select name_mazaya from p_av_moarefi_mazaya where parameter='" & SqlText(Trim(str_shart(j))) & "') ", ClsFunction.DataType.DataTable)
                            If Dt.Rows.Count > 0 Then

                                str_shart(j) = (Val(Dt.Rows(0).Item(0).ToString))
                            Else
                                str_shart(j) = 0
                            End If
                        Case "ko"
                            Dt = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where code_estakhdam='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t1, TextBox).Text) & "' and  sal_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text) & "' and  mah_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "' and  code_p ='" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6, TextBox).Text)) & "' and noe_amalkar like 's%' and name_amalkar in (select name_kosorat from p_av_moarefi_kosorat where parameter='" & SqlText(Trim(str_shart(j))) & "') ", ClsFunction.DataType.DataTable)
                            If Dt.Rows.Count > 0 Then

                                str_shart(j) = (Val(Dt.Rows(0).Item(0).ToString))
                            Else
                                str_shart(j) = 0
                            End If
                        Case "ta"
                            Dt = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where code_estakhdam='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t1, TextBox).Text) & "' and  sal_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text) & "' and  mah_jari ='" & Val(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "' and  code_p ='" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6, TextBox).Text)) & "' and noe_amalkar like 't%' and name_amalkar in (select name_taahodat from p_av_moarefi_taahodat where parameter='" & SqlText(Trim(str_shart(j))) & "') ", ClsFunction.DataType.DataTable)
                            If Dt.Rows.Count > 0 Then

                                str_shart(j) = (Val(Dt.Rows(0).Item(0).ToString))
                            Else
                                str_shart(j) = 0
                            End If
                        ' T1, T2 and T3 read tabai1, tabai2 or tabai3 from the p_ep_bime_darmani
                        ' row for code_p whose tarikh_ejra is the latest one not after the first
                        ' day of the selected month. The dates are compared as text.
                        Case "T1"

                            Dt = objDbfunctions.FunQry(" select tabai1 from p_ep_bime_darmani as a  where code_p=N'" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6, TextBox).Text)) & "'   and  a.tarikh_ejra <= '" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text)) & "/" & DateFunction.set_mah(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p  and  b.tarikh_ejra <= '" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text)) & "/" & DateFunction.set_mah(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "/01' )", ClsFunction.DataType.DataTable)
                            If Dt.Rows.Count > 0 Then
                                str_shart(j) = Val(Dt.Rows(0).Item(0).ToString)
                            Else
                                str_shart(j) = 0
                            End If
                        Case "T2"

                            Dt = objDbfunctions.FunQry(" select tabai2 from p_ep_bime_darmani as a  where code_p=N'" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6, TextBox).Text)) & "'   and  a.tarikh_ejra <= '" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text)) & "/" & DateFunction.set_mah(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p  and  b.tarikh_ejra <= '" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text)) & "/" & DateFunction.set_mah(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "/01' )", ClsFunction.DataType.DataTable)
                            If Dt.Rows.Count > 0 Then
                                str_shart(j) = Val(Dt.Rows(0).Item(0).ToString)
                            Else
                                str_shart(j) = 0
                            End If
                        Case "T3"

                            Dt = objDbfunctions.FunQry(" select tabai3 from p_ep_bime_darmani as a  where code_p=N'" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6, TextBox).Text)) & "'   and  a.tarikh_ejra <= '" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text)) & "/" & DateFunction.set_mah(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p  and  b.tarikh_ejra <= '" & SqlText(Trim(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text)) & "/" & DateFunction.set_mah(CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1) & "/01' )", ClsFunction.DataType.DataTable)
                            If Dt.Rows.Count > 0 Then
                                str_shart(j) = Val(Dt.Rows(0).Item(0).ToString)
                            Else
                                str_shart(j) = 0
                            End If
                        Case Else
                            str_shart(j) = 0
                    End Select
                End If

            Else
                ' Operators are padded with spaces because the tokens are later joined with no
                ' separator. Without the padding, "1~and~0" would become "1and0", which the
                ' pattern rejects; parentheses need no padding.
                If str_shart(j) = "and" Or str_shart(j) = "or" Or str_shart(j) = "not" Or str_shart(j) = "<>" Or str_shart(j) = "<" Or str_shart(j) = ">" Or str_shart(j) = "<=" Or str_shart(j) = ">=" Or str_shart(j) = "=" Then
                    str_shart(j) = " " + str_shart(j) + " "

                End If

            End If

        Next
        ' With F_Frm_Ev_AhkamMaMoriyat visible, all substitutions and spacing are discarded and
        ' the raw tokens (after the "=>" rewrite) are joined. The formula must then consist only
        ' of numbers, operators and keywords to pass the pattern check.
        If F_Frm_Ev_AhkamMaMoriyat.Visible = True Then
            str_shart = Split(shart, "~")

        End If
        vasf_shart = Join(str_shart, "")
        ' The pattern check runs before any code is generated, so text containing an identifier or
        ' a quote never reaches the compiler; test treats the resulting Nothing as "ERROR".
        If Not IsConditionExpression(vasf_shart) Then
            Return Nothing
        End If
        Dim s As New System.Text.StringBuilder
        ' For example "7 >= 5" becomes "If 7 >= 5 Then Return "True" Else Return "False" End If",
        ' spread over separate lines. These two strings are what test compares against.
        s.Append("If " & vasf_shart & " Then " & vbCrLf)
        s.Append(" Return ""True"" " & vbCrLf)
        s.Append("Else " & vbCrLf)
        s.Append(" Return ""False"" " & vbCrLf)
        s.Append("End If " & vbCrLf)
        Return s

    End Function

    ''' <summary>
    ''' Returns "ERROR" when compilation fails and the evaluated value when it is a String. It
    ''' returns the empty string when the value is not a String or an exception is raised, including
    ''' a Nothing result, whose GetType throws.
    ''' </summary>
    Public Function CompileAndRunCode(ByVal VBCodeToExecute As String) As Object
        'Example of how to use the cVBEvalProvider Class
        Dim NetResult As Object
        Dim ResultString As String = ""
        Dim ResultImagePathName As String
        Dim oVB As cVBEvalProvider
        Try
            oVB = New cVBEvalProvider

            'Perform the Compile and Eval on the text
            NetResult = oVB.Eval(VBCodeToExecute)

            'If the code was not compilable .. log it and bail
            If oVB.CompilerErrors.Count <> 0 Then
                ' Only the count and the first compiler error are written to the debug output.
                Debug.WriteLine("CompileAndRunCode: Compile Error Count = " & oVB.CompilerErrors.Count)
                Debug.WriteLine(oVB.CompilerErrors.Item(0))
                Return "ERROR"
            End If

            'Examine the result
            Dim t As Type
            t = NetResult.GetType
            If t.ToString = "System.String" Then
                'The result is a string .. keep it
                ResultImagePathName = t.ToString
                ResultString = CStr(NetResult)
            Else
            End If
        Catch ex As Exception
            Dim ErrorStr As String
            ErrorStr = String.Format("{0}", ex.Message)


        End Try

        Return ResultString
    End Function
    ''' <summary>
    ''' paygam decides whether the error message box is shown; noe and mablag are passed unchanged
    ''' to GenerateCannedRoutine.
    ''' </summary>
    Public Function test(ByVal shart As String, Optional ByVal noe As String = "", Optional ByVal mablag As Integer = 0, Optional ByVal paygam As Boolean = True) As Boolean
        Dim result As Object
        Dim flag As Boolean = False
        Dim code As System.Text.StringBuilder
        code = GenerateCannedRoutine(shart, noe, mablag)
        If code Is Nothing Then
            result = "ERROR"
        Else
            result = CompileAndRunCode(code.ToString)
        End If

        ' When all three forms are hidden, every parameter was evaluated as "1", so only "ERROR"
        ' means failure and a "False" outcome still counts as valid. With any of these forms
        ' visible, "False" also fails. An empty result from CompileAndRunCode counts as success in
        ' both branches.
        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = False And F_Frm_Ev_Etelaate_Mahane2.Visible = False And F_Frm_Ev_AhkamMaMoriyat.Visible = False Then
            If result = "ERROR" Then
                flag = False
                If paygam = True Then
                    Pmsgbox.ShowMessage(1, "عبارت شرطی  نادرست می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            Else
                flag = True
            End If
        Else
            If result = "ERROR" Or result = "False" Then
                flag = False
                If paygam = True Then
                    Pmsgbox.ShowMessage(1, "عبارت شرطی  نادرست می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            Else
                flag = True
            End If

        End If

        Return flag
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal; for example "a'b"
    ''' becomes "a''b".
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Shared Function IsConditionExpression(ByVal expression As String) As Boolean
        ' Each piece must be whitespace, an unsigned number (digits with optional ".", "," or "/"
        ' groups and an exponent), one of the listed operator or parenthesis characters, or a
        ' listed keyword as a whole word. Matching is case-insensitive, and the atomic group keeps
        ' the engine from backtracking into the alternation. For example "7 >= 5" matches, while
        ' "1and0" and any other letters do not.
        Const pattern As String = "^(?>\s|[0-9]+(?:[.,/][0-9]+)*(?:[eE][-+]?[0-9]+)?|[-+*/\\^()<>=]|(?:andalso|orelse|and|or|not|xor|mod|true|false)\b)*$"
        Return Regex.IsMatch(expression, pattern, RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
    End Function

End Class
