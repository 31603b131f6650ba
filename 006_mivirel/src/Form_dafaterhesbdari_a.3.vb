' Builds and shows one of several Crystal Reports from the values entered on this form. print
' first checks that sanad2 holds rows for codesalmali and that the from/to ranges are not
' reversed. It then branches on the level chosen in ComboBox3, which picks the view the report
' reads: daftarrozname, rozname_moin or yaft_sanad_kol. In each branch it builds two parallel
' filter sets from the same inputs. Crystal selection-formula fragments go into s, st, st1 and
' st3, and SQL fragments go into st4, st5 and st6, which drive the sums stored in bad and bas.
' Those sums, the range values and the selection formula are handed to the chosen report, which
' Form_gozaresh then shows modally.
Imports rep_set
Partial Public Class Form_dafaterhesbdari_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; all input comes from the form's controls, and the
    ''' only outputs are a message box or the modal report viewer. The filter strings and bad/bas
    ''' are not declared here, so each run overwrites state that lives outside the method, and a
    ''' fragment that no branch assigns keeps its value from an earlier run.
    ''' </summary>
    Public Sub print()
        Dim dt As New DataTable
        ' This guard query runs before the Try, so an exception raised here or while reading
        ' dt.Rows reaches the caller instead of the error box at the end. codesalmali is placed
        ' inside a quoted SQL literal.
        dt = objDbfunctions.FunQry("select * from sanad2 where  salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
        ' With zero sanad2 rows for this codesalmali, no filter or report is built. The user sees
        ' the "no document recorded" message and the method returns.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "سندی ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try


            ' Rejects a reversed range before anything is built. Document numbers go through Val,
            ' so "9" against "10" tests 9 > 10, which is false and passes; non-numeric text
            ' becomes 0. Dates are compared as trimmed strings, which orders them correctly only
            ' when both have the same fixed-width layout: "1400/02/01" > "1400/11/30" is false
            ' because '0' < '1' at the sixth character. Or evaluates both sides, and both checks
            ' run whichever mode sndaz selects.
            If Val(sanadaz.Text) > Val(sanadta.Text) Or Trim(TextBox2.Text) > Trim(tarikhta.Text) Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' The trimmed text of ComboBox3 is matched against four fixed labels, each naming a
            ' level and so the view and reports used. Any other text, including an empty box,
            ' reaches the empty Case Else near the end.
            Select Case Trim(ComboBox3.Text)
                Case "سطح كل"

                    ' Maps the status choice in ComboBox1 onto the Crystal fragment s, using the
                    ' boolean fields sabt and sabt_gati as True/false, false/false or true/true;
                    ' the all-documents label adds no condition. There is no Case Else, so
                    ' unrecognised text leaves s unchanged from the previous run.
                    Select Case Trim(ComboBox1.Text)
                        Case "اسناد موقت"
                            s = " and {daftarrozname.sabt}=True and {daftarrozname.sabt_gati}=false"
                        Case "اسناد پيش نويس"
                            s = "  and {daftarrozname.sabt}=false and {daftarrozname.sabt_gati}=false"
                        Case "اسناد دايم"
                            s = "  and {daftarrozname.sabt}=true and {daftarrozname.sabt_gati}=true"
                        Case "كليه اسناد"
                            s = ""
                    End Select
                    ' The emptiness test uses the untrimmed text, so a box holding only spaces
                    ' still adds a description filter, with nothing between the wildcards.
                    If TextBox5.Text = "" Then

                        st1 = ""

                    Else 'to sharh ba tozihat
                        ' Crystal's like uses * as its wildcard, so the text x becomes like '*x*',
                        ' a contains match on sharh. Single quotes are doubled so that a'b becomes
                        ' a''b and stays inside the literal.
                        st1 = " and ({daftarrozname.sharh} like '*" & Replace(Trim(TextBox5.Text), "'", "''") & "*')"

                    End If
                    ' sndaz chooses a document-number range or a date range. In number mode both
                    ' bounds go into st as unquoted Val results and st3 is cleared. For example,
                    ' sanadaz "5" and sanadta "20" give " and {daftarrozname.code_s} >= 5 and
                    ' {daftarrozname.code_s} <= 20".
                    If sndaz.Checked = True Then
                        st = " and {daftarrozname.code_s} >= " & Val(sanadaz.Text) & " and {daftarrozname.code_s} <= " & Val(sanadta.Text) & ""
                        st3 = ""

                    Else

                        ' In date mode the range is split: st holds the lower bound and st3 the
                        ' upper, both as quoted strings. They use the raw text, whereas the
                        ' tarikhaz/tarikhta parameters later get trimmed text.
                        st = " and {daftarrozname.date} >= '" & Replace(TextBox2.Text, "'", "''") & "'"
                        st3 = " and {daftarrozname.date} <= '" & Replace(tarikhta.Text, "'", "''") & "'"

                    End If
                    ' The same status choice is mapped again, this time as SQL for the sums, so
                    ' sabt and sabt_gati are compared to quoted 'True'/'false' strings instead of
                    ' Crystal booleans. The first label's fragment starts with "and" and has no
                    ' leading space; it still reads correctly because st6, which comes before it,
                    ' ends in a space.
                    Select Case Trim(ComboBox1.Text)
                        Case "اسناد موقت"
                            st4 = "and sabt='True' and sabt_gati='false'"
                        Case "اسناد پيش نويس"
                            st4 = " and sabt='false' and sabt_gati='false'"
                        Case "اسناد دايم"
                            st4 = " and sabt='true' and sabt_gati='true'"
                        Case "كليه اسناد"
                            st4 = ""
                    End Select
                    ' SQL form of the description filter, using % wildcards where the Crystal
                    ' fragment uses *; it is appended after the status fragment in the sum
                    ' queries.
                    If TextBox5.Text = "" Then

                        st5 = ""

                    Else 'to sharh ba tozihat
                        st5 = " and sharh   like '%" & Replace(Trim(TextBox5.Text), "'", "''") & "%'"

                    End If
                    ' st6 keeps only rows that lie before the start of the range, so bad and bas
                    ' total what precedes the report. In number mode that is code_s below sanadaz;
                    ' in date mode it is date below TextBox2. No upper bound applies. Here the
                    ' number is quoted, so sanadaz "10" gives " and code_s < '10' ".
                    If sndaz.Checked = True Then
                        st6 = " and code_s < '" & Replace(sanadaz.Text, "'", "''") & "' "

                    Else

                        st6 = " and date <'" & Replace(TextBox2.Text, "'", "''") & "' "

                    End If

                    ' bad and bas are the sums of Expr1 and Expr3 over daftarrozname for
                    ' codesalmali, with st6, st4 and st5 appended in that order. Each result is
                    ' turned to text and back to a number with Val. For example, if the earlier
                    ' matching rows carry Expr1 values of 100 and 250, bad becomes 350.
                    bad = Val(objDbfunctions.FunQry("select sum(Expr1) from daftarrozname where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & " ", ClsFunction.DataType.Int64).ToString)
                    bas = Val(objDbfunctions.FunQry("select sum(Expr3) from daftarrozname where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & "", ClsFunction.DataType.Int64).ToString)

                    '_____________________________________________________________________________________________________
                    Select Case Trim(ComboBox34.Text)
                        ' ComboBox34 picks the layout. Its trimmed text is compared in turn with
                        ' the first seven list items, each tied to its own report class, and
                        ' unmatched text falls to the base report in Case Else. Items(n) is
                        ' evaluated only once the earlier cases fail, so the list needs at least
                        ' as many items as the comparisons actually reached; otherwise
                        ' ArgumentOutOfRangeException ends up in the Catch.
                        Case Trim(ComboBox34.Items(0))

                            '_____________________________________________________
                            Dim RPT As New RPTrozname_kol_24()
                            ' seting is called on each new report before any parameter is set, and
                            ' every call in this method passes four empty strings.
                            seting(RPT, "", "", "", "")
                            ' count_r gets Val of TextBox6 here, so empty or non-numeric text
                            ' arrives as 0.
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            ' The date parameters get trimmed text in both modes, so the report
                            ' receives them even when the selection is by document number.
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            ' CheckBox1 decides whether the earlier sums reach the report. When it
                            ' is unchecked, both parameters are set explicitly to 0 instead of
                            ' being left unset, and the sum queries have still run.
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            ' The final selection formula puts the salmali value from
                            ' Form_main.TextBox5 unquoted first, then appends st, s, st3 and st1.
                            ' For example, salmali 12, numbers 5 to 20, all statuses and no
                            ' description give "{daftarrozname.salmali}=12  and
                            ' {daftarrozname.code_s} >= 5 and {daftarrozname.code_s} <= 20". The
                            ' sums use codesalmali instead, so both must hold the same value for
                            ' the report rows and the carried totals to agree.
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            ' The report is attached to the viewer on Form_gozaresh's default
                            ' instance.
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            ' ShowDialog is modal, so print does not return until the user closes
                            ' the viewer.
                            Form_gozaresh.ShowDialog()


                            '_____________________________________________________________________________
                        Case Trim(ComboBox34.Items(1))
                            '_____________________________________________________
                            Dim RPT As New RPTrozname_kol_25()
                            ' Second layout: only the report class differs from the first case,
                            ' and the filters and sums built above are reused unchanged.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad ", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad ", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            ' The formula is identical in every daftarrozname layout, so a change
                            ' to the filters must be repeated in each case.
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()
                            '_____________________________________________________
                            '_____________________________________________________________________________
                        Case Trim(ComboBox34.Items(2))
                            '_____________________________________________________
                            Dim RPT As New RPTrozname_kol_26()
                            ' Third layout; it gets the same parameter sequence, the same
                            ' CheckBox1 rule for the sums and the same selection formula.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad ", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad ", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()
                            '_____________________________________________________
                            '_____________________________________________________________________________
                        Case Trim(ComboBox34.Items(3))
                            '_____________________________________________________
                            Dim RPT As New RPTrozname_kol_27()
                            ' Fourth layout, built the same way as the cases above it.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad ", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad ", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()
                            '_____________________________________________________
                            '_____________________________________________________________________________
                        Case Trim(ComboBox34.Items(4))
                            '_____________________________________________________
                            Dim RPT As New RPTrozname_kol_28()
                            ' Fifth layout, again with the shared filters and sums.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad ", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad ", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()
                            '_____________________________________________________
                            '_____________________________________________________________________________
                        Case Trim(ComboBox34.Items(5))
                            '_____________________________________________________
                            Dim RPT As New RPTrozname_kol_29()
                            ' Sixth layout, with the same parameter and formula steps.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad ", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad ", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()
                            '_____________________________________________________
                        Case Trim(ComboBox34.Items(6))
                            '_____________________________________________________
                            Dim RPT As New RPTrozname_kol_30()
                            ' Seventh and last listed layout; any text beyond Items(6) goes to
                            ' Case Else.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad ", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad ", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()
                            '_____________________________________________________
                        Case Else

                            '_____________________________________________________
                            Dim RPT As New RPTrozname_kol()
                            ' Fallback layout for ComboBox34 text that matches none of the seven
                            ' items, including an empty box.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad ", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad ", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            ' Same formula as the numbered layouts, so the fallback shows the same
                            ' rows and only its layout differs.
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()


                            '_____________________________________________________
                    End Select
                    '_______________________________________________________________________________________________________
                Case "سطح معين"
                    ' The next level repeats the same steps against rozname_moin, with that view's
                    ' name in every Crystal field reference. As before, unmatched status text
                    ' leaves s unchanged.
                    Select Case Trim(ComboBox1.Text)
                        Case "اسناد موقت"
                            s = " and {rozname_moin.sabt}=True and {rozname_moin.sabt_gati}=false"
                        Case "اسناد پيش نويس"
                            s = "  and {rozname_moin.sabt}=false and {rozname_moin.sabt_gati}=false"
                        Case "اسناد دايم"
                            s = "  and {rozname_moin.sabt}=true and {rozname_moin.sabt_gati}=true"
                        Case "كليه اسناد"
                            s = ""

                    End Select

                    ' The test is on the untrimmed text; only a truly empty box skips the
                    ' description filter.
                    If TextBox5.Text = "" Then

                        st1 = ""

                    Else 'to sharh ba tozihat
                        ' Crystal contains match on rozname_moin.sharh with doubled quotes,
                        ' mirroring the daftarrozname branch.
                        st1 = " and ({rozname_moin.sharh} like '*" & Replace(Trim(TextBox5.Text), "'", "''") & "*')"

                    End If
                    ' Number mode puts both Val bounds into st and clears st3; date mode splits
                    ' the bounds between st and st3.
                    If sndaz.Checked = True Then
                        st = " and {rozname_moin.code_s} >= " & Val(sanadaz.Text) & " and {rozname_moin.code_s} <= " & Val(sanadta.Text) & ""
                        st3 = ""

                    Else

                        ' The lower date bound carries a trailing space here; the formula's
                        ' spacing does not change which rows match.
                        st = " and {rozname_moin.date} >= '" & Replace(TextBox2.Text, "'", "''") & "' "
                        st3 = " and {rozname_moin.date} <= '" & Replace(tarikhta.Text, "'", "''") & "'"

                    End If
                    ' SQL status fragment for the rozname_moin sums, using the same quoted
                    ' true/false text as the first branch.
                    Select Case Trim(ComboBox1.Text)
                        Case "اسناد موقت"
                            st4 = "and sabt='True' and sabt_gati='false'"
                        Case "اسناد پيش نويس"
                            st4 = " and sabt='false' and sabt_gati='false'"
                        Case "اسناد دايم"
                            st4 = " and sabt='true' and sabt_gati='true'"
                        Case "كليه اسناد"
                            st4 = ""
                    End Select
                    ' SQL description filter with % wildcards, applied to the sharh column of
                    ' rozname_moin.
                    If TextBox5.Text = "" Then

                        st5 = ""

                    Else 'to sharh ba tozihat
                        st5 = " and sharh   like '%" & Replace(Trim(TextBox5.Text), "'", "''") & "%'"

                    End If
                    ' Same "before the range" condition as the first branch, with code_s compared
                    ' to quoted text in number mode.
                    If sndaz.Checked = True Then
                        st6 = " and code_s < '" & Replace(sanadaz.Text, "'", "''") & "' "

                    Else

                        st6 = " and date <'" & Replace(TextBox2.Text, "'", "''") & "' "

                    End If

                    ' This view's totals come from Expr1 and Expr2, not Expr1 and Expr3 as on
                    ' daftarrozname; both queries share the same appended conditions.
                    bad = Val(objDbfunctions.FunQry("select sum(Expr1) from rozname_moin where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & " ", ClsFunction.DataType.Int64).ToString)
                    bas = Val(objDbfunctions.FunQry("select sum(Expr2) from rozname_moin where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & "", ClsFunction.DataType.Int64).ToString)


                    ' This level has a single layout, and ComboBox34 is not consulted.
                    Dim RPT As New RPTroznem_moin()
                    seting(RPT, "", "", "", "")
                    ' count_r is passed here as trimmed text, whereas the daftarrozname layouts
                    ' get Val of it.
                    RPT.SetParameterValue("count_r", Trim(TextBox6.Text))
                    RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                    RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                    RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                    RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                    ' The same CheckBox1 rule applies: either the sums computed above or explicit
                    ' zeros.
                    If CheckBox1.Checked = True Then
                        RPT.SetParameterValue("bad", bad)
                        RPT.SetParameterValue("bas", bas)
                    Else
                        RPT.SetParameterValue("bad", 0)
                        RPT.SetParameterValue("bas", 0)

                    End If
                    ' The formula is keyed on rozname_moin.salmali and otherwise built in the same
                    ' order: st, s, st3, st1.
                    RPT.RecordSelectionFormula = "{rozname_moin.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                    Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                    Form_gozaresh.ShowDialog()

                ' The row-matched level reads yaft_sanad_kol; its status and range fragments
                ' follow the same pattern with that view's name.
                Case "مطابق با رديف سند"
                    Select Case Trim(ComboBox1.Text)
                        Case "اسناد موقت"
                            s = " and {yaft_sanad_kol.sabt}=True and {yaft_sanad_kol.sabt_gati}=false"
                        Case "اسناد پيش نويس"
                            s = "  and {yaft_sanad_kol.sabt}=false and {yaft_sanad_kol.sabt_gati}=false"
                        Case "اسناد دايم"
                            s = "  and {yaft_sanad_kol.sabt}=true and {yaft_sanad_kol.sabt_gati}=true"
                        Case "كليه اسناد"
                            s = ""
                    End Select
                    ' As in the other branches, an empty box skips the Crystal description filter
                    ' entirely.
                    If TextBox5.Text = "" Then

                        st1 = ""

                    Else 'to sharh ba tozihat
                        ' The Crystal description filter here tests sharh_artical, while the SQL
                        ' fragment st5 below tests sharh.
                        st1 = " and ({yaft_sanad_kol.sharh_artical} like '*" & Replace(Trim(TextBox5.Text), "'", "''") & "*')"

                    End If
                    ' Same number-or-date choice, producing st and st3 for yaft_sanad_kol.
                    If sndaz.Checked = True Then
                        st = " and {yaft_sanad_kol.code_s} >= " & Val(sanadaz.Text) & " and {yaft_sanad_kol.code_s} <= " & Val(sanadta.Text) & ""
                        st3 = ""

                    Else

                        st = " and {yaft_sanad_kol.date} >= '" & Replace(TextBox2.Text, "'", "''") & "'"
                        st3 = " and {yaft_sanad_kol.date} <= '" & Replace(tarikhta.Text, "'", "''") & "'"

                    End If
                    ' SQL status fragment for the yaft_sanad_kol sums.
                    Select Case Trim(ComboBox1.Text)
                        Case "اسناد موقت"
                            st4 = "and sabt='True' and sabt_gati='false'"
                        Case "اسناد پيش نويس"
                            st4 = " and sabt='false' and sabt_gati='false'"
                        Case "اسناد دايم"
                            st4 = " and sabt='true' and sabt_gati='true'"
                        Case "كليه اسناد"
                            st4 = ""
                    End Select
                    ' SQL description filter with % wildcards for the sums.
                    If TextBox5.Text = "" Then

                        st5 = ""

                    Else 'to sharh ba tozihat
                        st5 = " and sharh   like '%" & Replace(Trim(TextBox5.Text), "'", "''") & "%'"

                    End If
                    ' Rows before the range start, by code_s or by date, feed the totals.
                    If sndaz.Checked = True Then
                        st6 = " and code_s < '" & Replace(sanadaz.Text, "'", "''") & "' "

                    Else

                        st6 = " and date <'" & Replace(TextBox2.Text, "'", "''") & "' "

                    End If

                    ' Totals for this level come from the mablag_bad and mablag_bas columns of
                    ' yaft_sanad_kol, with the same appended conditions.
                    bad = Val(objDbfunctions.FunQry("select sum(mablag_bad) from yaft_sanad_kol where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & " ", ClsFunction.DataType.Int64).ToString)
                    bas = Val(objDbfunctions.FunQry("select sum(mablag_bas) from yaft_sanad_kol where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & "", ClsFunction.DataType.Int64).ToString)
                    ' There is one layout for this level, with no ComboBox34 choice.
                    Dim RPT As New RPTroznem_motabg_radif()
                    seting(RPT, "", "", "", "")
                    ' count_r is again passed as trimmed text, as in the rozname_moin branch.
                    RPT.SetParameterValue("count_r", Trim(TextBox6.Text))
                    RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                    RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                    RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                    RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                    If CheckBox1.Checked = True Then
                        RPT.SetParameterValue("bad", bad)
                        RPT.SetParameterValue("bas", bas)
                    Else
                        RPT.SetParameterValue("bad", 0)
                        RPT.SetParameterValue("bas", 0)

                    End If
                    ' The selection formula on yaft_sanad_kol is built with the same concatenation
                    ' order as the other levels.
                    RPT.RecordSelectionFormula = "{yaft_sanad_kol.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                    Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                    Form_gozaresh.ShowDialog()
                    '___________________________________
                Case "ماهيانه"

                    ' The monthly level uses daftarrozname with exactly the same Crystal and SQL
                    ' fragments as the first level; only the report classes and two extra
                    ' parameters differ.
                    Select Case Trim(ComboBox1.Text)
                        Case "اسناد موقت"
                            s = " and {daftarrozname.sabt}=True and {daftarrozname.sabt_gati}=false"
                        Case "اسناد پيش نويس"
                            s = "  and {daftarrozname.sabt}=false and {daftarrozname.sabt_gati}=false"
                        Case "اسناد دايم"
                            s = "  and {daftarrozname.sabt}=true and {daftarrozname.sabt_gati}=true"
                        Case "كليه اسناد"
                            s = ""
                    End Select
                    ' Same Crystal description filter on daftarrozname.sharh as the first branch.
                    If TextBox5.Text = "" Then

                        st1 = ""

                    Else 'to sharh ba tozihat
                        st1 = " and ({daftarrozname.sharh} like '*" & Replace(Trim(TextBox5.Text), "'", "''") & "*')"

                    End If
                    ' Same number-or-date range fragments as the first branch.
                    If sndaz.Checked = True Then
                        st = " and {daftarrozname.code_s} >= " & Val(sanadaz.Text) & " and {daftarrozname.code_s} <= " & Val(sanadta.Text) & ""
                        st3 = ""

                    Else

                        st = " and {daftarrozname.date} >= '" & Replace(TextBox2.Text, "'", "''") & "'"
                        st3 = " and {daftarrozname.date} <= '" & Replace(tarikhta.Text, "'", "''") & "'"

                    End If
                    ' SQL status fragment for the monthly sums.
                    Select Case Trim(ComboBox1.Text)
                        Case "اسناد موقت"
                            st4 = "and sabt='True' and sabt_gati='false'"
                        Case "اسناد پيش نويس"
                            st4 = " and sabt='false' and sabt_gati='false'"
                        Case "اسناد دايم"
                            st4 = " and sabt='true' and sabt_gati='true'"
                        Case "كليه اسناد"
                            st4 = ""
                    End Select
                    ' SQL description filter for the monthly sums.
                    If TextBox5.Text = "" Then

                        st5 = ""

                    Else 'to sharh ba tozihat
                        st5 = " and sharh   like '%" & Replace(Trim(TextBox5.Text), "'", "''") & "%'"

                    End If
                    ' The condition for rows before the range, identical to the first branch.
                    If sndaz.Checked = True Then
                        st6 = " and code_s < '" & Replace(sanadaz.Text, "'", "''") & "' "

                    Else

                        st6 = " and date <'" & Replace(TextBox2.Text, "'", "''") & "' "

                    End If

                    ' Same Expr1/Expr3 totals as the first level, so the two levels carry
                    ' identical earlier sums for the same inputs.
                    bad = Val(objDbfunctions.FunQry("select sum(Expr1) from daftarrozname where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & " ", ClsFunction.DataType.Int64).ToString)
                    bas = Val(objDbfunctions.FunQry("select sum(Expr3) from daftarrozname where  salmali='" & codesalmali & "'  " & st6 & st4 & st5 & "", ClsFunction.DataType.Int64).ToString)

                    '_____________________________________________________________________________________________________
                    Select Case Trim(ComboBox34.Text)
                        ' The layout choice again tests ComboBox34 against its first seven items,
                        ' now mapping each one to a monthly report class.
                        Case Trim(ComboBox34.Items(0))

                            '_____________________________________________________
                            Dim RPT As New RPTrroznem_mah_24()
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            ' code_f from ComboBox4 and date, a second copy of the trimmed
                            ' tarikhta, are passed only to the monthly layouts, in both number and
                            ' date mode.
                            RPT.SetParameterValue("code_f", Trim(ComboBox4.Text))
                            RPT.SetParameterValue("date", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()

                            '_____________________________________________________________________________
                        Case Trim(ComboBox34.Items(1))
                            '_____________________________________________________
                            Dim RPT As New RPTrroznem_mah_25()
                            ' Second monthly layout; its parameters, including code_f and date,
                            ' match the first.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            RPT.SetParameterValue("code_f", Trim(ComboBox4.Text))
                            RPT.SetParameterValue("date", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()
                            '_____________________________________________________
                            '_____________________________________________________________________________
                        Case Trim(ComboBox34.Items(2))
                            '_____________________________________________________
                            Dim RPT As New RPTrroznem_mah_26()
                            ' Third monthly layout, with the same steps.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            RPT.SetParameterValue("code_f", Trim(ComboBox4.Text))
                            RPT.SetParameterValue("date", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()
                            '_____________________________________________________
                            '_____________________________________________________________________________
                        Case Trim(ComboBox34.Items(3))
                            '_____________________________________________________
                            Dim RPT As New RPTrroznem_mah_27()
                            ' Fourth monthly layout, with the same steps.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            RPT.SetParameterValue("code_f", Trim(ComboBox4.Text))
                            RPT.SetParameterValue("date", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()
                            '_____________________________________________________
                            '_____________________________________________________________________________
                        Case Trim(ComboBox34.Items(4))
                            '_____________________________________________________
                            Dim RPT As New RPTrroznem_mah_28()
                            ' Fifth monthly layout, with the same steps.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            RPT.SetParameterValue("code_f", Trim(ComboBox4.Text))
                            RPT.SetParameterValue("date", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()
                            '_____________________________________________________
                            '_____________________________________________________________________________
                        Case Trim(ComboBox34.Items(5))
                            '_____________________________________________________
                            Dim RPT As New RPTrroznem_mah_29()

                            ' Sixth monthly layout, with the same steps.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            RPT.SetParameterValue("code_f", Trim(ComboBox4.Text))
                            RPT.SetParameterValue("date", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()
                            '_____________________________________________________
                        Case Trim(ComboBox34.Items(6))
                            '_____________________________________________________
                            Dim RPT As New RPTrroznem_mah_30()

                            ' Seventh monthly layout; text beyond Items(6) goes to the fallback
                            ' below.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            RPT.SetParameterValue("code_f", Trim(ComboBox4.Text))
                            RPT.SetParameterValue("date", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()


                            '_____________________________________________________
                        Case Else
                            '_____________________________________________________
                            Dim RPT As New RPTrroznem_mah()
                            ' Fallback monthly layout for unmatched or empty ComboBox34 text; it
                            ' still receives code_f and date.
                            seting(RPT, "", "", "", "")
                            RPT.SetParameterValue("count_r", Val(TextBox6.Text))
                            RPT.SetParameterValue("sanadaz", Val(sanadaz.Text))
                            RPT.SetParameterValue("sanadta", Val(sanadta.Text))
                            RPT.SetParameterValue("tarikhaz", Trim(TextBox2.Text))
                            RPT.SetParameterValue("tarikhta", Trim(tarikhta.Text))
                            RPT.SetParameterValue("code_f", Trim(ComboBox4.Text))
                            RPT.SetParameterValue("date", Trim(tarikhta.Text))
                            If CheckBox1.Checked = True Then
                                RPT.SetParameterValue("bad", bad)
                                RPT.SetParameterValue("bas", bas)
                            Else
                                RPT.SetParameterValue("bad", 0)
                                RPT.SetParameterValue("bas", 0)

                            End If
                            ' Same daftarrozname formula as every other monthly case, so the
                            ' monthly layouts differ only in presentation.
                            RPT.RecordSelectionFormula = "{daftarrozname.salmali}=" & Trim(Form_main.TextBox5.Text) & " " & st & s & st3 & st1
                            Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
                            Form_gozaresh.ShowDialog()


                            '_____________________________________________________
                    End Select

                ' Any level text other than the four labels ends here with no report and no
                ' message.
                Case Else


            End Select


        Catch ex As Exception
            ' An exception from the sum queries, the Items lookups or the report classes is shown
            ' with its message in an error box, and print then ends.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

End Class
