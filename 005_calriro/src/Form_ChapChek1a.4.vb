' Prints a cheque for the selected voucher row through a Crystal report, choosing between two
' report layouts from ComboBox2 and sending three organisation names to a separate path. Each
' print path reads one sanad2 row keyed by the fiscal year, the voucher number in Form_sanad_ha1a,
' the grid's current row and the set_data codes. It turns the amount into words and a formatted
' figure, fills the report parameters, moves fields to configured offsets and prints through
' Form_gozaresh's viewer. Option Compare Text makes every string = comparison here
' case-insensitive, including the font and company-name checks.
Option Compare Text
Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Linq
Imports Fensaro
Partial Public Class Form_ChapChek1a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Follows the same steps as ToolStripButton5_Click but on the chek_malat_aslinew layout. For
    ''' the three listed name_shercatAsli values it hands off to printnew3Tabriz and returns before
    ''' any report is built.
    ''' </summary>
    Private Sub printnew3()
        If set_data.name_shercatAsli = "بخشداری تبریز" Or set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or set_data.name_shercatAsli = "بخشداری باسمنج" Then
            printnew3Tabriz()
            Exit Sub
        End If
        Dim Report2 As New chek_malat_aslinew()
        ' Only FieldObjects are restyled: A1Tahoma gets size 8 and Titr gets size 10. Any other
        ' cc1 value keeps the fonts set in the report design, and TextObjects are never touched.
        For Each reportobject As ReportObject In Report2.ReportDefinition.ReportObjects
            If (reportobject.GetType().Name.Equals("TextObject")) Then
            Else
                If reportobject.GetType().Name.Equals("FieldObject") Then
                    If cc1.Text.Trim = "A1Tahoma" Then
                        DirectCast(reportobject, FieldObject).ApplyFont(New Font(cc1.Text.Trim, 8))
                    ElseIf cc1.Text.Trim = "Titr" Then
                        DirectCast(reportobject, FieldObject).ApplyFont(New Font(cc1.Text.Trim, 10))
                    End If
                End If
            End If
        Next
        ' Fields are read by position afterwards, so the select order (mab_bas, dae_ch, vagh, then
        ' the named columns) must stay as it is. An empty result makes Rows(0) throw here, outside
        ' the Try, so no message box catches it.
        dt = objDbfunctions.FunQry("select mab_bas,dae_ch,vagh,ShomareSheba,Nazadebank,sharh_articl from sanad2 where salmali=" & set_data.id_salmali.ToString & " and code_s= " & Val(Form_sanad_ha1a.TextBox1.Text) & " and r=" & Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        Dim mab_horofi As String
        ' Amounts longer than three characters are split: Adad gets the leading digits padded with
        ' 000, and Three gets the last three as an integer. Example: 1250300 gives
        ' Adad("1250000"), the connector and Three(300), then the rial suffix. If Three's result
        ' trims to empty, only the Adad part is kept.
        If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
            If Trim(Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)))) = "" Then
                mab_horofi = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " ریال"
            Else
                mab_horofi = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " و " & Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) & " ریال"
            End If

        Else
            ' Amounts of up to three characters go straight to Three, and CInt throws if the
            ' trimmed text is not numeric.
            mab_horofi = Three(CInt(Trim(dt.Rows(0).Item(0).ToString))) & " ریال"

        End If
        Dim d_a As String
        d_a = Trim(dt.Rows(0).Item(1).ToString)
        Report2.SetParameterValue("date_a", d_a)

        Dim mablag As String
        ' Val reads only the leading numeric part, so trailing text is dropped and non-numeric
        ' text becomes 0. N0 then adds group separators with no decimals, e.g. 1250300 becomes
        ' #1,250,300# under a culture that groups with commas.
        mablag = Val(Trim(dt.Rows(0).Item(0).ToString)).ToString()
        Report2.SetParameterValue("mab_a", "#" & Val(mablag).ToString("N0") & "#")
        ' date_h comes from the form-level h_date, not from the queried row.
        Report2.SetParameterValue("date_h", h_date)
        Report2.SetParameterValue("mab_h", "#" & mab_horofi)
        Dim s_23 As String
        s_23 = ""
        ' By default the vagh parameter is the row's vagh text with a trailing #.
        s_23 = Trim(dt.Rows(0).Item(2).ToString) & "#"
        If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (set_data.name_shercatAsli = "بخشداری تبریز" Or set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or set_data.name_shercatAsli = "بخشداری باسمنج") Then
            Dim ib As String
            ib = ""
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then
                ib = "IR"
            End If

            s_23 = "خودتان جهت واریز بحساب شماره " & ib & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "#"
        End If


        Report2.SetParameterValue("vagh", s_23)

        Try
            ' Fields are moved by their index in section 0: indexes 5, 4, 3, 0 and 1 take the
            ' offsets of mab_nagde, date_a, mab_h, vagh and date_h, and index 2 keeps its designed
            ' place. Left is leftMargin plus the horizontal offset scaled by 566.82572. Top is
            ' v_ch minus the vertical offset, scaled the same way and truncated by Int.
            Dim report_O1 As String = Report2.ReportDefinition.Sections(0).ReportObjects(0).Name
            Dim report_O2 As String = Report2.ReportDefinition.Sections(0).ReportObjects(1).Name
            Dim report_O3 As String = Report2.ReportDefinition.Sections(0).ReportObjects(5).Name
            Dim report_O4 As String = Report2.ReportDefinition.Sections(0).ReportObjects(3).Name
            Dim report_O5 As String = Report2.ReportDefinition.Sections(0).ReportObjects(4).Name
            Dim report_O6 As String = Report2.ReportDefinition.Sections(0).ReportObjects(2).Name

            Dim leftMargin, w2 As Integer

            leftMargin = Int((21 - Val(h_ch)) * 566.82572 / 2)
            Report2.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin
            Report2.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin + Int(Val(h_mab_nagde) * 566.82572)
            Report2.ReportDefinition.Sections(0).ReportObjects(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)

            Report2.ReportDefinition.Sections(0).ReportObjects(4).Left = leftMargin + Int(Val(h_date_a) * 566.82572)
            ' Example: v_ch = 8 and v_date_a = 2 give Int(6 * 566.82572) = Int(3400.95…) = 3400.
            Report2.ReportDefinition.Sections(0).ReportObjects(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)

            Report2.ReportDefinition.Sections(0).ReportObjects(3).Left = leftMargin + Int(Val(h_mab_h) * 566.82572)
            Report2.ReportDefinition.Sections(0).ReportObjects(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)

            Report2.ReportDefinition.Sections(0).ReportObjects(0).Left = leftMargin + Int(Val(h_vagh) * 566.82572)
            Report2.ReportDefinition.Sections(0).ReportObjects(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)


            Report2.ReportDefinition.Sections(0).ReportObjects(1).Left = leftMargin + Int(Val(h_date_h) * 566.82572)
            Report2.ReportDefinition.Sections(0).ReportObjects(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)
            w2 = leftMargin + Int(Val(h_date_h) * 566.82572)
            ' The report becomes the source of Form_gozaresh's viewer, used through its default
            ' instance, and PrintReport sends it to print from there.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Report2
            Form_gozaresh.CrystalReportViewer1.PrintReport()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Either of the two spellings of the general option routes to printnew3. Any other ComboBox2
    ''' value prints with the chek_malat_asli layout through the same steps. The match ignores case
    ''' but not spelling.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        If ComboBox2.Text = "عمومي" Or ComboBox2.Text = "عمومی" Then
            printnew3()


            Exit Sub
        End If

        Dim Report2 As New chek_malat_asli()
        ' Fonts are adjusted before any parameter is set; only A1Tahoma or Titr in cc1 changes
        ' them.
        For Each reportobject As ReportObject In Report2.ReportDefinition.ReportObjects
            If (reportobject.GetType().Name.Equals("TextObject")) Then
            Else
                If reportobject.GetType().Name.Equals("FieldObject") Then
                    If cc1.Text.Trim = "A1Tahoma" Then
                        DirectCast(reportobject, FieldObject).ApplyFont(New Font(cc1.Text.Trim, 8))
                    ElseIf cc1.Text.Trim = "Titr" Then
                        DirectCast(reportobject, FieldObject).ApplyFont(New Font(cc1.Text.Trim, 10))
                    End If
                End If
            End If
        Next
        ' r comes from cell index 18 of the grid's current row. A CurrentRow of Nothing throws
        ' here, before any report work.
        dt = objDbfunctions.FunQry("select mab_bas,dae_ch,vagh,ShomareSheba,Nazadebank,sharh_articl from sanad2 where salmali=" & set_data.id_salmali.ToString & " and code_s= " & Val(Form_sanad_ha1a.TextBox1.Text) & " and r=" & Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        Dim mab_horofi As String
        ' Same split into Adad and Three parts as in printnew3, with the rial suffix added in
        ' every branch.
        If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
            If Trim(Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)))) = "" Then
                mab_horofi = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " ریال"
            Else
                mab_horofi = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " و " & Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) & " ریال"
            End If

        Else
            mab_horofi = Three(CInt(Trim(dt.Rows(0).Item(0).ToString))) & " ریال"

        End If
        Dim d_a As String
        d_a = Trim(dt.Rows(0).Item(1).ToString)
        Report2.SetParameterValue("date_a", d_a)

        Dim mablag As String
        mablag = Val(Trim(dt.Rows(0).Item(0).ToString)).ToString()
        Report2.SetParameterValue("mab_a", "#" & Val(mablag).ToString("N0") & "#")
        Report2.SetParameterValue("date_h", h_date)
        Report2.SetParameterValue("mab_h", "#" & mab_horofi)
        Dim s_23 As String
        s_23 = ""
        s_23 = Trim(dt.Rows(0).Item(2).ToString) & "#"
        ' For the three listed company names with a non-empty Sheba value, vagh is replaced by a
        ' sentence naming the Sheba number, the vagh text, the bank and the article description. A
        ' 24-character Sheba gets IR prefixed, so it prints as 26 characters. Values of any other
        ' length are used unchanged.
        If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (set_data.name_shercatAsli = "بخشداری تبریز" Or set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or set_data.name_shercatAsli = "بخشداری باسمنج") Then
            Dim ib As String
            ib = ""
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then
                ib = "IR"
            End If

            s_23 = "خودتان جهت واریز بحساب شماره " & ib & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "#"
        End If


        Report2.SetParameterValue("vagh", s_23)

        ' Any exception while placing or printing ends the method, so nothing is printed and the
        ' error message is shown.
        Try
            Dim report_O1 As String = Report2.ReportDefinition.Sections(0).ReportObjects(0).Name
            Dim report_O2 As String = Report2.ReportDefinition.Sections(0).ReportObjects(1).Name
            Dim report_O3 As String = Report2.ReportDefinition.Sections(0).ReportObjects(5).Name
            Dim report_O4 As String = Report2.ReportDefinition.Sections(0).ReportObjects(3).Name
            Dim report_O5 As String = Report2.ReportDefinition.Sections(0).ReportObjects(4).Name
            Dim report_O6 As String = Report2.ReportDefinition.Sections(0).ReportObjects(2).Name

            Dim leftMargin, w2 As Integer

            ' Each field is placed by its index in section 0 of the report, not by its name, so
            ' reordering objects in the report designer moves the wrong field. Horizontal offset leftMargin
            ' centres a cheque of width h_ch within 21 units. Example: h_ch = 17 gives Int(4 *
            ' 566.82572 / 2) = 1133.
            leftMargin = Int((21 - Val(h_ch)) * 566.82572 / 2)
            Report2.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin
            Report2.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin + Int(Val(h_mab_nagde) * 566.82572)
            ' The amount field is lifted 5 extra units above the v_ch baseline. Example: v_ch = 8
            ' and v_mab_nagde = 1 give Int(2 * 566.82572) = 1133.
            Report2.ReportDefinition.Sections(0).ReportObjects(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)

            Report2.ReportDefinition.Sections(0).ReportObjects(4).Left = leftMargin + Int(Val(h_date_a) * 566.82572)
            Report2.ReportDefinition.Sections(0).ReportObjects(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)

            Report2.ReportDefinition.Sections(0).ReportObjects(3).Left = leftMargin + Int(Val(h_mab_h) * 566.82572)
            Report2.ReportDefinition.Sections(0).ReportObjects(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)

            Report2.ReportDefinition.Sections(0).ReportObjects(0).Left = leftMargin + Int(Val(h_vagh) * 566.82572)
            Report2.ReportDefinition.Sections(0).ReportObjects(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)


            Report2.ReportDefinition.Sections(0).ReportObjects(1).Left = leftMargin + Int(Val(h_date_h) * 566.82572)
            Report2.ReportDefinition.Sections(0).ReportObjects(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)
            w2 = leftMargin + Int(Val(h_date_h) * 566.82572)
            ' Printing goes through the same Form_gozaresh viewer as printnew3, so whichever
            ' report was set last is the one printed.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Report2
            Form_gozaresh.CrystalReportViewer1.PrintReport()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards to ToolStripButton3_Click, passing Nothing for sender and e.
    ''' </summary>
    Private Sub چاپعمودیفرمتجدیدToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپعمودیفرمتجدیدToolStripMenuItem.Click
        ToolStripButton3_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Forwards to ToolStripButton4_Click, passing Nothing for sender and e.
    ''' </summary>
    Private Sub چاپعمودیفرمتجدید2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپعمودیفرمتجدید2ToolStripMenuItem.Click
        ToolStripButton4_Click(Nothing, Nothing)
    End Sub

    Private Sub چاپعمودیفرمتجدید3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپعمودیفرمتجدید3ToolStripMenuItem.Click
        ' ToolStripButton5_Click reads neither sender nor e, so passing Nothing gives the same
        ' result as clicking the button.
        ToolStripButton5_Click(Nothing, Nothing)
    End Sub
End Class
