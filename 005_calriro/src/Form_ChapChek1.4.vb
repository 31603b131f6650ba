' Prints a cheque for the row selected in Form_Morore_Daste_Chek. The toolbar handler picks a
' print path from ComboBox2 and the organisation name, queries the cheque's amount, date and
' payee, and turns them into report parameters. It then moves the report fields by the layout
' settings and prints through the viewer on Form_gozaresh. SqlNumber and SqlText shape grid and
' setting values before they enter the SQL text, and printnew2Tabriz repeats the flow with another
' report and digit-spaced fields. Option Compare Text makes the = string tests here ignore case.
Option Compare Text
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Globalization

Partial Public Class Form_ChapChek1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses the cell text by the current culture's number rules and rewrites it in invariant
    ''' form, so only a plain number enters the SQL text. For example, " 1,234 " under a
    ''' comma-grouping culture becomes "1234", and decimals come out with a "." point. Empty or
    ''' non-numeric text makes Decimal.Parse throw, and Nothing fails on ToString, so no query is
    ''' built from such a cell.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As Object) As String
        Return Decimal.Parse(Trim(value.ToString()), NumberStyles.Number, CultureInfo.CurrentCulture).ToString(CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Doubles each single quote so a value placed between quotes in the SQL cannot close the
    ''' literal early; "ab'c" becomes "ab''c".
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' When ComboBox2 shows its fixed label, one of three organisation names sends control to
    ''' printnew2Tabriz and any other name to printnew1. Any other combo text prints here with the
    ''' chek_malat_asli report.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If ComboBox2.Text = "عمومي" Then

            If Fensaro.set_data.name_shercatAsli = "بخشداری تبریز" Or Fensaro.set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or Fensaro.set_data.name_shercatAsli = "بخشداری باسمنج" Then
                printnew2Tabriz()
                Exit Sub
            End If
            printnew1()
        Else
            Dim cry As chek_malat_asli

            cry = New chek_malat_asli()
            ' Grid cells 8 to 13 and 2 of the current row give the numeric keys, and set_data
            ' supplies the quoted salmali and code filters. The three empty constant columns make
            ' sure the row has the names read further down. dt is not local, and Rows(0) below
            ' assumes at least one match, so an empty result throws before the Try block is
            ' reached.
            dt = objDbfunctions.FunQry("select mablagd as mab_bas,date_chd as dae_ch,babatd as vagh,'' as ShomareSheba,'' as Nazadebank,'' as sharh_articl from show_moror_dasta_chek  where salmali='" + SqlText(set_data.id_salmali.ToString()) + "' and code_gb=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(8).Value) + "and code_kb=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(9).Value) + " and code_mb=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(10).Value) + " and code_tb=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(11).Value) + " and code_t2b=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(12).Value) + " and code_d=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(13).Value) + " and sh_chek=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(2).Value) + "  and code_a='" + SqlText(set_data.code_a) + "'  and code_sh='" + SqlText(set_data.code_sh) + "' and code_b='" + SqlText(set_data.code_b) + "' and code_da='" + SqlText(set_data.code_da) + "' and code_dy='" + SqlText(set_data.code_dy) + "'", ClsFunction.DataType.DataTable)
            Dim mab As String
            ' Longer amounts are split into everything but the last three characters, padded back
            ' with "000" for Adad, and the last three for Three. For example, "1250300" gives
            ' Adad("1250000") and Three(300), joined by the conjunction and the fixed suffix.
            If Len(Trim(dt.Rows(0)(0).ToString)) > 3 Then
                ' If Three yields only blanks for the last three characters, the conjunction and
                ' that part are left out.
                If Trim(Three(Mid(Trim(dt.Rows(0)(0).ToString), Len(Trim(dt.Rows(0)(0).ToString)) - 2, 3))) = "" Then
                    mab = Adad(Mid(Trim(dt.Rows(0)(0).ToString), 1, Len(Trim(dt.Rows(0)(0).ToString)) - 3) + "000") + " ریال"
                Else
                    mab = Adad(Mid(Trim(dt.Rows(0)(0).ToString), 1, Len(Trim(dt.Rows(0)(0).ToString)) - 3) + "000") + " و " + Three(CInt(Mid(Trim(dt.Rows(0)(0).ToString), Len(Trim(dt.Rows(0)(0).ToString)) - 2, 3))) + " ریال"
                End If

            Else
                ' Three characters or fewer go straight through Three after CInt, so "750" becomes
                ' Three(750) plus the suffix.
                mab = Three(CInt(Trim(dt.Rows(0)(0).ToString))) + " ریال"
            End If

            cry.SetParameterValue("date_a", Trim(dt.Rows(0)(1).ToString))

            ' Commas are removed before CDec and then regrouped, so 1250300 becomes
            ' "1,250,300###". Every placeholder is #, so an amount of zero formats to an empty
            ' string and the field reads just "###".
            cry.SetParameterValue("mab_a", Format(CDec(Replace(Trim(dt.Rows(0)(0).ToString), ",", "")), "###,###,###,###,###,###,###,###") + "###")
            cry.SetParameterValue("date_h", h_date())
            cry.SetParameterValue("mab_h", "###" + mab)

            Dim vagh As String = ""
            vagh = Trim(dt.Rows(0)(2).ToString) + "###"
            If (Trim(dt.Rows(0)("ShomareSheba").ToString) <> "") And (Fensaro.set_data.name_shercatAsli = "بخشداری تبریز" Or Fensaro.set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or Fensaro.set_data.name_shercatAsli = "بخشداری باسمنج") Then
                Dim ir As String
                ir = ""
                ' A 24-character account number gets the IR prefix, and any other length is
                ' printed as stored.
                If Trim(dt.Rows(0)("ShomareSheba").ToString).Length = 24 Then ir = "IR"
                vagh = "خودتان جهت واریز بحساب شماره " + ir + Trim(dt.Rows(0)("ShomareSheba").ToString) + " بنام " + Trim(dt.Rows(0)(2).ToString) + " نزد بانک " + Trim(dt.Rows(0)("Nazadebank").ToString) + " انتقال بطریق حواله پایا بابت " + Trim(dt.Rows(0)("sharh_articl").ToString) + "###"
            End If
            cry.SetParameterValue("vagh", vagh)
            ' Any error while placing or printing ends the method after showing its message.
            Try
                ' Report objects are read and moved only by position in section 0, so reordering
                ' objects in the report design changes which field each setting moves.
                Dim n0 As String = cry.ReportDefinition.Sections(0).ReportObjects(0).Name
                Dim n1 As String = cry.ReportDefinition.Sections(0).ReportObjects(1).Name
                Dim n2 As String = cry.ReportDefinition.Sections(0).ReportObjects(5).Name
                Dim n3 As String = cry.ReportDefinition.Sections(0).ReportObjects(3).Name
                Dim n4 As String = cry.ReportDefinition.Sections(0).ReportObjects(4).Name
                Dim n5 As String = cry.ReportDefinition.Sections(0).ReportObjects(2).Name

                Dim leftMargin As Integer
                ' Centres the layout. With h_ch = 17, (21 - 17) * 566.82572 / 2 = 1133.65, and Int
                ' gives 1133. Each field's Left then adds its own horizontal setting scaled by the
                ' same factor.
                leftMargin = Int((21 - Val(h_ch)) * 566.82572 / 2)
                cry.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin

                cry.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin + Int(Val(h_mab_nagde) * 566.82572)
                ' Each Top is v_ch minus the field's vertical setting, scaled by the factor, and
                ' object 5 is raised by a further 5 units. With v_ch = 8 and v_mab_nagde = 1 this
                ' is Int(2 * 566.82572) = 1133.
                cry.ReportDefinition.Sections(0).ReportObjects(5).Top = Int((Val(v_ch - v_mab_nagde - 5)) * 566.82572)
                cry.ReportDefinition.Sections(0).ReportObjects(4).Left = leftMargin + Int(Val(h_date_a) * 566.82572)
                cry.ReportDefinition.Sections(0).ReportObjects(4).Top = Int((Val(v_ch - v_date_a)) * 566.82572)
                cry.ReportDefinition.Sections(0).ReportObjects(3).Left = leftMargin + Int(Val(h_mab_h) * 566.82572)
                cry.ReportDefinition.Sections(0).ReportObjects(3).Top = Int((Val(v_ch - v_mab_h)) * 566.82572)
                cry.ReportDefinition.Sections(0).ReportObjects(0).Left = leftMargin + Int(Val(h_vagh) * 566.82572)
                cry.ReportDefinition.Sections(0).ReportObjects(0).Top = Int((Val(v_ch - v_vagh)) * 566.82572)
                cry.ReportDefinition.Sections(0).ReportObjects(1).Left = leftMargin + Int(Val(h_date_h) * 566.82572)
                cry.ReportDefinition.Sections(0).ReportObjects(1).Top = Int((Val(v_ch - v_date_h)) * 566.82572)
                Dim startw As Integer = leftMargin + Int(Val(h_date_h) * 566.82572)

                ' The positions and parameters above must all be set before the report is handed
                ' to the viewer, because PrintReport prints whatever the source holds at that
                ' moment.
                Form_gozaresh.CrystalReportViewer1.ReportSource = cry
                Form_gozaresh.CrystalReportViewer1.PrintReport()

            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Uses the same query, amount wording, payee text and layout steps as the button handler, but
    ''' with the chek_malat_aslinewT report, and it sends the date and the numeric amount as single
    ''' characters separated by spaces.
    ''' </summary>
    Private Sub printnew2Tabriz()
        Dim cry As chek_malat_aslinewT

        cry = New chek_malat_aslinewT()
        dt = objDbfunctions.FunQry("select mablagd as mab_bas,date_chd as dae_ch,babatd as vagh,'' as ShomareSheba,'' as Nazadebank,'' as sharh_articl from show_moror_dasta_chek  where salmali='" + SqlText(set_data.id_salmali.ToString()) + "' and code_gb=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(8).Value) + "and code_kb=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(9).Value) + " and code_mb=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(10).Value) + " and code_tb=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(11).Value) + " and code_t2b=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(12).Value) + " and code_d=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(13).Value) + " and sh_chek=" + SqlNumber(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(2).Value) + "  and code_a='" + SqlText(set_data.code_a) + "'  and code_sh='" + SqlText(set_data.code_sh) + "' and code_b='" + SqlText(set_data.code_b) + "' and code_da='" + SqlText(set_data.code_da) + "' and code_dy='" + SqlText(set_data.code_dy) + "'", ClsFunction.DataType.DataTable)
        Dim mab As String
        If Len(Trim(dt.Rows(0)(0).ToString)) > 3 Then
            If Trim(Three(Mid(Trim(dt.Rows(0)(0).ToString), Len(Trim(dt.Rows(0)(0).ToString)) - 2, 3))) = "" Then
                mab = Adad(Mid(Trim(dt.Rows(0)(0).ToString), 1, Len(Trim(dt.Rows(0)(0).ToString)) - 3) + "000") + " ریال"
            Else
                mab = Adad(Mid(Trim(dt.Rows(0)(0).ToString), 1, Len(Trim(dt.Rows(0)(0).ToString)) - 3) + "000") + " و " + Three(CInt(Mid(Trim(dt.Rows(0)(0).ToString), Len(Trim(dt.Rows(0)(0).ToString)) - 2, 3))) + " ریال"
            End If
        Else
            mab = Three(CInt(Trim(dt.Rows(0)(0).ToString))) + " ریال"
        End If
        Dim datea As String
        datea = Trim(dt.Rows(0)(1).ToString)
        datea = datea.Replace("/", "")
        ' Slashes are dropped and the first eight characters are spaced out, so "1234/56/78"
        ' becomes "1 2 3 4 5 6 7 8". Mid returns "" past the end, so a shorter date ends in
        ' trailing spaces.
        datea = Mid(datea, 1, 1) + " " + Mid(datea, 2, 1) + " " + Mid(datea, 3, 1) + " " + Mid(datea, 4, 1) + " " + Mid(datea, 5, 1) + " " + Mid(datea, 6, 1) + " " + Mid(datea, 7, 1) + " " + Mid(datea, 8, 1)

        cry.SetParameterValue("date_a", datea)
        ' Val reads the amount as a Double, and the loop puts a space before every character after
        ' the first, so "1250300" becomes "1 2 5 0 3 0 0".
        Dim mablag As Double = Val(Trim(dt.Rows(0)(0).ToString))
        Dim str1 As String = mablag.ToString
        Dim str2 As String = ""
        For i As Integer = 1 To str1.Length
            If i = 1 Then
                str2 = Mid(str1, i, 1)

            Else
                str2 += (" " + Mid(str1, i, 1))
            End If
        Next
        cry.SetParameterValue("mab_a", str2)
        cry.SetParameterValue("date_h", h_date())
        cry.SetParameterValue("mab_h", "###" + mab)

        Dim vagh As String = ""
        vagh = Trim(dt.Rows(0)(2).ToString) + "###"
        If (Trim(dt.Rows(0)("ShomareSheba").ToString) <> "") And (Fensaro.set_data.name_shercatAsli = "بخشداری تبریز" Or Fensaro.set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or Fensaro.set_data.name_shercatAsli = "بخشداری باسمنج") Then
            Dim ir As String
            ir = ""
            If Trim(dt.Rows(0)("ShomareSheba").ToString).Length = 24 Then ir = "IR"
            vagh = "خودتان جهت واریز بحساب شماره " + ir + Trim(dt.Rows(0)("ShomareSheba").ToString) + " بنام " + Trim(dt.Rows(0)(2).ToString) + " نزد بانک " + Trim(dt.Rows(0)("Nazadebank").ToString) + " انتقال بطریق حواله پایا بابت " + Trim(dt.Rows(0)("sharh_articl").ToString) + "###"
        End If
        cry.SetParameterValue("vagh", vagh)
        Try
            Dim n0 As String = cry.ReportDefinition.Sections(0).ReportObjects(0).Name
            Dim n1 As String = cry.ReportDefinition.Sections(0).ReportObjects(1).Name
            Dim n2 As String = cry.ReportDefinition.Sections(0).ReportObjects(5).Name
            Dim n3 As String = cry.ReportDefinition.Sections(0).ReportObjects(3).Name
            Dim n4 As String = cry.ReportDefinition.Sections(0).ReportObjects(4).Name
            Dim n5 As String = cry.ReportDefinition.Sections(0).ReportObjects(2).Name


            Dim leftMargin As Integer
            ' This is the same centring and per-field offset arithmetic as in the button handler,
            ' applied by index to this report's objects.
            leftMargin = Int((21 - Val(h_ch)) * 566.82572 / 2)
            cry.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin

            cry.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin + Int(Val(h_mab_nagde) * 566.82572)
            cry.ReportDefinition.Sections(0).ReportObjects(5).Top = Int((Val(v_ch - v_mab_nagde - 5)) * 566.82572)
            cry.ReportDefinition.Sections(0).ReportObjects(4).Left = leftMargin + Int(Val(h_date_a) * 566.82572)
            cry.ReportDefinition.Sections(0).ReportObjects(4).Top = Int((Val(v_ch - v_date_a)) * 566.82572)
            cry.ReportDefinition.Sections(0).ReportObjects(3).Left = leftMargin + Int(Val(h_mab_h) * 566.82572)
            cry.ReportDefinition.Sections(0).ReportObjects(3).Top = Int((Val(v_ch - v_mab_h)) * 566.82572)
            cry.ReportDefinition.Sections(0).ReportObjects(0).Left = leftMargin + Int(Val(h_vagh) * 566.82572)
            cry.ReportDefinition.Sections(0).ReportObjects(0).Top = Int((Val(v_ch - v_vagh)) * 566.82572)
            cry.ReportDefinition.Sections(0).ReportObjects(1).Left = leftMargin + Int(Val(h_date_h) * 566.82572)
            cry.ReportDefinition.Sections(0).ReportObjects(1).Top = Int((Val(v_ch - v_date_h)) * 566.82572)
            Dim startw As Integer = leftMargin + Int(Val(h_date_h) * 566.82572)

            Form_gozaresh.CrystalReportViewer1.ReportSource = cry
            Form_gozaresh.CrystalReportViewer1.PrintReport()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
