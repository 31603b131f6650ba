' Builds a Crystal Reports detail report for one of four document kinds chosen in ComboBox3,
' filtered by the ranges typed into the form's text boxes, and shows it in Form_gozaresh. print_k
' turns each filled pair of boxes into a record-selection fragment held in the class-level fields
' s through s7. It then joins them after the salmali clause, passes the trimmed box text to the
' report as parameters, shows the viewer modally and releases the report. The fields are assigned
' in one pass and read in a second pass that repeats the same ComboBox3 test, so both passes must
' stay aligned.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Form_gozaresh_factora
    Inherits Form
#Region "  چاپ "
    ''' <summary>
    ''' Runs in two passes. The first pass sets s, s1, s2, s4, s5, s6 and s7 for the selected kind.
    ''' The second pass creates the matching report, fills its parameters and applies the joined
    ''' formula. s3 is never touched here. Because the fragments live in fields rather than locals,
    ''' a later reader sees whatever the last call left.
    ''' </summary>
    Private Sub print_k()
        ' Only one of these four report objects is created on any call, the one whose ComboBox3
        ' test passes. The other three stay Nothing and are never touched.
        Dim gozareshe_k As gozareshe_tafsiliye_f_kh
        Dim gozareshe_f As gozareshe_tafsiliye_f_fo
        Dim gozareshe_k_b As gozareshe_tafsiliye_f_b_kh
        Dim gozareshe_f_b As gozareshe_tafsiliye_f_b_fo
        ' On the first tab the work is handed to filter. The later TabItem2 test then fails, so
        ' print_k ends without building a report.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Call filter()
        End If

        ' Everything below runs only on the second tab. ComboBox3.Text is compared with Items 0 to
        ' 3. Text that equals none of them leaves the fields unchanged and opens no report.
        If TabControl1.SelectedTab.Name = "TabItem2" Then


            ''''''''''''''''' kharid        
            '''''''''''''''''' anbar 
            If ComboBox3.Text = ComboBox3.Items(0) Then

                ' Every fragment starts with " and " so it can be appended after the fiscal-year
                ' clause, and an empty string switches that filter off. A range applies only when
                ' both its ends are filled. The number boxes go through Val, so only their numeric
                ' value reaches the formula. Crystal's "in a to b" includes both ends.
                If Trim(TextBox40.Text) <> "" And Trim(TextBox38.Text) <> "" Then
                    ' Both bounds go through Val, so non-numeric text becomes 0. The
                    ' anbar_ta parameter below uses the same Val value.
                    s = " and {factor_kharid.code_a} in " & Val(TextBox40.Text) & " to " & Val(TextBox38.Text) & ""
                Else
                    s = ""
                End If

                ' These four boxes are the ones later passed as groh_as, kala_as, groh_ta and
                ' kala_ta. The range therefore runs over the pair (code_k_g, code_k_k), ordered by
                ' code_k_g first. With all four filled, the start and end codes are both included.
                If Trim(TextBox36.Text) <> "" And Trim(TextBox35.Text) <> "" And Trim(TextBox34.Text) <> "" And Trim(TextBox33.Text) <> "" Then
                    ' The two code_k_g values are equal as trimmed text, so the two halves are
                    ' joined with "and". Example: 5/10 to 5/20 gives code_k_g = 5 with code_k_k >=
                    ' 10 and <= 20.
                    If Trim(TextBox36.Text) = Trim(TextBox34.Text) Then
                        s1 = " and (( {factor_kharid.code_k_g}= " & Val(TextBox36.Text) & " and {factor_kharid.code_k_k} >= " & Val(TextBox35.Text) & ") and ( {factor_kharid.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_kharid.code_k_k} <= " & Val(TextBox33.Text) & " )  ) "
                    Else
                        ' Adjacent code_k_g values need "or", because no row has both values.
                        ' Example: 5/10 to 6/3 gives (code_k_g = 5 and code_k_k >= 10) or
                        ' (code_k_g = 6 and code_k_k <= 3).
                        If (Val(TextBox34.Text) - Val(TextBox36.Text)) = 1 Then
                            s1 = " and (( {factor_kharid.code_k_g}= " & Val(TextBox36.Text) & " and {factor_kharid.code_k_k} >= " & Val(TextBox35.Text) & ") or ( {factor_kharid.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_kharid.code_k_k} <= " & Val(TextBox33.Text) & ") ) "
                        Else
                            ' For a wider gap, every whole code_k_g strictly between the ends is
                            ' added. Example: 5/10 to 8/3 adds code_k_g in 6 to 7. The + and -
                            ' bind tighter than &, so the bounds are computed as numbers before
                            ' they are joined into the text.
                            s1 = " and (( {factor_kharid.code_k_g}= " & Val(TextBox36.Text) & " and {factor_kharid.code_k_k} >= " & Val(TextBox35.Text) & ") or ( {factor_kharid.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_kharid.code_k_k} <= " & Val(TextBox33.Text) & ")  or({factor_kharid.code_k_g} in " & Val(Trim(TextBox36.Text)) + 1 & " to " & Val(Trim(TextBox34.Text)) - 1 & ")) "
                        End If
                    End If
                Else
                    ' When only the groh boxes are filled, whole code_k_g values in the range
                    ' match and code_k_k is not tested. Kala boxes filled without both groh boxes
                    ' add nothing.
                    If Trim(TextBox36.Text) <> "" And Trim(TextBox34.Text) <> "" Then
                        s1 = " and ({factor_kharid.code_k_g} in " & Val(TextBox36.Text) & " to  " & Val(TextBox34.Text) & ")"
                    Else
                        s1 = ""
                    End If
                End If


                ' s2 is only ever a single space or empty here. Either way it adds no condition
                ' between s1 and s in the formula.
                If Trim(TextBox36.Text) <> "" And Trim(TextBox32.Text) <> "" Then
                    s2 = " "
                Else
                    s2 = ""
                End If


                ' TextBox32 and TextBox30 are passed later as factor_as and factor_ta. For this
                ' kind the number range is matched against code_f.
                If Trim(TextBox32.Text) <> "" And Trim(TextBox30.Text) <> "" Then
                    s4 = " and {factor_kharid.code_f} in " & Val(TextBox32.Text) & " to  " & Val(TextBox30.Text) & ""
                Else
                    s4 = ""
                End If


                ' Each date box is converted with Form_salmalia.ShamsiToMiladi, and the result
                ' only decides whether the filter applies. The formula receives the original
                ' trimmed text in quotes, so Crystal compares the stored date as a string range,
                ' character by character. Ends with different widths or separators will not order
                ' chronologically. A blank or unconvertible box on either side drops the date
                ' filter entirely.
                If IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox31.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox29.Text))) Then
                    s5 = " and {factor_kharid.date} in '" & Trim(TextBox31.Text) & "' to  '" & Trim(TextBox29.Text) & "'"
                Else
                    s5 = ""
                End If

                ' TextBox28 and TextBox24 hold a combined code. The first three characters go to
                ' code_k and the rest, from the fourth character on, to code_m. Example: "101025"
                ' splits into code_k 101 and code_m 25. Text of three characters or fewer leaves
                ' the Mid from 4 empty, which Val turns into 0.
                If Trim(TextBox28.Text) <> "" And Trim(TextBox24.Text) <> "" Then
                    ' The prefixes are compared as text. Example: "101025" to "101090" yields
                    ' code_k = 101 with code_m from 25 to 90.
                    If Mid(Trim(TextBox24.Text), 1, 3) = Mid(Trim(TextBox28.Text), 1, 3) Then
                        s6 = " and (( {factor_kharid.code_k}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_kharid.code_m} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") and ( {factor_kharid.code_k}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and   {factor_kharid.code_m} <=" & Val(Mid(Trim(TextBox24.Text), 4)) & ") ) "
                    Else
                        ' Prefixes that differ by exactly one give two "or" halves. Example:
                        ' "101025" to "102007" gives (code_k = 101 and code_m >= 25) or (code_k =
                        ' 102 and code_m <= 7).
                        If (Val(Mid(Trim(TextBox24.Text), 1, 3)) - Val(Mid(Trim(TextBox28.Text), 1, 3))) = 1 Then
                            s6 = " and (( {factor_kharid.code_k}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_kharid.code_m} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") or ( {factor_kharid.code_k}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and   {factor_kharid.code_m} <=" & Val(Mid(Trim(TextBox24.Text), 4)) & ") ) "
                        Else
                            ' Any larger gap adds the whole code_k values in between. Example:
                            ' "101025" to "104007" adds code_k in 102 to 103.
                            s6 = " and (( {factor_kharid.code_k}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_kharid.code_m} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") or ( {factor_kharid.code_k}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and  {factor_kharid.code_m} <= " & Val(Mid(Trim(TextBox24.Text), 4)) & ")  or({factor_kharid.code_k} in " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) + 1 & " to " & Val(Mid(Trim(TextBox24.Text), 1, 3)) - 1 & ")) "
                        End If
                    End If
                Else
                    s6 = ""
                End If

                ' For factor_kharid, s7 ends up empty whether or not TextBox26 and TextBox22 are
                ' filled, so those boxes never narrow this kind.
                If Trim(TextBox26.Text) <> "" And Trim(TextBox22.Text) <> "" Then
                    s7 = ""
                Else
                    s7 = ""
                End If
            End If

            ''''''''''''''''' forosh        
            '''''''''''''''''' anbar 
            If ComboBox3.Text = ComboBox3.Items(1) Then
                ' Items(1) selects factor_forosh. The steps match the first kind, but s4 uses
                ' code_f_f, s6 uses code1 and code2, and s7 becomes a real filter.
                If Trim(TextBox40.Text) <> "" And Trim(TextBox38.Text) <> "" Then
                    s = " and {factor_forosh.code_a} in " & Val(TextBox40.Text) & " to  " & Val(TextBox38.Text) & ""
                Else
                    s = ""
                End If

                ' Same three cases on code_k_g and code_k_k as in the first kind: equal ends join
                ' with "and", ends one apart join with "or", and wider gaps add the whole groups
                ' in between.
                If Trim(TextBox36.Text) <> "" And Trim(TextBox35.Text) <> "" And Trim(TextBox34.Text) <> "" And Trim(TextBox33.Text) <> "" Then
                    If Trim(TextBox36.Text) = Trim(TextBox34.Text) Then
                        s1 = " and (( {factor_forosh.code_k_g}= " & Val(TextBox36.Text) & " and {factor_forosh.code_k_k} >= " & Val(TextBox35.Text) & ") and ( {factor_forosh.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_forosh.code_k_k} <= " & Val(TextBox33.Text) & " )  ) "
                    Else
                        If (Val(TextBox34.Text) - Val(TextBox36.Text)) = 1 Then
                            s1 = " and (( {factor_forosh.code_k_g}= " & Val(TextBox36.Text) & " and {factor_forosh.code_k_k} >= " & Val(TextBox35.Text) & ") or ( {factor_forosh.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_forosh.code_k_k} <= " & Val(TextBox33.Text) & ") ) "
                        Else
                            s1 = " and (( {factor_forosh.code_k_g}= " & Val(TextBox36.Text) & " and {factor_forosh.code_k_k} >= " & Val(TextBox35.Text) & ") or ( {factor_forosh.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_forosh.code_k_k} <= " & Val(TextBox33.Text) & ")  or({factor_forosh.code_k_g} in " & Val(Trim(TextBox36.Text)) + 1 & " to " & Val(Trim(TextBox34.Text)) - 1 & ")) "
                        End If
                    End If
                Else
                    If Trim(TextBox36.Text) <> "" And Trim(TextBox34.Text) <> "" Then
                        s1 = " and ({factor_forosh.code_k_g} in " & Val(TextBox36.Text) & " to  " & Val(TextBox34.Text) & ")"
                    Else
                        s1 = ""
                    End If
                End If

                ' For this kind s2 is empty on both paths.
                If Trim(TextBox36.Text) <> "" And Trim(TextBox32.Text) <> "" Then
                    s2 = ""
                Else
                    s2 = ""
                End If

                If Trim(TextBox32.Text) <> "" And Trim(TextBox30.Text) <> "" Then
                    ' The factor range for this kind is matched against code_f_f.
                    s4 = " and {factor_forosh.code_f_f} in " & Val(TextBox32.Text) & " to  " & Val(TextBox30.Text) & ""
                Else
                    s4 = ""
                End If

                If IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox31.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox29.Text))) Then
                    ' The date range again uses the original Shamsi text; the conversion only
                    ' decides whether the fragment is used.
                    s5 = " and {factor_forosh.date}  in '" & Trim(TextBox31.Text) & "' to  '" & Trim(TextBox29.Text) & "'"
                Else
                    s5 = ""
                End If

                If Trim(TextBox28.Text) <> "" And Trim(TextBox24.Text) <> "" Then
                    If Mid(Trim(TextBox24.Text), 1, 3) = Mid(Trim(TextBox28.Text), 1, 3) Then
                        ' code1 and code2 take the places of code_k and code_m for this kind. The
                        ' three-character split of the box text is unchanged.
                        s6 = " and (( {factor_forosh.code1}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_forosh.code2} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") and ( {factor_forosh.code1}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and   {factor_forosh.code2} <=" & Val(Mid(Trim(TextBox24.Text), 4)) & ") ) "
                    Else
                        If (Val(Mid(Trim(TextBox24.Text), 1, 3)) - Val(Mid(Trim(TextBox28.Text), 1, 3))) = 1 Then
                            s6 = " and (( {factor_forosh.code1}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_forosh.code2} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") or ( {factor_forosh.code1}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and   {factor_forosh.code2} <=" & Val(Mid(Trim(TextBox24.Text), 4)) & ") ) "
                        Else
                            s6 = " and (( {factor_forosh.code1}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_forosh.code2} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") or ( {factor_forosh.code1}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and  {factor_forosh.code2} <= " & Val(Mid(Trim(TextBox24.Text), 4)) & ")  or({factor_forosh.code1} in " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) + 1 & " to " & Val(Mid(Trim(TextBox24.Text), 1, 3)) - 1 & ")) "
                        End If
                    End If
                Else
                    s6 = ""
                End If

                If Trim(TextBox26.Text) <> "" And Trim(TextBox22.Text) <> "" Then
                    ' Only the factor_forosh and factor_b_forosh kinds filter on code_b. The same
                    ' two boxes are later passed as code_bazaryab_as and code_bazaryab_ta.
                    s7 = " and {factor_forosh.code_b} in " & Val(TextBox26.Text) & " to " & Val(TextBox22.Text) & ""
                Else
                    s7 = ""
                End If
            End If


            ''''''''''''''''' kharid bargt      
            '''''''''''''''''' anbar 
            If ComboBox3.Text = ComboBox3.Items(2) Then
                ' Items(2) selects factor_b_kharid. s4 uses code_f_b, and s7 stays empty as it
                ' does for factor_kharid.
                If Trim(TextBox40.Text) <> "" And Trim(TextBox38.Text) <> "" Then
                    s = " and {factor_b_kharid.code_a} in " & Val(TextBox40.Text) & " to  " & Val(TextBox38.Text) & ""
                Else
                    s = ""
                End If

                If Trim(TextBox36.Text) <> "" And Trim(TextBox35.Text) <> "" And Trim(TextBox34.Text) <> "" And Trim(TextBox33.Text) <> "" Then
                    If Trim(TextBox36.Text) = Trim(TextBox34.Text) Then
                        s1 = " and (( {factor_b_kharid.code_k_g}= " & Val(TextBox36.Text) & " and {factor_b_kharid.code_k_k} >= " & Val(TextBox35.Text) & ") and ( {factor_b_kharid.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_b_kharid.code_k_k} <= " & Val(TextBox33.Text) & " )  ) "
                    Else
                        If (Val(TextBox34.Text) - Val(TextBox36.Text)) = 1 Then
                            s1 = " and (( {factor_b_kharid.code_k_g}= " & Val(TextBox36.Text) & " and {factor_b_kharid.code_k_k} >= " & Val(TextBox35.Text) & ") or ( {factor_b_kharid.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_b_kharid.code_k_k} <= " & Val(TextBox33.Text) & ") ) "
                        Else
                            s1 = " and (( {factor_b_kharid.code_k_g}= " & Val(TextBox36.Text) & " and {factor_b_kharid.code_k_k} >= " & Val(TextBox35.Text) & ") or ( {factor_b_kharid.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_b_kharid.code_k_k} <= " & Val(TextBox33.Text) & ")  or({factor_b_kharid.code_k_g} in " & Val(Trim(TextBox36.Text)) + 1 & " to " & Val(Trim(TextBox34.Text)) - 1 & ")) "
                        End If
                    End If
                Else
                    If Trim(TextBox36.Text) <> "" And Trim(TextBox34.Text) <> "" Then
                        s1 = " and ({factor_b_kharid.code_k_g} in " & Val(TextBox36.Text) & " to  " & Val(TextBox34.Text) & ")"
                    Else
                        s1 = ""
                    End If
                End If

                ' Here s2 depends on TextBox36 and TextBox34, but a single space or an empty
                ' string adds nothing to the formula either way.
                If Trim(TextBox36.Text) <> "" And Trim(TextBox34.Text) <> "" Then
                    s2 = " "
                Else
                    s2 = ""
                End If


                If Trim(TextBox32.Text) <> "" And Trim(TextBox30.Text) <> "" Then
                    ' The factor range for this kind is matched against code_f_b.
                    s4 = " and {factor_b_kharid.code_f_b} in " & Val(TextBox32.Text) & " to " & Val(TextBox30.Text) & ""
                Else
                    s4 = ""
                End If


                If IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox31.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox29.Text))) Then
                    s5 = " and {factor_b_kharid.date} in '" & Trim(TextBox31.Text) & "' to  '" & Trim(TextBox29.Text) & "'"
                Else
                    s5 = ""
                End If

                If Trim(TextBox28.Text) <> "" And Trim(TextBox24.Text) <> "" Then
                    If Mid(Trim(TextBox24.Text), 1, 3) = Mid(Trim(TextBox28.Text), 1, 3) Then
                        ' With equal three-character prefixes, both bounds fall on the same
                        ' code_k, and code_m is limited on both sides.
                        s6 = " and (( {factor_b_kharid.code_k}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_b_kharid.code_m} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") and ( {factor_b_kharid.code_k}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and   {factor_b_kharid.code_m} <=" & Val(Mid(Trim(TextBox24.Text), 4)) & ") ) "
                    Else
                        If (Val(Mid(Trim(TextBox24.Text), 1, 3)) - Val(Mid(Trim(TextBox28.Text), 1, 3))) = 1 Then
                            s6 = " and (( {factor_b_kharid.code_k}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_b_kharid.code_m} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") or ( {factor_b_kharid.code_k}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and   {factor_b_kharid.code_m} <=" & Val(Mid(Trim(TextBox24.Text), 4)) & ") ) "
                        Else
                            s6 = " and (( {factor_b_kharid.code_k}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_b_kharid.code_m} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") or ( {factor_b_kharid.code_k}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and  {factor_b_kharid.code_m} <= " & Val(Mid(Trim(TextBox24.Text), 4)) & ")  or({factor_b_kharid.code_k} in " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) + 1 & " to " & Val(Mid(Trim(TextBox24.Text), 1, 3)) - 1 & ")) "
                        End If
                    End If
                Else
                    s6 = ""
                End If

                ' s7 is empty on both paths, so TextBox26 and TextBox22 do not narrow this kind.
                If Trim(TextBox26.Text) <> "" And Trim(TextBox22.Text) <> "" Then
                    s7 = ""
                Else
                    s7 = ""
                End If
            End If

            ''''''''''''''''' forosh bargasht      
            '''''''''''''''''' anbar 
            If ComboBox3.Text = Trim(ComboBox3.Items(3)) Then
                ' Items(3) selects factor_b_forosh. s4 uses code_f_b_f, s6 uses code_k and code_m,
                ' and s7 filters on code_b.
                If Trim(TextBox40.Text) <> "" And Trim(TextBox38.Text) <> "" Then
                    s = " and {factor_b_forosh.code_a} in " & Val(TextBox40.Text) & " to  " & Val(TextBox38.Text) & ""
                Else
                    s = ""
                End If

                If Trim(TextBox36.Text) <> "" And Trim(TextBox35.Text) <> "" And Trim(TextBox34.Text) <> "" And Trim(TextBox33.Text) <> "" Then
                    If Trim(TextBox36.Text) = Trim(TextBox34.Text) Then
                        s1 = " and (( {factor_b_forosh.code_k_g}= " & Val(TextBox36.Text) & " and {factor_b_forosh.code_k_k} >= " & Val(TextBox35.Text) & ") and ( {factor_b_forosh.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_b_forosh.code_k_k} <= " & Val(TextBox33.Text) & " )  ) "
                    Else
                        If (Val(TextBox34.Text) - Val(TextBox36.Text)) = 1 Then
                            s1 = " and (( {factor_b_forosh.code_k_g}= " & Val(TextBox36.Text) & " and {factor_b_forosh.code_k_k} >= " & Val(TextBox35.Text) & ") or ( {factor_b_forosh.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_b_forosh.code_k_k} <= " & Val(TextBox33.Text) & ") ) "
                        Else
                            s1 = " and (( {factor_b_forosh.code_k_g}= " & Val(TextBox36.Text) & " and {factor_b_forosh.code_k_k} >= " & Val(TextBox35.Text) & ") or ( {factor_b_forosh.code_k_g}  =  " & Val(Trim(TextBox34.Text)) & " and  {factor_b_forosh.code_k_k} <= " & Val(TextBox33.Text) & ")  or({factor_b_forosh.code_k_g} in " & Val(Trim(TextBox36.Text)) + 1 & " to " & Val(Trim(TextBox34.Text)) - 1 & ")) "
                        End If
                    End If
                Else
                    If Trim(TextBox36.Text) <> "" And Trim(TextBox34.Text) <> "" Then
                        s1 = " and ({factor_b_forosh.code_k_g} in " & Val(TextBox36.Text) & " to  " & Val(TextBox34.Text) & ")"
                    Else
                        s1 = ""
                    End If
                End If

                If Trim(TextBox36.Text) <> "" And Trim(TextBox34.Text) <> "" Then
                    s2 = " "
                Else
                    s2 = ""
                End If

                If Trim(TextBox32.Text) <> "" And Trim(TextBox30.Text) <> "" Then
                    ' The factor range for this kind is matched against code_f_b_f.
                    s4 = " and {factor_b_forosh.code_f_b_f} in " & Val(TextBox32.Text) & " to " & Val(TextBox30.Text) & ""
                Else
                    s4 = ""
                End If


                If IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox31.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox29.Text))) Then
                    s5 = " and {factor_b_forosh.date} in '" & Trim(TextBox31.Text) & "' to  '" & Trim(TextBox29.Text) & "'"
                Else
                    s5 = ""
                End If

                If Trim(TextBox28.Text) <> "" And Trim(TextBox24.Text) <> "" Then
                    If Mid(Trim(TextBox24.Text), 1, 3) = Mid(Trim(TextBox28.Text), 1, 3) Then
                        s6 = " and (( {factor_b_forosh.code_k}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_b_forosh.code_m} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") and ( {factor_b_forosh.code_k}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and   {factor_b_forosh.code_m} <=" & Val(Mid(Trim(TextBox24.Text), 4)) & ") ) "
                    Else
                        If (Val(Mid(Trim(TextBox24.Text), 1, 3)) - Val(Mid(Trim(TextBox28.Text), 1, 3))) = 1 Then
                            s6 = " and (( {factor_b_forosh.code_k}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_b_forosh.code_m} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") or ( {factor_b_forosh.code_k}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and   {factor_b_forosh.code_m} <=" & Val(Mid(Trim(TextBox24.Text), 4)) & ") ) "
                        Else
                            ' The gap case for this kind. Example: prefixes 200 and 205 add code_k
                            ' in 201 to 204 between the two partial ends.
                            s6 = " and (( {factor_b_forosh.code_k}= " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) & " and {factor_b_forosh.code_m} >= " & Val(Mid((Trim(TextBox28.Text)), 4)) & ") or ( {factor_b_forosh.code_k}  =  " & Val(Mid(Trim(TextBox24.Text), 1, 3)) & " and  {factor_b_forosh.code_m} <= " & Val(Mid(Trim(TextBox24.Text), 4)) & ")  or({factor_b_forosh.code_k} in " & Val(Mid((Trim(TextBox28.Text)), 1, 3)) + 1 & " to " & Val(Mid(Trim(TextBox24.Text), 1, 3)) - 1 & ")) "
                        End If
                    End If
                Else
                    s6 = ""
                End If

                If Trim(TextBox26.Text) <> "" And Trim(TextBox22.Text) <> "" Then
                    ' As for factor_forosh, both marketer-code boxes must be filled before code_b
                    ' is filtered.
                    s7 = " and {factor_b_forosh.code_b} in " & Val(TextBox26.Text) & " to  " & Val(TextBox22.Text) & ""
                Else
                    s7 = ""
                End If
            End If


            ' Second pass: the fragments built above are now assembled. A new report instance is
            ' created on each call and disposed before print_k returns.
            If ComboBox3.Text = ComboBox3.Items(0) Then
                gozareshe_k = New gozareshe_tafsiliye_f_kh
                ' rep_set.seting is applied to the new report before any parameter or formula is
                ' set.
                rep_set.seting(gozareshe_k, "", "", "", "")
                ' Parameters receive the trimmed box text as typed, even when the matching filter
                ' was dropped because only one end was filled. So the report can show a bound that
                ' did not limit its rows.
                gozareshe_k.SetParameterValue("anbar_as", Trim(TextBox40.Text))
                gozareshe_k.SetParameterValue("anbar_ta", Val(TextBox38.Text))

                gozareshe_k.SetParameterValue("groh_as", Trim(TextBox36.Text))
                gozareshe_k.SetParameterValue("groh_ta", Trim(TextBox34.Text))

                gozareshe_k.SetParameterValue("date_as", Trim(TextBox31.Text))
                gozareshe_k.SetParameterValue("date_ta", Trim(TextBox29.Text))

                gozareshe_k.SetParameterValue("moshtary_as", Trim(TextBox28.Text))
                gozareshe_k.SetParameterValue("moshtary_ta", Trim(TextBox24.Text))

                gozareshe_k.SetParameterValue("factor_as", Trim(TextBox32.Text))
                gozareshe_k.SetParameterValue("factor_ta", Trim(TextBox30.Text))

                gozareshe_k.SetParameterValue("kala_as", Trim(TextBox35.Text))
                gozareshe_k.SetParameterValue("kala_ta", Trim(TextBox33.Text))

                ' The name boxes TextBox39/37, TextBox45/47, TextBox27/23 and TextBox46/48 enter
                ' no formula fragment; they reach the report only through these parameters.
                gozareshe_k.SetParameterValue("namanbar_az", Trim(TextBox39.Text))
                gozareshe_k.SetParameterValue("namanbar_ta", Trim(TextBox37.Text))

                gozareshe_k.SetParameterValue("namgroh_az", Trim(TextBox45.Text))
                gozareshe_k.SetParameterValue("namgroh_ta", Trim(TextBox47.Text))

                gozareshe_k.SetParameterValue("nammoshtari_az", Trim(TextBox27.Text))
                gozareshe_k.SetParameterValue("nammoshtari_ta", Trim(TextBox23.Text))

                gozareshe_k.SetParameterValue("namkala_az", Trim(TextBox46.Text))
                gozareshe_k.SetParameterValue("namkala_ta", Trim(TextBox48.Text))
                ' The fragments are joined after the salmali test. If every fragment is empty, the
                ' formula is just the salmali equality. With only the factor range 10 to 20
                ' filled, it becomes that equality followed by " and {factor_kharid.code_f} in 10
                ' to 20". s1 and s6 are wrapped in parentheses, so their inner "or" stays grouped.
                gozareshe_k.RecordSelectionFormula = "{factor_kharid.salmali}=" & codesalmali & "" & s5 & s1 & s2 & s & s4 & s6 & s7
                Form_gozaresh.CrystalReportViewer1.ReportSource = gozareshe_k
                ' ShowDialog blocks until the viewer closes, so the report stays alive for as long
                ' as it is on screen.
                Form_gozaresh.ShowDialog()
                ' The viewer's source is cleared before Close and Dispose, so the default
                ' Form_gozaresh instance does not keep a reference to a disposed report.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                gozareshe_k.Close()
                gozareshe_k.Dispose()
            End If

            ' Unlike the factor_kharid report, this one also receives code_bazaryab and
            ' nambazaryab parameters.
            If ComboBox3.Text = ComboBox3.Items(1) Then
                gozareshe_f = New gozareshe_tafsiliye_f_fo
                rep_set.seting(gozareshe_f, "", "", "", "")
                gozareshe_f.SetParameterValue("anbar_as", Trim(TextBox40.Text))
                gozareshe_f.SetParameterValue("anbar_ta", Val(TextBox38.Text))

                gozareshe_f.SetParameterValue("groh_as", Trim(TextBox36.Text))
                gozareshe_f.SetParameterValue("groh_ta", Trim(TextBox34.Text))

                gozareshe_f.SetParameterValue("date_as", Trim(TextBox31.Text))
                gozareshe_f.SetParameterValue("date_ta", Trim(TextBox29.Text))

                gozareshe_f.SetParameterValue("moshtary_as", Trim(TextBox28.Text))
                gozareshe_f.SetParameterValue("moshtary_ta", Trim(TextBox24.Text))

                gozareshe_f.SetParameterValue("factor_as", Trim(TextBox32.Text))
                gozareshe_f.SetParameterValue("factor_ta", Trim(TextBox30.Text))

                gozareshe_f.SetParameterValue("kala_as", Trim(TextBox35.Text))
                gozareshe_f.SetParameterValue("kala_ta", Trim(TextBox33.Text))

                ' TextBox26 and TextBox22 are passed here as typed, matching the code_b fragment
                ' built into s7.
                gozareshe_f.SetParameterValue("code_bazaryab_as", Trim(TextBox26.Text))
                gozareshe_f.SetParameterValue("code_bazaryab_ta", Trim(TextBox22.Text))

                gozareshe_f.SetParameterValue("namanbar_az", Trim(TextBox39.Text))
                gozareshe_f.SetParameterValue("namanbar_ta", Trim(TextBox37.Text))


                gozareshe_f.SetParameterValue("namgroh_az", Trim(TextBox45.Text))
                gozareshe_f.SetParameterValue("namgroh_ta", Trim(TextBox47.Text))

                gozareshe_f.SetParameterValue("nammoshtari_az", Trim(TextBox27.Text))
                gozareshe_f.SetParameterValue("nammoshtari_ta", Trim(TextBox23.Text))

                gozareshe_f.SetParameterValue("namkala_az", Trim(TextBox46.Text))
                gozareshe_f.SetParameterValue("namkala_ta", Trim(TextBox48.Text))

                ' TextBox25 and TextBox21 are used only as parameters; they filter nothing.
                gozareshe_f.SetParameterValue("nambazaryab_az", Trim(TextBox25.Text))
                gozareshe_f.SetParameterValue("nambazaryab_ta", Trim(TextBox21.Text))

                ' The same join order applies, here rooted at factor_forosh.salmali.
                gozareshe_f.RecordSelectionFormula = "{factor_forosh.salmali}=" & codesalmali & "" & s5 & s1 & s2 & s & s4 & s6 & s7
                Form_gozaresh.CrystalReportViewer1.ReportSource = gozareshe_f
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                gozareshe_f.Close()
                gozareshe_f.Dispose()

            End If

            ' This report receives no bazaryab parameters, just as the factor_b_kharid branch
            ' builds no code_b filter.
            If ComboBox3.Text = ComboBox3.Items(2) Then
                gozareshe_k_b = New gozareshe_tafsiliye_f_b_kh
                rep_set.seting(gozareshe_k_b, "", "", "", "")
                gozareshe_k_b.SetParameterValue("anbar_as", Trim(TextBox40.Text))
                gozareshe_k_b.SetParameterValue("anbar_ta", Val(TextBox38.Text))

                gozareshe_k_b.SetParameterValue("groh_as", Trim(TextBox36.Text))
                gozareshe_k_b.SetParameterValue("groh_ta", Trim(TextBox34.Text))

                gozareshe_k_b.SetParameterValue("date_as", Trim(TextBox31.Text))
                gozareshe_k_b.SetParameterValue("date_ta", Trim(TextBox29.Text))

                gozareshe_k_b.SetParameterValue("moshtary_as", Trim(TextBox28.Text))
                gozareshe_k_b.SetParameterValue("moshtary_ta", Trim(TextBox24.Text))

                gozareshe_k_b.SetParameterValue("factor_as", Trim(TextBox32.Text))
                gozareshe_k_b.SetParameterValue("factor_ta", Trim(TextBox30.Text))

                gozareshe_k_b.SetParameterValue("kala_as", Trim(TextBox35.Text))
                gozareshe_k_b.SetParameterValue("kala_ta", Trim(TextBox33.Text))

                gozareshe_k_b.SetParameterValue("namanbar_az", Trim(TextBox39.Text))
                gozareshe_k_b.SetParameterValue("namanbar_ta", Trim(TextBox37.Text))

                gozareshe_k_b.SetParameterValue("namgroh_az", Trim(TextBox45.Text))
                gozareshe_k_b.SetParameterValue("namgroh_ta", Trim(TextBox47.Text))

                gozareshe_k_b.SetParameterValue("nammoshtari_az", Trim(TextBox27.Text))
                gozareshe_k_b.SetParameterValue("nammoshtari_ta", Trim(TextBox23.Text))

                gozareshe_k_b.SetParameterValue("namkala_az", Trim(TextBox46.Text))
                gozareshe_k_b.SetParameterValue("namkala_ta", Trim(TextBox48.Text))

                ' The formula is rooted at factor_b_kharid.salmali. s7 is always empty here, so it
                ' adds nothing to the formula.
                gozareshe_k_b.RecordSelectionFormula = "{factor_b_kharid.salmali}=" & codesalmali & "" & s5 & s1 & s2 & s & s4 & s6 & s7
                Form_gozaresh.CrystalReportViewer1.ReportSource = gozareshe_k_b
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                gozareshe_k_b.Close()
                gozareshe_k_b.Dispose()
            End If

            ' The factor_b_forosh report mirrors factor_forosh, including the code_bazaryab and
            ' nambazaryab parameters.
            If ComboBox3.Text = ComboBox3.Items(3) Then
                gozareshe_f_b = New gozareshe_tafsiliye_f_b_fo
                rep_set.seting(gozareshe_f_b, "", "", "", "")
                gozareshe_f_b.SetParameterValue("anbar_as", Trim(TextBox40.Text))
                gozareshe_f_b.SetParameterValue("anbar_ta", Val(TextBox38.Text))

                gozareshe_f_b.SetParameterValue("groh_as", Trim(TextBox36.Text))
                gozareshe_f_b.SetParameterValue("groh_ta", Trim(TextBox34.Text))

                gozareshe_f_b.SetParameterValue("date_as", Trim(TextBox31.Text))
                gozareshe_f_b.SetParameterValue("date_ta", Trim(TextBox29.Text))

                gozareshe_f_b.SetParameterValue("moshtary_as", Trim(TextBox28.Text))
                gozareshe_f_b.SetParameterValue("moshtary_ta", Trim(TextBox24.Text))

                gozareshe_f_b.SetParameterValue("factor_as", Trim(TextBox32.Text))
                gozareshe_f_b.SetParameterValue("factor_ta", Trim(TextBox30.Text))

                gozareshe_f_b.SetParameterValue("kala_as", Trim(TextBox35.Text))
                gozareshe_f_b.SetParameterValue("kala_ta", Trim(TextBox33.Text))

                ' These values match the code_b range placed in s7 for this kind.
                gozareshe_f_b.SetParameterValue("code_bazaryab_as", Trim(TextBox26.Text))
                gozareshe_f_b.SetParameterValue("code_bazaryab_ta", Trim(TextBox22.Text))

                gozareshe_f_b.SetParameterValue("namanbar_az", Trim(TextBox39.Text))
                gozareshe_f_b.SetParameterValue("namanbar_ta", Trim(TextBox37.Text))

                gozareshe_f_b.SetParameterValue("namgroh_az", Trim(TextBox45.Text))
                gozareshe_f_b.SetParameterValue("namgroh_ta", Trim(TextBox47.Text))

                gozareshe_f_b.SetParameterValue("nammoshtari_az", Trim(TextBox27.Text))
                gozareshe_f_b.SetParameterValue("nammoshtari_ta", Trim(TextBox23.Text))

                gozareshe_f_b.SetParameterValue("namkala_az", Trim(TextBox46.Text))
                gozareshe_f_b.SetParameterValue("namkala_ta", Trim(TextBox48.Text))

                gozareshe_f_b.SetParameterValue("nambazaryab_az", Trim(TextBox25.Text))
                gozareshe_f_b.SetParameterValue("nambazaryab_ta", Trim(TextBox21.Text))

                ' The formula is rooted at factor_b_forosh.salmali and joined in the same fragment
                ' order as the other three kinds.
                gozareshe_f_b.RecordSelectionFormula = "{factor_b_forosh.salmali}=" & codesalmali & "" & s5 & s1 & s2 & s & s4 & s6 & s7
                Form_gozaresh.CrystalReportViewer1.ReportSource = gozareshe_f_b
                Form_gozaresh.ShowDialog()
                ' As in the other branches, the source is cleared before the report is closed and
                ' disposed.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                gozareshe_f_b.Close()
                gozareshe_f_b.Dispose()
            End If

        End If
    End Sub
#End Region
End Class
