' Prints a cheque from one accounting-document row through a Crystal Reports report, with the
' user's chosen cheque font saved per user in User_Sys. On load the form adds the FontChek column,
' then restores the saved font into cc1, and changing cc1 writes it back. ToolStripButton4 and
' printnew3Tabriz each read the same sanad2 row and build the amount, date and payee parameters.
' They then move report objects by the form-level h_* and v_* offsets and print through
' Form_gozaresh's viewer. The two differ in field delimiters, digit and date formatting, and
' horizontal shift. Option Compare Text makes the string equality tests below case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Imports Fensaro
Imports TextboxX_chekadAll
Partial Public Class Form_ChapChek1a
    Inherits System.Windows.Forms.Form

    Private Sub Form_ChapChek1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        objDbfunctions.FunQry_sys("ALTER TABLE [dbo].[User_Sys] ADD [FontChek] [nvarchar] (50) NOT NULL  DEFAULT ((''))", ClsFunction.DataType.DataTable)

        Dim sql As String
        Dim dt1 As New DataTable
        ' Reads the font name saved for the current user; when no row matches, cc1 keeps its
        ' designer value.
        sql = " select FontChek from User_Sys where code=" & set_data.code & " "
        dt1 = objDbfunctions.FunQry_sys(sql, ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            cc1.Text = Trim(dt1.Rows(0).Item(0).ToString)
        End If
        Try
            ' CheckBox1 stays visible only when NoeMali is 3; any exception from reading that
            ' setting is swallowed so loading continues.
            If set_narmafzar.NoeMali <> 3 Then
                CheckBox1.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Builds the cheque report for the current document row and prints it with no horizontal
    ''' shift.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim r As CrystalDecisions.CrystalReports.Engine.ReportObject
        Dim rpt As New chek_malat_aslinew
        ' Only field objects get the font; text objects are skipped, and a cc1 value other than
        ' the two names leaves the report fonts unchanged.
        For Each r In rpt.ReportDefinition.ReportObjects
            If r.GetType.Name.Equals("TextObject") Then
            ElseIf r.GetType.Name.Equals("FieldObject") Then

                If cc1.Text.Trim = "A1Tahoma" Then

                    DirectCast(r, CrystalDecisions.CrystalReports.Engine.FieldObject).ApplyFont(New Font(cc1.Text.Trim, 8))

                ElseIf cc1.Text.Trim = "Titr" Then


                    DirectCast(r, CrystalDecisions.CrystalReports.Engine.FieldObject).ApplyFont(New Font(cc1.Text.Trim, 10))
                End If

            End If

        Next

        ' Selects the row by fiscal year, the document number in Form_sanad_ha1a.TextBox1, the
        ' value in cell 18 of its current grid row, and five code fields; quotes are doubled in
        ' the code fields. At least one row is assumed, and only the first is used.
        dt = objDbfunctions.FunQry("select mab_bas,dae_ch,vagh,ShomareSheba,Nazadebank,sharh_articl from sanad2 where salmali=" & set_data.id_salmali.ToString & " and code_s= " & Val(Form_sanad_ha1a.TextBox1.Text) & " and r=" & Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString) & "and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        Dim str, date_a1, mab_s1, mab_s2, mab_s3, vagh1, vagh2, sheba, datee1 As String
        Dim mablag As Double
        Dim x, sl, _val As Integer
        ' Amounts longer than three digits are split into the leading digits (padded with "000")
        ' and the last three. For "1250300" this gives Adad("1250000") & " و " & Three("300").
        ' When Three returns blank for the last three, as may happen for "1250000", only the Adad
        ' part is used.
        If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
            If Trim(Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) = "" Then
                str = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " ریال"
            Else
                str = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " و " & Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)) & " ریال"
            End If
        Else
            str = Three(Trim(dt.Rows(0).Item(0).ToString)) & " ریال"
        End If

        ' Slashes are removed and the first eight characters are spaced out, so "1234/56/78"
        ' becomes "1 2 3 4 5 6 7 8". Shorter values leave trailing spaces because Mid past the end
        ' returns "".
        date_a1 = Trim(dt.Rows(0).Item(1).ToString).Replace("/", "")
        date_a1 = Mid(date_a1, 1, 1) & " " & Mid(date_a1, 2, 1) & " " & Mid(date_a1, 3, 1) & " " & Mid(date_a1, 4, 1) & " " & Mid(date_a1, 5, 1) & " " & Mid(date_a1, 6, 1) & " " & Mid(date_a1, 7, 1) & " " & Mid(date_a1, 8, 1)

        rpt.SetParameterValue("date_a", date_a1)
        mablag = Val(Trim(dt.Rows(0).Item(0).ToString))
        mab_s1 = mablag.ToString
        mab_s2 = ""
        ' Spaces every character of the numeric amount, so 1250000 becomes "1 2 5 0 0 0 0", then
        ' wraps it in "###".
        For x = 1 To mab_s1.Length
            If x = 1 Then
                mab_s2 = Mid(mab_s1, x, 1)
            Else
                mab_s2 = mab_s2 & " " & Mid(mab_s1, x, 1)

            End If

        Next 'mab_a
        rpt.SetParameterValue("mab_a", "###" & mab_s2 & "###")
        rpt.SetParameterValue("date_h", h_date)
        rpt.SetParameterValue("mab_h", "###" & str)
        mab_s3 = ""
        mab_s3 = Trim(dt.Rows(0).Item(2).ToString) & "###"

        ' For the three listed organization names, when the row has a ShomareSheba value, the
        ' payee text is replaced by a transfer instruction. That instruction combines the account
        ' number, payee, bank and article description.
        If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (set_data.name_shercatAsli = "بخشداری تبریز" Or set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or set_data.name_shercatAsli = "بخشداری باسمنج") Then
            sheba = ""
            ' A 24-character number gets "IR" prepended; any other length is used as is.
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then
                sheba = "IR"
            End If
            mab_s3 = "خودتان جهت واریز بحساب شماره " & sheba & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "###"
        End If
        rpt.SetParameterValue("vagh", mab_s3)
        Try
            ' These reads throw if section 0 has fewer than six objects, which the Catch below
            ' reports. Object 2 is read but never moved.
            vagh2 = rpt.ReportDefinition.Sections(0).ReportObjects(0).Name
            vagh1 = rpt.ReportDefinition.Sections(0).ReportObjects(1).Name
            mab_s2 = rpt.ReportDefinition.Sections(0).ReportObjects(5).Name
            mab_s1 = rpt.ReportDefinition.Sections(0).ReportObjects(3).Name

            date_a1 = rpt.ReportDefinition.Sections(0).ReportObjects(4).Name
            datee1 = rpt.ReportDefinition.Sections(0).ReportObjects(2).Name

            x = 0

            rpt.ReportDefinition.Sections(0).ReportObjects(5).Left = x
            ' Each offset is scaled by 566.82572 and truncated. Tops are measured from v_ch, e.g.
            ' v_ch 8 and v_mab_nagde 1 give Int(2 * 566.82572) = 1133. The amount field is lifted
            ' a further 5 units, and the first Left assignment above is overwritten here.
            rpt.ReportDefinition.Sections(0).ReportObjects(5).Left = x + Int(Val(h_mab_nagde) * 566.82572)
            rpt.ReportDefinition.Sections(0).ReportObjects(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)

            ' Object 4 takes the date_a offsets, 3 the mab_h offsets, 0 the vagh offsets and 1 the
            ' date_h offsets, so the object order inside the report must match this mapping.
            rpt.ReportDefinition.Sections(0).ReportObjects(4).Left = x + Int(Val(h_date_a) * 566.82572)
            rpt.ReportDefinition.Sections(0).ReportObjects(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)

            rpt.ReportDefinition.Sections(0).ReportObjects(3).Left = x + Int(Val(h_mab_h) * 566.82572)
            rpt.ReportDefinition.Sections(0).ReportObjects(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)

            rpt.ReportDefinition.Sections(0).ReportObjects(0).Left = x + Int(Val(h_vagh) * 566.82572)
            rpt.ReportDefinition.Sections(0).ReportObjects(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)


            rpt.ReportDefinition.Sections(0).ReportObjects(1).Left = x + Int(Val(h_date_h) * 566.82572)
            rpt.ReportDefinition.Sections(0).ReportObjects(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)

            _val = x + Int(Val(h_date_h) * 566.82572)



            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            ' Any failure while placing or printing is caught and shown to the user in a
            ' message box.
            Form_gozaresh.CrystalReportViewer1.PrintReport()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged


    End Sub


    Private Sub cc1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cc1.SelectedIndexChanged
        ' Stores the chosen font for the user so the next load restores it; quotes are doubled and
        ' the value is stored as Unicode.
        objDbfunctions.FunQry_sys(" update User_Sys set  FontChek=N'" & cc1.Text.Trim.Replace("'", "''") & "' where code=" & code & " ", ClsFunction.DataType.DataTable)
    End Sub



    ''' <summary>
    ''' Variant of the button's printing that uses the chek_malat_aslinewT report, single "#"
    ''' delimiters, an unspaced date, and a horizontal shift based on h_ch.
    ''' </summary>
    Private Sub printnew3Tabriz()
        Dim date_a1, mab_s, mab_s2, mab_s3, sheba, mab_a1, datee1 As String
        Dim mablag As Double
        Dim _val, sl As Integer
        Dim vagh1, vagh2 As String
        Dim rpt As New chek_malat_aslinewT
        dt = objDbfunctions.FunQry("select mab_bas,dae_ch,vagh,ShomareSheba,Nazadebank,sharh_articl from sanad2 where salmali=" & set_data.id_salmali.ToString & " and code_s= " & Val(Form_sanad_ha1a.TextBox1.Text) & " and r=" & Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString) & "and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
            If Trim(Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) = "" Then
                mab_s = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " ریال"
            Else
                mab_s = Adad(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000") & " و " & Three(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)) & " ریال"
            End If
        Else
            mab_s = Three(Trim(dt.Rows(0).Item(0).ToString)) & " ریال"
        End If

        date_a1 = Trim(dt.Rows(0).Item(1).ToString)
        rpt.SetParameterValue("date_a", date_a1)

        mablag = Val(Trim(dt.Rows(0).Item(0).ToString))
        mab_a1 = mablag.ToString
        ' The amount is written with thousands separators instead of spaced digits, e.g. 1250000
        ' becomes "#1,250,000#", with the separator set by the current culture.
        rpt.SetParameterValue("mab_a", "#" & Val(mab_a1).ToString("N0") & "#")
        rpt.SetParameterValue("date_h", h_date)

        rpt.SetParameterValue("mab_h", "#" & mab_s)
        mab_s2 = ""
        mab_s2 = Trim(dt.Rows(0).Item(2).ToString) & "#"
        If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (set_data.name_shercatAsli = "بخشداری تبریز" Or set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or set_data.name_shercatAsli = "بخشداری باسمنج") Then
            sheba = ""
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then
                sheba = "IR"
            End If
            mab_s2 = "خودتان جهت واریز بحساب شماره " & sheba & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "#"
        End If
        rpt.SetParameterValue("vagh", mab_s2)

        Try
            vagh2 = rpt.ReportDefinition.Sections(0).ReportObjects(0).Name
            vagh1 = rpt.ReportDefinition.Sections(0).ReportObjects(1).Name
            mab_s = rpt.ReportDefinition.Sections(0).ReportObjects(5).Name
            mab_s3 = rpt.ReportDefinition.Sections(0).ReportObjects(3).Name

            date_a1 = rpt.ReportDefinition.Sections(0).ReportObjects(4).Name
            datee1 = rpt.ReportDefinition.Sections(0).ReportObjects(2).Name

            ' Shift is half of (21 - h_ch) scaled, e.g. h_ch 17 gives Int(4 * 566.82572 / 2) =
            ' Int(1133.65) = 1133. It is added to every Left below, and an h_ch above 21 makes the
            ' shift negative.
            sl = Int(((21 - Val(h_ch)) * 566.82572) / 2)
            rpt.ReportDefinition.Sections(0).ReportObjects(5).Left = sl
            rpt.ReportDefinition.Sections(0).ReportObjects(5).Left = sl + Int(Val(h_mab_nagde) * 566.82572)
            rpt.ReportDefinition.Sections(0).ReportObjects(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)

            rpt.ReportDefinition.Sections(0).ReportObjects(4).Left = sl + Int(Val(h_date_a) * 566.82572)
            rpt.ReportDefinition.Sections(0).ReportObjects(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)

            rpt.ReportDefinition.Sections(0).ReportObjects(3).Left = sl + Int(Val(h_mab_h) * 566.82572)
            rpt.ReportDefinition.Sections(0).ReportObjects(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)

            rpt.ReportDefinition.Sections(0).ReportObjects(0).Left = sl + Int(Val(h_vagh) * 566.82572)
            rpt.ReportDefinition.Sections(0).ReportObjects(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)


            rpt.ReportDefinition.Sections(0).ReportObjects(1).Left = sl + Int(Val(h_date_h) * 566.82572)
            rpt.ReportDefinition.Sections(0).ReportObjects(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)

            _val = sl + Int(Val(h_date_h) * 566.82572)



            ' Failures while placing objects or printing are caught and shown in a message box.
            ' Errors before the Try, such as an empty query result, are not caught here.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.CrystalReportViewer1.PrintReport()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
End Class
