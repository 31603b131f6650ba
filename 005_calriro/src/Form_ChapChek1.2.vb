' Option Compare Text makes string comparisons here, such as the checks against "" and the company
' names, ignore case. Each change to TextBox1 reloads per-account cheque layout offsets from
' moshakhasat_chek into the form's position fields, and falls back to zeros when no row matches.
' It then reads the cheque currently selected in Form_Morore_Daste_Chek's grid and builds the
' amount text. It passes values as parameters to a chek_malat report, moves six report objects by
' the loaded offsets and shows the result in CrystalReportViewer1.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form_ChapChek1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds column 5 of the loaded settings row. It is shown in MaskedTextBox5 and reset to 0 when
    ''' no settings row exists.
    ''' </summary>
    Public h_ch As Decimal
    ''' <summary>
    ''' code_g through code_t2 are concatenated directly into the settings query, so they must hold
    ''' their values before TextBox1 changes.
    ''' </summary>
    Public code_g As Integer
    Public code_k As Integer
    Public code_m As Integer
    Public code_t As Integer
    Public code_t2 As Integer

    Friend WithEvents MaskedTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The box's text is never read here; the event only triggers a reload of the settings and a
    ''' rebuild of the report.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' dt is the form's own, which h_date reads the cheque's date from.
        Dim mab As String
        Dim leftMargin As Integer
        Dim y As Integer
        Try

        Catch ex As Exception

        End Try

        dt = New DataTable
        ' Matches on fiscal year, the five code fields and the set_data codes. Only the first
        ' returned row is used.
        dt = objDbfunctions.FunQry(" select * from moshakhasat_chek where salmali=" & set_data.id_salmali & " and code_g=" & code_g & "and code_k=" & code_k & "and code_m=" & code_m & "and code_t=" & code_t & _
                                  "  and code_t2=" & code_t2 & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ComboBox2.Text = Trim(dt.Rows(0).Item(3).ToString())
            ' Columns map out of order: 6/7 cash amount, 10/11 date_a, 8/9 mab_h, 14/15 vagh,
            ' 12/13 date_h, 4/5 ch. Val turns non-numeric text into 0, so bad values become zero
            ' offsets rather than errors.
            v_mab_nagde = CDec(Val(dt.Rows(0).Item(6).ToString))
            h_mab_nagde = CDec(Val(dt.Rows(0).Item(7).ToString))
            v_date_a = CDec(Val(dt.Rows(0).Item(10).ToString))
            h_date_a = CDec(Val(dt.Rows(0).Item(11).ToString))
            v_mab_h = CDec(Val(dt.Rows(0).Item(8).ToString))
            h_mab_h = CDec(Val(dt.Rows(0).Item(9).ToString))
            v_vagh = CDec(Val(dt.Rows(0).Item(14).ToString))
            h_vagh = CDec(Val(dt.Rows(0).Item(15).ToString))
            v_date_h = CDec(Val(dt.Rows(0).Item(12).ToString))
            h_date_h = CDec(Val(dt.Rows(0).Item(13).ToString))
            v_ch = CDec(Val(dt.Rows(0).Item(4).ToString))
            h_ch = CDec(Val(dt.Rows(0).Item(5).ToString))
        Else
            ' With no settings row every offset is zero, so each object lands only at its fixed
            ' shift plus leftMargin.
            v_mab_nagde = 0
            h_mab_nagde = 0
            v_date_a = 0
            h_date_a = 0
            v_mab_h = 0
            h_mab_h = 0
            v_vagh = 0
            h_vagh = 0
            v_date_h = 0
            h_date_h = 0
            v_ch = 0
            h_ch = 0
            ComboBox2.Text = ""
            ' Falls back to the combo's first item, which requires ComboBox2 to hold at least one
            ' item; otherwise this line throws outside any Try.
            ComboBox2.Text = Trim(ComboBox2.Items(0))
        End If

        MaskedTextBox6.Text = v_ch
        MaskedTextBox5.Text = h_ch

        Try
            ' Detaching the old report first means a failure below leaves the viewer empty instead
            ' of showing the previous cheque.
            Me.CrystalReportViewer1.ReportSource = Nothing
        Catch ex As Exception

        End Try
        Try
            ' Cells 8 to 13 of the grid's current row supply the account codes, and cell 2
            ' supplies the cheque number. If there is no current row or no matching cheque, the
            ' exception is caught at the end and shown in a message box.
            dt = objDbfunctions.FunQry("select mablagd as mab_bas,date_chd as dae_ch,babatd as vagh,'' as ShomareSheba,'' as Nazadebank,'' as sharh_articl from show_moror_dasta_chek " & _
                                       " where salmali='" & set_data.id_salmali.ToString & "' and code_gb=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(8).Value.ToString) & "and code_kb=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(9).Value.ToString) & _
                                       " and code_mb=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_tb=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2b=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(12).Value.ToString) & _
                                       " and code_d=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(13).Value.ToString) & " and sh_chek=" & Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(2).Value.ToString) & _
                                       "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' Amounts longer than three characters are split. For 1250500 the last three give 500
            ' and the rest is padded back to 1250000, so Adad handles the thousands part and Three
            ' the remainder, joined by " و ". When Three returns empty, as for 1250000, only the
            ' Adad part is used.
            If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
                If Trim(Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)))) = "" Then
                    mab = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " ریال"
                Else
                    mab = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " و " & Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) & " ریال"
                End If
            Else
                mab = Three(CInt(Trim(dt.Rows(0).Item(0).ToString))) & " ریال"
            End If
            Dim rptMF As New chek_malat
            rptMF.SetParameterValue("date_a", Trim(dt.Rows(0).Item(1).ToString))
            ' Commas are stripped before formatting, so 1250500 becomes 1,250,500###.
            rptMF.SetParameterValue("mab_a", Format(CDec(Replace(Trim(dt.Rows(0).Item(0).ToString), ",", "")), "###,###,###,###,###,###,###,###") & "###")
            rptMF.SetParameterValue("date_h", h_date())
            rptMF.SetParameterValue("mab_h", "###" & mab)
            Dim s1 As String = ""
            s1 = Trim(dt.Rows(0).Item(2).ToString) & "###"

            ' The transfer wording replaces the plain description only when a Sheba number is
            ' present and the main company name equals one of three fixed values.
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (Fensaro.set_data.name_shercatAsli = "بخشداری تبریز" Or Fensaro.set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or Fensaro.set_data.name_shercatAsli = "بخشداری باسمنج") Then


                Dim sheba As String = ""
                ' A 24-character number gets an "IR" prefix; other lengths are used as they are.
                If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then
                    sheba = "IR"
                End If

                s1 = "خودتان جهت واریز بحساب شماره " & sheba & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "###"
            End If
            rptMF.SetParameterValue("vagh", s1)

            Dim rb As String
            Dim rc As String
            Dim rd As String = ""
            Dim re As String = ""
            rb = rptMF.ReportDefinition.Sections(0).ReportObjects(0).Name
            rc = rptMF.ReportDefinition.Sections(0).ReportObjects(1).Name
            re = rptMF.ReportDefinition.Sections(0).ReportObjects(2).Name
            rd = rptMF.ReportDefinition.Sections(0).ReportObjects(3).Name
            re = rptMF.ReportDefinition.Sections(0).ReportObjects(4).Name
            rd = rptMF.ReportDefinition.Sections(0).ReportObjects(5).Name
            ' Halves the space left after width v_ch within 21 units, scaled by 566.82572. For
            ' v_ch = 17, (21 − 17) × 566.82572 / 2 = 1133.65, which truncates to 1133.
            leftMargin = CInt(Int((21 - Val(v_ch)) * 566.82572 / 2))

            rptMF.ReportDefinition.Sections(0).ReportObjects(3).Left = leftMargin
            ' Each object sits at leftMargin plus its scaled offset, and most also subtract a
            ' fixed shift (7000, 6000, 2834). Tops subtract 170 except for object 4. With
            ' v_mab_nagde = 2, object 4's Left is 1133 + 1133 = 2266.
            rptMF.ReportDefinition.Sections(0).ReportObjects(4).Left = leftMargin + Int(Val(v_mab_nagde) * 566.82572)
            rptMF.ReportDefinition.Sections(0).ReportObjects(4).Top = Int(Val(h_mab_nagde) * 566.82572)
            rptMF.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin + Int(Val(v_date_a) * 566.82572 - 2834)
            rptMF.ReportDefinition.Sections(0).ReportObjects(5).Top = Int(Val(h_date_a) * 566.82572 - 170)
            rptMF.ReportDefinition.Sections(0).ReportObjects(0).Left = leftMargin + Int(Val(v_mab_h) * 566.82572 - 7000)
            rptMF.ReportDefinition.Sections(0).ReportObjects(0).Top = Int(Val(h_mab_h) * 566.82572 - 170)
            rptMF.ReportDefinition.Sections(0).ReportObjects(1).Left = leftMargin + Int(Val(v_vagh) * 566.82572 - 7000)
            rptMF.ReportDefinition.Sections(0).ReportObjects(1).Top = Int(Val(h_vagh) * 566.82572 - 170)
            rptMF.ReportDefinition.Sections(0).ReportObjects(2).Left = leftMargin + Int(Val(v_date_h) * 566.82572 - 6000)
            rptMF.ReportDefinition.Sections(0).ReportObjects(2).Top = Int(Val(h_date_h) * 566.82572 - 170)

            y = leftMargin + Int(Val(h_date_h) * 566.82572)

            ' Every parameter and position must be set before this assignment, since it displays
            ' the report.
            Me.CrystalReportViewer1.ReportSource = rptMF

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
End Class
