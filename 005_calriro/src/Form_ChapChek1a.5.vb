Option Compare Text
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_ChapChek1a
    Inherits System.Windows.Forms.Form

    Private Sub چاپعمودیفرمتجدید4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپعمودیفرمتجدید4ToolStripMenuItem.Click
        Dim leftMargin As Integer
        Dim r As New chek_malat_aslinewT2
        ' Single quotes in the code_* filters are doubled before they are joined into the SQL
        ' text. Val returns 0 for non-numeric input in the text box or the grid cell. Because
        ' Rows(0) is read below, an empty result throws.
        dt = objDbfunctions.funqry("select mab_bas,dae_ch,vagh,ShomareSheba,Nazadebank,sharh_articl ,ShMelli from sanad2 where salmali=" & id_salmali.ToString & " and code_s= " & Val(Form_sanad_ha1a.TextBox1.Text) & " and r=" & Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString) & "and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        Dim sayad As String
        Dim k As String
        Dim dateh_, sayadstr As String

        ' For amounts longer than three digits, the last three digits go to Three. If Three gives
        ' blank text, only the leading part, with "000" appended, goes to Adad. For example,
        ' "1234567" passes 1234000 to Adad and 567 to Three.
        If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
            If Trim(Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)))) = "" Then
                sayadstr = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " ریال"

            Else

                sayadstr = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " و " & Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3))) & " ریال"
            End If
        Else
            ' Amounts of three digits or fewer are passed to Three whole, and CInt requires the
            ' text to be numeric.
            sayadstr = Three(CInt(Trim(dt.Rows(0).Item(0).ToString))) & " ریال"
        End If

        '----------------------------
        dateh_ = Trim(dt.Rows(0).Item(1).ToString).Replace("/", "")
        ' Eight date characters become the same characters separated by single spaces. Mid returns
        ' "" past the end, so a shorter date leaves trailing spaces.
        dateh_ = Mid(dateh_, 1, 1) & " " & Mid(dateh_, 2, 1) & " " & Mid(dateh_, 3, 1) & " " & Mid(dateh_, 4, 1) & " " & Mid(dateh_, 5, 1) & " " & Mid(dateh_, 6, 1) & " " & Mid(dateh_, 7, 1) & " " & Mid(dateh_, 8, 1)
        r.SetParameterValue("date_a", dateh_)
        '-------------------
        Dim co As Double = Val(Trim(dt.Rows(0).Item(0).ToString))
        Dim s = co.ToString
        Dim txt As String = ""
        ' The amount's digits are spaced the same way, so 1500 gives "1 5 0 0" and is wrapped in
        ' "###" markers.
        For i As Integer = 1 To s.Length
            If i = 1 Then
                txt = Mid(s, i, 1)
            Else
                txt = txt & " " & Mid(s, i, 1)
            End If
        Next
        r.SetParameterValue("mab_a", "###" & txt & "###")

        '------------------
        r.SetParameterValue("date_h", h_date)
        r.SetParameterValue("mab_h", "###" & sayadstr)
        r.SetParameterValue("ShMelli", Trim(dt.Rows(0).Item("ShMelli").ToString))

        Dim tb1 As String
        tb1 = ""
        tb1 = Trim(dt.Rows(0).Item(2).ToString) & "###"
        r.SetParameterValue("vagh", tb1)
        Try
            Dim m, ch, bh, da, dd As String
            m = r.ReportDefinition.Sections(0).ReportObjects(0).Name
            ch = r.ReportDefinition.Sections(0).ReportObjects(1).Name
            bh = r.ReportDefinition.Sections(0).ReportObjects(5).Name
            da = r.ReportDefinition.Sections(0).ReportObjects(3).Name
            dd = r.ReportDefinition.Sections(0).ReportObjects(4).Name
            sayad = r.ReportDefinition.Sections(0).ReportObjects(2).Name
            k = r.ReportDefinition.Sections(0).ReportObjects(6).Name

            '-------------------------
            leftMargin = Int((21 - Val(h_ch)) * 566.82572 / 2)

            r.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin
            r.ReportDefinition.Sections(0).ReportObjects(5).Left = leftMargin + Int(Val(h_mab_nagde) * 566.82572)
            ' Top positions count down from v_ch. Here the subtraction happens before Val, and an
            ' extra 5 units is removed for this object.
            r.ReportDefinition.Sections(0).ReportObjects(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)

            r.ReportDefinition.Sections(0).ReportObjects(6).Left = leftMargin + Int(Val(h_ShMelli) * 566.82572)
            r.ReportDefinition.Sections(0).ReportObjects(6).Top = Int(Val(v_ch - v_ShMelli) * 566.82572)

            '-----------------------

            r.ReportDefinition.Sections(0).ReportObjects(4).Left = leftMargin + Int(Val(h_date_a) * 566.82572)
            r.ReportDefinition.Sections(0).ReportObjects(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)

            r.ReportDefinition.Sections(0).ReportObjects(3).Left = leftMargin + Int(Val(h_mab_h) * 566.82572)
            r.ReportDefinition.Sections(0).ReportObjects(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)

            r.ReportDefinition.Sections(0).ReportObjects(0).Left = leftMargin + Int(Val(h_vagh) * 566.82572)
            r.ReportDefinition.Sections(0).ReportObjects(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)

            r.ReportDefinition.Sections(0).ReportObjects(1).Left = leftMargin + Int(Val(h_date_h) * 566.82572)
            r.ReportDefinition.Sections(0).ReportObjects(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)


            '--------------
            Dim te As Integer
            te = leftMargin + Int(Val(h_date_h) * 566.82572)

            Form_gozaresh.CrystalReportViewer1.ReportSource = r

            ' The viewer must have the report as its source before PrintReport is called.
            Form_gozaresh.CrystalReportViewer1.PrintReport()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
