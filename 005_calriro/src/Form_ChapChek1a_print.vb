' Prints a check by filling a Crystal Reports check layout from one accounting-document row, then
' moving its fields to positions held in form-level values. The toolbar click handler picks the
' path. When ComboBox2 holds the general type it hands off to printnew2, which in turn sends three
' named organizations to printnew2Tabriz; otherwise it fills the chek_malat_asli layout itself.
' Both routines read the same row through objDbfunctions.FunQry and write the date, the
' digit-spaced amount, the worded amount and the payee text into report parameters. They then
' place the report objects and send the report to Form_gozaresh's viewer for printing. Option
' Compare Text makes every string equality test here case-insensitive.
Option Compare Text
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Fensaro
Partial Public Class Form_ChapChek1a
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills and prints the chek_malat_aslinew layout, using the same steps as the click handler
    ''' below.
    ''' </summary>
    Private Sub printnew2()

        ' These three organization names are handled by printnew2Tabriz, and nothing after this
        ' point runs for them.
        If set_data.name_shercatAsli = "بخشداری تبریز" Or _
            set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or set_data.name_shercatAsli = "بخشداری باسمنج" Then
            printnew2Tabriz()
            Exit Sub
        End If


        Dim report As New chek_malat_aslinew
        Dim c As ReportObject
        ' Only FieldObjects get a new font, and TextObjects keep their design fonts. If cc1 holds
        ' "A1Tahoma" the size is 8 and if it holds "Titr" the size is 10; any other text leaves
        ' every font unchanged.
        For Each c In report.ReportDefinition.ReportObjects
            If c.[GetType]().Name.Equals("TextObject") Then

            ElseIf c.[GetType]().Name.Equals("FieldObject") Then
                If cc1.Text.Trim = "A1Tahoma" Then
                    DirectCast(c, FieldObject).ApplyFont(New System.Drawing.Font(cc1.Text.Trim, 8))
                ElseIf cc1.Text.Trim = "Titr" Then
                    DirectCast(c, FieldObject).ApplyFont(New System.Drawing.Font(cc1.Text.Trim, 10))

                End If

            End If
        Next


        ' The row is found by fiscal year, by the document number in Form_sanad_ha1a.TextBox1, by
        ' the row number in column 18 of that form's current grid row, and by five codes with
        ' their single quotes doubled. Later steps read columns by position: 0 is the amount, 1
        ' the check date and 2 the payee. An empty result makes Rows(0) throw here, outside the
        ' Try below.
        dt = objDbfunctions.FunQry("select mab_bas,dae_ch,vagh,ShomareSheba,Nazadebank,sharh_articl from sanad2 where salmali=" & set_data.id_salmali.ToString & " and code_s= " & Val(Form_sanad_ha1a.TextBox1.Text) & " and r=" & Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString) & "and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)


        Dim mab_h_1, date_a As String

        ' An amount longer than three characters is split into a thousands part and its last three
        ' digits. For example, "1250500" gives Adad("1250000"), then " و ", then Three("500"),
        ' then the currency word. When Three returns blank for the last three digits, the
        ' connector and that part are left out. Amounts of up to three characters go whole to
        ' Three.
        If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
            If Trim(Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) = "" Then
                mab_h_1 = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len((Trim(dt.Rows(0).Item(0).ToString))) - 3) + "000") + " ریال"
            Else
                mab_h_1 = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len((Trim(dt.Rows(0).Item(0).ToString))) - 3) + "000") + " و " + Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)) + " ریال"
            End If
        Else
            mab_h_1 = Three(Trim(dt.Rows(0).Item(0).ToString)) + " ریال"

        End If




        ' Slashes are removed and the first eight characters are spaced apart, so "1234/56/78"
        ' becomes "1 2 3 4 5 6 7 8". Mid returns "" past the end, so a shorter date ends in
        ' spaces, and characters beyond the eighth are dropped.
        date_a = Trim(dt.Rows(0).Item(1).ToString).Replace("/", "")

        date_a = Mid(date_a, 1, 1) + " " + Mid(date_a, 2, 1) + " " + Mid(date_a, 3, 1) + " " + Mid(date_a, 4, 1) + " " + Mid(date_a, 5, 1) + " " + Mid(date_a, 6, 1) + " " + Mid(date_a, 7, 1) + " " + Mid(date_a, 8, 1)

        report.SetParameterValue("date_a", date_a)

        Dim dblMoney As New Double()
        Dim strMoney As String
        Dim st3 As String
        ' Val reads only the leading number and drops leading zeros, so "0012500" becomes 12500
        ' and then "1 2 5 0 0". The result is wrapped in ### on both sides.
        dblMoney = Val(Trim(dt.Rows(0).Item(0).ToString))
        strMoney = dblMoney.ToString()
        st3 = ""
        For a As Integer = 1 To strMoney.Length
            If a = 1 Then
                st3 = Mid(strMoney, a, 1)
            Else
                st3 = st3 & " " & Mid(strMoney, a, 1)
            End If
        Next a


        report.SetParameterValue("mab_a", "###" & st3 & "###")


        report.SetParameterValue("date_h", h_date)

        ' The worded amount gets the ### marker only in front, unlike mab_a.
        report.SetParameterValue("mab_h", "###" & mab_h_1)


        Dim sheba As String = ""
        ' By default the vagh parameter prints the payee name followed by ###.
        sheba = Trim(dt.Rows(0).Item(2).ToString) & "###"


        ' The payee text is replaced by a transfer sentence only when a Sheba number is stored and
        ' the organization is one of the three names.
        If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (set_data.name_shercatAsli = "بخشداری تبریز" Or _
             set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or set_data.name_shercatAsli = "بخشداری باسمنج") Then
            Dim bb_sheba As String = ""

            ' "IR" is added in front only when the stored number is exactly 24 characters long;
            ' other lengths print as stored.
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then
                bb_sheba = "IR"
            End If


            sheba = "خودتان جهت واریز بحساب شماره " & bb_sheba & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "###"

        End If

        report.SetParameterValue("vagh", sheba)


        Dim t_element, t_element1, t_element2, t_element3, t_element4, t_element5 As String
        Dim left_element2, left_element4 As Integer
        ' Objects are addressed by their index within section 0, so reordering objects in the
        ' layout moves the wrong fields. A missing index throws, and the user sees the error in a
        ' MsgBox.
        Try


            t_element = report.ReportDefinition.Sections(0).ReportObjects(0).Name
            t_element1 = report.ReportDefinition.Sections(0).ReportObjects(1).Name
            t_element2 = report.ReportDefinition.Sections(0).ReportObjects(5).Name
            t_element3 = report.ReportDefinition.Sections(0).ReportObjects(3).Name
            t_element4 = report.ReportDefinition.Sections(0).ReportObjects(4).Name
            t_element5 = report.ReportDefinition.Sections(0).ReportObjects(2).Name

            ' The base left offset is half of (21 − h_ch), scaled. For example, h_ch = 17 gives
            ' Int(4 × 566.82572 / 2) = Int(1133.65) = 1133.
            left_element2 = Int((21 - Val(h_ch)) * 566.82572 / 2)

            report.ReportDefinition.Sections(0).ReportObjects(5).Left = left_element2

            ' Each moved object gets Left = base + Int(its horizontal value × factor) and Top =
            ' Int((v_ch − its vertical value) × factor). For object 5, 5 more is subtracted before
            ' scaling, and object 2 is not moved. For example, h_mab_h = 3 gives 1133 + 1700 =
            ' 2833, and v_ch = 8 with v_mab_h = 2 gives a Top of Int(3400.95) = 3400.
            report.ReportDefinition.Sections(0).ReportObjects(5).Left = left_element2 + Int(Val(h_mab_nagde) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(4).Left = left_element2 + Int(Val(h_date_a) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(3).Left = left_element2 + Int(Val(h_mab_h) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(0).Left = left_element2 + Int(Val(h_vagh) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(1).Left = left_element2 + Int(Val(h_date_h) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)


            left_element4 = left_element2 + Int(Val(h_date_h) * 566.82572)


            ' Positions must be set before the report reaches the viewer. Errors from printing are
            ' shown in the same MsgBox as errors from positioning.
            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.CrystalReportViewer1.PrintReport()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' When ComboBox2 shows either spelling of the general type, the two differing only in the code
    ''' point of the final letter, printnew2 handles the whole print.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If ComboBox2.Text = "عمومي" Or ComboBox2.Text = "عمومی" Then
            printnew2()
            Exit Sub
        End If
        ' Uses the chek_malat_asli layout, with no hand-off by organization name, so the
        ' transfer-sentence branch below can apply.
        Dim report As New chek_malat_asli
        Dim c As ReportObject
        For Each c In report.ReportDefinition.ReportObjects
            If c.[GetType]().Name.Equals("TextObject") Then

            ElseIf c.[GetType]().Name.Equals("FieldObject") Then
                If cc1.Text.Trim = "A1Tahoma" Then
                    DirectCast(c, FieldObject).ApplyFont(New System.Drawing.Font(cc1.Text.Trim, 8))
                ElseIf cc1.Text.Trim = "Titr" Then
                    DirectCast(c, FieldObject).ApplyFont(New System.Drawing.Font(cc1.Text.Trim, 10))

                End If

            End If
        Next


        ' Same row selection as in printnew2; columns 0, 1 and 2 are read by position.
        dt = objDbfunctions.FunQry("select mab_bas,dae_ch,vagh,ShomareSheba,Nazadebank,sharh_articl from sanad2 where salmali=" & set_data.id_salmali.ToString & " and code_s= " & Val(Form_sanad_ha1a.TextBox1.Text) & " and r=" & Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString) & "and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)


        Dim mab_h_1, date_a As String

        ' Same worded-amount split as in printnew2: the thousands part goes to Adad, and the last
        ' three digits go to Three only when Three returns non-blank for them.
        If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
            If Trim(Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) = "" Then
                mab_h_1 = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len((Trim(dt.Rows(0).Item(0).ToString))) - 3) + "000") + " ریال"
            Else
                mab_h_1 = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len((Trim(dt.Rows(0).Item(0).ToString))) - 3) + "000") + " و " + Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)) + " ریال"
            End If
        Else
            mab_h_1 = Three(Trim(dt.Rows(0).Item(0).ToString)) + " ریال"

        End If




        date_a = Trim(dt.Rows(0).Item(1).ToString).Replace("/", "")

        date_a = Mid(date_a, 1, 1) + " " + Mid(date_a, 2, 1) + " " + Mid(date_a, 3, 1) + " " + Mid(date_a, 4, 1) + " " + Mid(date_a, 5, 1) + " " + Mid(date_a, 6, 1) + " " + Mid(date_a, 7, 1) + " " + Mid(date_a, 8, 1)

        report.SetParameterValue("date_a", date_a)

        Dim dblMoney As New Double()
        Dim strMoney As String
        Dim st3 As String
        dblMoney = Val(Trim(dt.Rows(0).Item(0).ToString))
        strMoney = dblMoney.ToString()
        st3 = ""
        For a As Integer = 1 To strMoney.Length
            If a = 1 Then
                st3 = Mid(strMoney, a, 1)
            Else
                st3 = st3 & " " & Mid(strMoney, a, 1)
            End If
        Next a


        report.SetParameterValue("mab_a", "###" & st3 & "###")


        report.SetParameterValue("date_h", h_date)

        report.SetParameterValue("mab_h", "###" & mab_h_1)


        Dim sheba As String = ""
        sheba = Trim(dt.Rows(0).Item(2).ToString) & "###"


        ' Same rule as in printnew2: a stored Sheba number plus one of the three organization
        ' names replaces the payee text.
        If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (set_data.name_shercatAsli = "بخشداری تبریز" Or _
             set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or set_data.name_shercatAsli = "بخشداری باسمنج") Then
            Dim bb_sheba As String = ""

            If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then
                bb_sheba = "IR"
            End If


            sheba = "خودتان جهت واریز بحساب شماره " & bb_sheba & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "###"

        End If

        report.SetParameterValue("vagh", sheba)


        Dim t_element, t_element1, t_element2, t_element3, t_element4, t_element5 As String
        Dim left_element2, left_element4 As Integer
        Try


            t_element = report.ReportDefinition.Sections(0).ReportObjects(0).Name
            t_element1 = report.ReportDefinition.Sections(0).ReportObjects(1).Name
            t_element2 = report.ReportDefinition.Sections(0).ReportObjects(5).Name
            t_element3 = report.ReportDefinition.Sections(0).ReportObjects(3).Name
            t_element4 = report.ReportDefinition.Sections(0).ReportObjects(4).Name
            t_element5 = report.ReportDefinition.Sections(0).ReportObjects(2).Name

            ' The same base offset and scaling as in printnew2 apply to this layout's six indexed
            ' objects.
            left_element2 = Int((21 - Val(h_ch)) * 566.82572 / 2)

            report.ReportDefinition.Sections(0).ReportObjects(5).Left = left_element2

            report.ReportDefinition.Sections(0).ReportObjects(5).Left = left_element2 + Int(Val(h_mab_nagde) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(4).Left = left_element2 + Int(Val(h_date_a) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(3).Left = left_element2 + Int(Val(h_mab_h) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(0).Left = left_element2 + Int(Val(h_vagh) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)

            report.ReportDefinition.Sections(0).ReportObjects(1).Left = left_element2 + Int(Val(h_date_h) * 566.82572)
            report.ReportDefinition.Sections(0).ReportObjects(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)


            left_element4 = left_element2 + Int(Val(h_date_h) * 566.82572)

            ' The report is assigned and printed only after every position is set, inside the Try,
            ' so failures end in a MsgBox instead of a crash.
            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.CrystalReportViewer1.PrintReport()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' ComboBox2 is read only when ToolStripButton3 is clicked, so a change of selection needs no
    ''' action here.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

    End Sub
End Class
