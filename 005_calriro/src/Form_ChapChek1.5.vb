' Prints the cheque selected in Form_Morore_Daste_Chek onto a preprinted form through a Crystal
' Reports template. ToolStripButton3_Click picks the template from ComboBox2. The general option
' goes to printnew2, which hands three specific company names to printnew2Tabriz, and every other
' choice uses chek_malat_asli directly. Both template paths query the cheque row, write its amount
' in words and as spaced digits, and space out its date. They pass these as report parameters,
' then move report objects by stored offsets before printing through Form_gozaresh. Option Compare
' Text makes every string = below a text comparison that ignores case.
Option Compare Text
Imports Fensaro

Partial Public Class Form_ChapChek1
    Inherits System.Windows.Forms.Form

    Private Sub printnew2()
        ' Exact match on the shared set_data company name. Any of these three names skips the
        ' template code below entirely.
        If set_data.name_shercatAsli = "بخشداری تبریز" Or set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or set_data.name_shercatAsli = "بخشداری باسمنج" Then
            printnew2Tabriz()
        Else
            ' This is the general template. The other ToolStripButton3 branch uses chek_malat_asli
            ' with the same parameter names, so both templates must declare date_a, mab_a, date_h,
            ' mab_h and vagh.
            Dim cr As New chek_malat_aslinew
            Dim mab_a As String
            Dim i As Integer
            Dim tmp As String
            Dim mab_h As String
            Dim date_a As String

            ' Reads one cheque row by fiscal year, by six account codes from grid cells 8 to 13,
            ' by the cheque number from cell 2 of the grid's current row, and by the form-level
            ' code_a to code_dy values. Numeric codes are concatenated unquoted, so each of those
            ' cells must hold a plain number. Only Rows(0) is used below, and an empty result
            ' throws before the Try block, so the error reaches the caller.
            dt = objDbfunctions.FunQry("select mablagd as mab_bas,date_chd as dae_ch,babatd as vagh,'' as ShomareSheba,'' as Nazadebank,'' as sharh_articl from show_moror_dasta_chek " _
                & " where salmali='" & id_salmali.ToString & "' and code_gb=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(8).Value.ToString) & "and code_kb=" _
                & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_mb=" _
                & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_tb=" _
                & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2b=" _
                & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(12).Value.ToString) & " and code_d=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(13).Value.ToString) & " and sh_chek=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(2).Value.ToString) _
                & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            ' Amount in words: Three writes the last three digits and Adad writes the rest, padded
            ' back with 000. For 1250300 the head is Adad(1250000) and the tail is Three(300),
            ' joined by the conjunction. When Three gives a blank tail, only the head is kept.
            ' Amounts of three characters or fewer go straight to Three, and each result ends with
            ' the rial word.
            If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
                If Trim(Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)))) = "" Then
                    mab_h = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " ریال"
                Else
                    mab_h = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " و " & Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) & " ریال"
                End If

            Else
                mab_h = Three(CInt(Trim(dt.Rows(0).Item(0).ToString))) & " ریال"
            End If

            ' Strips slashes, then re-spaces the first eight characters one by one, so a value
            ' shaped YYYY/MM/DD becomes eight digits separated by single spaces. Characters past
            ' the eighth are dropped. A shorter value leaves trailing spaces, because Mid past the
            ' end returns an empty string.
            date_a = Trim(dt.Rows(0).Item(1).ToString).Replace("/", "")
            date_a = Mid(date_a, 1, 1) & " " & Mid(date_a, 2, 1) & " " & Mid(date_a, 3, 1) & " " & Mid(date_a, 4, 1) & " " & Mid(date_a, 5, 1) & " " & Mid(date_a, 6, 1) _
                & " " & Mid(date_a, 7, 1) & " " & Mid(date_a, 8, 1)

            cr.SetParameterValue("date_a", date_a)

            ' Val parses the leading number and ToString renders it back, so 1250300 becomes 1 2 5
            ' 0 3 0 0 after the loop, and a blank amount gives 0.
            mab_a = Val(Trim(dt.Rows(0).Item(0).ToString)).ToString
            tmp = ""


            For i = 1 To mab_a.Length
                If i = 1 Then
                    tmp = Mid(mab_a, i, 1)
                Else
                    tmp = tmp & " " & Mid(mab_a, i, 1)
                End If

            Next

            cr.SetParameterValue("mab_a", tmp)
            cr.SetParameterValue("date_h", h_date)
            cr.SetParameterValue("mab_h", "###" & mab_h)
            Dim vagh As String = ""

            vagh = Trim(dt.Rows(0).Item(2).ToString) & "###"
            ' The account-transfer wording replaces the plain payee text only when a ShomareSheba
            ' value is present and the company is one of the three names. A value of exactly 24
            ' characters gets the IR prefix.
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (set_data.name_shercatAsli = "بخشداری تبریز" Or set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or set_data.name_shercatAsli = "بخشداری باسمنج") Then
                Dim ir As String = ""
                If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then ir = "IR"
                vagh = "خودتان جهت واریز بحساب شماره " & ir & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "###"
            End If
            cr.SetParameterValue("vagh", vagh)
            Try

                ' Objects in the first section are addressed by position. Object 0 is placed by
                ' the vagh offsets, 1 by date_h, 3 by mab_h, 4 by date_a and 5 by mab_nagde, while
                ' 2 is only read. Reordering objects in the template therefore moves the wrong
                ' fields.
                Dim name As String = cr.ReportDefinition.Sections(0).ReportObjects(0).Name
                Dim name_h As String = cr.ReportDefinition.Sections(0).ReportObjects(1).Name
                Dim name_d As String = cr.ReportDefinition.Sections(0).ReportObjects(5).Name
                Dim name_m As String = cr.ReportDefinition.Sections(0).ReportObjects(3).Name
                Dim name_da As String = cr.ReportDefinition.Sections(0).ReportObjects(4).Name
                Dim name_vat As String = cr.ReportDefinition.Sections(0).ReportObjects(2).Name

                ' Takes half of what is left when h_ch is subtracted from 21, scaled by 566.82572
                ' per unit. An h_ch of 17 gives Int(4 * 566.82572 / 2) = 1133. Each Left below
                ' adds its own scaled horizontal offset to this margin.
                Dim leftMargin As Integer = Int(((21 - Val(h_ch)) * 566.82572) / 2)

                cr.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin
                cr.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin + Int(Val(h_mab_nagde) * 566.82572)
                ' Each Top is v_ch minus the field's vertical offset, scaled by the same factor.
                ' Object 5 has a further 5 units subtracted before scaling.
                cr.ReportDefinition.Sections(0).ReportObjects(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)

                cr.ReportDefinition.Sections(0).ReportObjects(4).Left = leftMargin + Int(Val(h_date_a) * 566.82572)

                cr.ReportDefinition.Sections(0).ReportObjects(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)

                cr.ReportDefinition.Sections(0).ReportObjects(3).Left = leftMargin + Int(Val(h_mab_h) * 566.82572)
                cr.ReportDefinition.Sections(0).ReportObjects(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)

                cr.ReportDefinition.Sections(0).ReportObjects(0).Left = leftMargin + Int(Val(h_vagh) * 566.82572)
                cr.ReportDefinition.Sections(0).ReportObjects(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)

                cr.ReportDefinition.Sections(0).ReportObjects(1).Left = leftMargin + Int(Val(h_date_h) * 566.82572)
                cr.ReportDefinition.Sections(0).ReportObjects(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)
                Dim r As Integer = leftMargin + Int(Val(h_date_h) * 566.82572)


                ' The report is attached to Form_gozaresh's viewer and printed from there. Any
                ' error in the layout or printing steps shows in a message box and is not
                ' rethrown.
                Form_gozaresh.CrystalReportViewer1.ReportSource = cr
                Form_gozaresh.CrystalReportViewer1.PrintReport()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' This is a text comparison against the general option. Any other text, including an empty
        ' one, prints with chek_malat_asli below.
        If ComboBox2.Text = "عمومي" Then
            printnew2()
        Else
            Dim cr As New chek_malat_asli
            Dim mab_a As String
            Dim i As Integer
            Dim tmp As String
            Dim mab_h As String
            Dim date_a As String

            ' The query, formatting and layout below repeat printnew2's steps exactly, so a change
            ' to one copy has to be made in the other as well.
            dt = objDbfunctions.FunQry("select mablagd as mab_bas,date_chd as dae_ch,babatd as vagh,'' as ShomareSheba,'' as Nazadebank,'' as sharh_articl from show_moror_dasta_chek where salmali='" & id_salmali.ToString & "' and code_gb=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(8).Value.ToString) & "and code_kb=" _
                & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_mb=" _
                & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_tb=" _
                & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2b=" _
                & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(12).Value.ToString) & " and code_d=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(13).Value.ToString) & " and sh_chek=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(2).Value.ToString) _
                & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            ' Same split into thousands and last three digits as in printnew2, so 1250300 again
            ' yields Adad(1250000) joined with Three(300).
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
            date_a = Mid(date_a, 1, 1) & " " & Mid(date_a, 2, 1) & " " & Mid(date_a, 3, 1) & " " & Mid(date_a, 4, 1) & " " & Mid(date_a, 5, 1) & " " & Mid(date_a, 6, 1) _
                & " " & Mid(date_a, 7, 1) & " " & Mid(date_a, 8, 1)

            cr.SetParameterValue("date_a", date_a)

            mab_a = Val(Trim(dt.Rows(0).Item(0).ToString)).ToString
            tmp = ""


            For i = 1 To mab_a.Length
                If i = 1 Then
                    tmp = Mid(mab_a, i, 1)
                Else
                    tmp = tmp & " " & Mid(mab_a, i, 1)
                End If

            Next

            cr.SetParameterValue("mab_a", tmp)
            cr.SetParameterValue("date_h", h_date)
            cr.SetParameterValue("mab_h", "###" & mab_h)
            Dim vagh As String = ""

            vagh = Trim(dt.Rows(0).Item(2).ToString) & "###"
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (set_data.name_shercatAsli = "بخشداری تبریز" Or set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or set_data.name_shercatAsli = "بخشداری باسمنج") Then
                Dim ir As String = ""
                If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then ir = "IR"
                vagh = "خودتان جهت واریز بحساب شماره " & ir & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "###"
            End If
            cr.SetParameterValue("vagh", vagh)
            Try

                Dim name As String = cr.ReportDefinition.Sections(0).ReportObjects(0).Name
                Dim name_h As String = cr.ReportDefinition.Sections(0).ReportObjects(1).Name
                Dim name_d As String = cr.ReportDefinition.Sections(0).ReportObjects(5).Name
                Dim name_m As String = cr.ReportDefinition.Sections(0).ReportObjects(3).Name
                Dim name_da As String = cr.ReportDefinition.Sections(0).ReportObjects(4).Name
                Dim name_vat As String = cr.ReportDefinition.Sections(0).ReportObjects(2).Name

                ' Same centering margin as in printnew2, so an h_ch of 17 again gives 1133.
                Dim leftMargin As Integer = Int(((21 - Val(h_ch)) * 566.82572) / 2)

                cr.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin
                cr.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin + Int(Val(h_mab_nagde) * 566.82572)
                cr.ReportDefinition.Sections(0).ReportObjects(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)

                cr.ReportDefinition.Sections(0).ReportObjects(4).Left = leftMargin + Int(Val(h_date_a) * 566.82572)

                cr.ReportDefinition.Sections(0).ReportObjects(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)

                cr.ReportDefinition.Sections(0).ReportObjects(3).Left = leftMargin + Int(Val(h_mab_h) * 566.82572)
                cr.ReportDefinition.Sections(0).ReportObjects(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)

                cr.ReportDefinition.Sections(0).ReportObjects(0).Left = leftMargin + Int(Val(h_vagh) * 566.82572)
                cr.ReportDefinition.Sections(0).ReportObjects(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)

                cr.ReportDefinition.Sections(0).ReportObjects(1).Left = leftMargin + Int(Val(h_date_h) * 566.82572)
                cr.ReportDefinition.Sections(0).ReportObjects(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)
                Dim r As Integer = leftMargin + Int(Val(h_date_h) * 566.82572)


                Form_gozaresh.CrystalReportViewer1.ReportSource = cr
                Form_gozaresh.CrystalReportViewer1.PrintReport()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' No action on change. ComboBox2's text is read only when ToolStripButton3 is clicked.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' CheckBox1 stays visible only when the shared NoeMali equals 3.
    ''' </summary>
    Private Sub Form_ChapChek1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If NoeMali <> 3 Then CheckBox1.Visible = False
    End Sub
End Class
