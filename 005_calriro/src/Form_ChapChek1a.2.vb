' Prints one cheque for the document row selected in Form_sanad_ha1a by filling a Crystal Reports
' cheque layout with the amount in figures and in words, the due date, h_date and the payee text.
' The click handler chooses printnew1, printnew2Tabriz or an inline path using chek_malat_asli.
' Both shown paths read the same sanad2 row into dt and build the parameter strings. They then
' move the first-section objects using the cheque size h_ch, v_ch and per-field offsets, and print
' through Form_gozaresh's viewer. Option Compare Text makes every string equality test here,
' including the company-name and font-name checks, ignore letter case.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_ChapChek1a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ComboBox2's general choice goes to printnew2Tabriz for three company names and to printnew1
    ''' for every other name; any other choice prints with chek_malat_asli inside this method.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click


        If ComboBox2.Text = "عمومي" Then
            ' The same three company names also decide, further down, whether the payee line
            ' becomes a bank-transfer sentence.
            If Fensaro.set_data.name_shercatAsli = "بخشداری تبریز" Or Fensaro.set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or Fensaro.set_data.name_shercatAsli = "بخشداری باسمنج" Then
                printnew2Tabriz()
            Else
                printnew1()


            End If

        Else

            Dim car As New chek_malat_asli
            Dim rptObject As CrystalDecisions.CrystalReports.Engine.ReportObject

            ' Only FieldObjects change: TextObjects match the empty first branch and keep their
            ' designed font, and a cc1 value other than the two listed names leaves fields
            ' untouched.
            For Each rptObject In car.ReportDefinition.ReportObjects
                If rptObject.GetType.Name.Equals("TextObject") Then
                ElseIf rptObject.GetType.Name.Equals("FieldObject") Then
                    If cc1.Text.Trim = "A1Tahoma" Then

                        CType(rptObject, FieldObject).ApplyFont(New System.Drawing.Font(cc1.Text.Trim, 8))
                    ElseIf cc1.Text.Trim = "Titr" Then

                        CType(rptObject, FieldObject).ApplyFont(New System.Drawing.Font(cc1.Text.Trim, 10))

                    End If
                End If
            Next


            ' Filters by the fiscal year, the document number in TextBox1, the row number in cell
            ' 18 of the grid's current row and five codes, with single quotes doubled so each code
            ' stays inside its SQL literal. dt.Rows(0) is read next, so the query must return a
            ' row; an empty result raises an exception before the Try block.
            dt = objDbfunctions.FunQry("select mab_bas,dae_ch,vagh,ShomareSheba,Nazadebank,sharh_articl from sanad2 where salmali=" & set_data.id_salmali.ToString & " and code_s= " & Val(Form_sanad_ha1a.TextBox1.Text) & " and r=" & Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells.Item(18).Value.ToString) & "and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)

            Dim mab1 As String
            ' Amounts longer than three characters are split: for "1250300", Mid(..., 1, 4) &
            ' "000" gives 1250000 for Adad and the last three characters "300" go to Three, joined
            ' by " و ". When Three returns blank for those three digits, only the thousands part
            ' is written; shorter amounts go straight to Three.
            If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
                If Trim(Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)))) = "" Then
                    mab1 = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " ریال"
                Else
                    mab1 = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " و " & Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) & " ریال"
                End If
            Else
                mab1 = Three(CInt(Trim(dt.Rows(0).Item(0).ToString))) & " ریال"
            End If


            car.SetParameterValue("date_a", Trim(dt.Rows(0).Item(1).ToString))
            ' Removes commas, converts to Decimal and regroups the digits, so "1250300" becomes
            ' "###1,250,300###", with the markers framing the figure.
            car.SetParameterValue("mab_a", "###" & Format(CType(Replace(Trim(dt.Rows(0).Item(0).ToString), ",", ""), Decimal), "###,###,###,###,###,###,###,###") & "###")
            car.SetParameterValue("date_h", h_date)
            car.SetParameterValue("mab_h", "###" & mab1)
            Dim v_i As String
            v_i = ""
            ' The default payee text is the vagh column followed by the ### marker.
            v_i = Trim(dt.Rows(0).Item(2).ToString) & "###"
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (Fensaro.set_data.name_shercatAsli = "بخشداری تبریز" Or Fensaro.set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or Fensaro.set_data.name_shercatAsli = "بخشداری باسمنج") Then
                Dim S26 As String
                S26 = ""
                ' A 24-character Sheba number gets "IR" in front of it; any other length is used
                ' as stored.
                If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then S26 = "IR"
                v_i = "خودتان جهت واریز بحساب شماره " & S26 & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "###"

            End If
            car.SetParameterValue("vagh", v_i)
            ' Any failure while placing fields or printing is caught and shown to the user in a
            ' message.
            Try
                ' Objects are addressed by index in section 0, so the design's object order
                ' matters: index 0 takes the vagh offsets, 1 date_h, 3 mab_h, 4 date_a and 5
                ' mab_nagde.
                Dim p3, p2, p1, x5, x4, x3, x2, x1 As String
                x1 = car.ReportDefinition.Sections(0).ReportObjects.Item(0).Name
                x2 = car.ReportDefinition.Sections(0).ReportObjects.Item(1).Name

                p1 = car.ReportDefinition.Sections(0).ReportObjects.Item(5).Name
                p2 = car.ReportDefinition.Sections(0).ReportObjects.Item(3).Name
                x3 = car.ReportDefinition.Sections(0).ReportObjects.Item(4).Name
                x4 = car.ReportDefinition.Sections(0).ReportObjects.Item(2).Name

                Dim l_p As Integer
                ' Centres the cheque horizontally as half of (21 minus h_ch) scaled by 566.82572.
                ' For h_ch = 17 this gives (4 × 566.82572) / 2 = 1133.65, truncated to 1133.
                l_p = Int(((21 - Val(h_ch)) * (566.82572)) / 2)
                car.ReportDefinition.Sections(0).ReportObjects.Item(5).Left = l_p

                ' This is the Left value object 5 ends up with. Each Left adds the field's own
                ' horizontal offset, scaled by the same factor, to l_p. Each Top is v_ch minus the
                ' field's vertical offset, scaled. Object 5 is raised by a further 5: with v_ch =
                ' 8 and v_mab_nagde = 1, Top = Int(2 × 566.82572) = 1133.
                car.ReportDefinition.Sections(0).ReportObjects.Item(5).Left = l_p + Int(Val(h_mab_nagde) * 566.82572)
                car.ReportDefinition.Sections(0).ReportObjects.Item(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)
                car.ReportDefinition.Sections(0).ReportObjects.Item(4).Left = l_p + Int(Val(h_date_a) * 566.82572)
                car.ReportDefinition.Sections(0).ReportObjects.Item(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)
                car.ReportDefinition.Sections(0).ReportObjects.Item(3).Left = l_p + Int(Val(h_mab_h) * 566.82572)
                car.ReportDefinition.Sections(0).ReportObjects.Item(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)

                car.ReportDefinition.Sections(0).ReportObjects.Item(0).Left = l_p + Int(Val(h_vagh) * 566.82572)
                car.ReportDefinition.Sections(0).ReportObjects.Item(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)

                car.ReportDefinition.Sections(0).ReportObjects.Item(1).Left = l_p + Int(Val(h_date_h) * 566.82572)
                car.ReportDefinition.Sections(0).ReportObjects.Item(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)

                Dim d_h As Integer = l_p + Int(Val(h_date_h) * 566.82572)

                ' The report prints from Form_gozaresh's viewer, so the viewer must already hold
                ' this report when PrintReport runs.
                Form_gozaresh.CrystalReportViewer1.ReportSource = car
                Form_gozaresh.CrystalReportViewer1.PrintReport()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If


    End Sub
    ''' <summary>
    ''' Uses the same query, amount-in-words logic, payee logic and positioning as the inline path.
    ''' It differs in three ways: it uses the chek_malat_aslinewT layout, applies no font override,
    ''' and writes the due date and the figure amount as single characters separated by spaces.
    ''' </summary>
    Private Sub printnew2Tabriz()

        Dim car As New chek_malat_aslinewT


        dt = objDbfunctions.FunQry("select mab_bas,dae_ch,vagh,ShomareSheba,Nazadebank,sharh_articl from sanad2 where salmali=" & set_data.id_salmali.ToString & " and code_s= " & Val(Form_sanad_ha1a.TextBox1.Text) & " and r=" & Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells.Item(18).Value.ToString) & "and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)


        Dim mab_h, date_a, mab, v1, v2, v3, v4 As String
        Dim mab1 As Double
        Dim i As Integer
        If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
            If Trim(Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)))) = "" Then
                mab_h = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " ریال"
            Else
                mab_h = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " و " & Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) & " ریال"
            End If
        Else
            mab_h = Three(CInt(Trim(dt.Rows(0).Item(0).ToString))) & " ریال"
        End If
        date_a = Trim(dt.Rows(0).Item(1).ToString).Replace("/", "")
        ' Strips slashes and spaces out the first eight characters, so "1234/56/78" becomes "1 2 3
        ' 4 5 6 7 8". Characters after the eighth are dropped, and a shorter value leaves trailing
        ' spaces because Mid past the end returns "".
        date_a = Mid(date_a, 1, 1) & " " & Mid(date_a, 2, 1) & " " & Mid(date_a, 3, 1) & " " & Mid(date_a, 4, 1) & " " & Mid(date_a, 5, 1) & " " & Mid(date_a, 6, 1) & " " & Mid(date_a, 7, 1) & " " & Mid(date_a, 8, 1)
        car.SetParameterValue("date_a", date_a)
        ' Val reads only the leading number and ToString writes it back without grouping. After
        ' the loop, 1250300 becomes "1 2 5 0 3 0 0". Val stops at the first character it cannot
        ' read as part of a number, such as a comma.
        mab1 = Val(Trim(dt.Rows(0).Item(0).ToString))
        mab = mab1.ToString
        v2 = ""
        ' The first character gets no leading space and each later one gets exactly one.
        For i = 1 To mab.Length
            If i = 1 Then
                v2 = Mid(mab, i, 1)
            Else
                v2 = v2 & " " & Mid(mab, i, 1)
            End If
        Next

        car.SetParameterValue("mab_a", "###" & v2 & "###")
        car.SetParameterValue("date_h", h_date)
        car.SetParameterValue("mab_h", "###" & mab_h)
        Dim v_i As String
        v_i = ""
        v_i = Trim(dt.Rows(0).Item(2).ToString) & "###"
        If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (Fensaro.set_data.name_shercatAsli = "بخشداری تبریز" Or Fensaro.set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or Fensaro.set_data.name_shercatAsli = "بخشداری باسمنج") Then
            Dim S26 As String
            S26 = ""
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then S26 = "IR"
            v_i = "خودتان جهت واریز بحساب شماره " & S26 & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "###"

        End If
        car.SetParameterValue("vagh", v_i)
        ' Positioning matches the inline path, with the same indices, centring offset l_p and
        ' scale factor, so both layouts must keep the same object order in section 0.
        Try
            Dim p3, p2, p1, x5, x4, x3, x2, x1 As String
            x1 = car.ReportDefinition.Sections(0).ReportObjects.Item(0).Name
            x2 = car.ReportDefinition.Sections(0).ReportObjects.Item(1).Name

            p1 = car.ReportDefinition.Sections(0).ReportObjects.Item(5).Name
            p2 = car.ReportDefinition.Sections(0).ReportObjects.Item(3).Name
            x3 = car.ReportDefinition.Sections(0).ReportObjects.Item(4).Name
            x4 = car.ReportDefinition.Sections(0).ReportObjects.Item(2).Name

            Dim l_p As Integer
            l_p = Int(((21 - Val(h_ch)) * (566.82572)) / 2)
            car.ReportDefinition.Sections(0).ReportObjects.Item(5).Left = l_p

            car.ReportDefinition.Sections(0).ReportObjects.Item(5).Left = l_p + Int(Val(h_mab_nagde) * 566.82572)
            car.ReportDefinition.Sections(0).ReportObjects.Item(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)
            car.ReportDefinition.Sections(0).ReportObjects.Item(4).Left = l_p + Int(Val(h_date_a) * 566.82572)
            car.ReportDefinition.Sections(0).ReportObjects.Item(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)
            car.ReportDefinition.Sections(0).ReportObjects.Item(3).Left = l_p + Int(Val(h_mab_h) * 566.82572)
            car.ReportDefinition.Sections(0).ReportObjects.Item(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)

            car.ReportDefinition.Sections(0).ReportObjects.Item(0).Left = l_p + Int(Val(h_vagh) * 566.82572)
            car.ReportDefinition.Sections(0).ReportObjects.Item(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)

            car.ReportDefinition.Sections(0).ReportObjects.Item(1).Left = l_p + Int(Val(h_date_h) * 566.82572)
            car.ReportDefinition.Sections(0).ReportObjects.Item(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)

            Dim d_h As Integer = l_p + Int(Val(h_date_h) * 566.82572)

            Form_gozaresh.CrystalReportViewer1.ReportSource = car
            ' Any error from moving objects or printing is shown in a message box, and the method
            ' then returns.
            Form_gozaresh.CrystalReportViewer1.PrintReport()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


End Class
