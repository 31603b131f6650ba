' Builds a Crystal Reports report object from the range values typed into this form and shows it
' modally in the viewer on the shared Form_gozaresh. print_1 first shows SplashScreen1 with noe
' set to 3, then either hands off to prints or picks a report itself. Both methods choose the
' report class from RadioButton6 and from whether ComboBox13's text matches its first item. Every
' branch sets the same fourteen range parameters from the text boxes, plus code_a derived from s1.
' Once the viewer closes, the report is detached from the viewer, closed and disposed. The
' report-building branches of the two methods differ only in class names: prints uses the classes
' whose names end in s.
Imports Fensaro

Partial Public Class Form_gozaresh_Anbardaria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its trimmed text is compared with its trimmed first item to choose the report class. With an
    ''' empty item list, Items(0) throws ArgumentOutOfRangeException before any report object is
    ''' created.
    ''' </summary>
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The text boxes feed the report parameters in pairs: TextBox57/55 to anbar_as/anbar_ta, 51/49
    ''' to groh_as/groh_ta, 54/53 to date_as/date_ta, 47/45 to kala_as/kala_ta, 58/56 to
    ''' namanbar_az/namanbar_ta, 52/50 to namgroh_az/namgroh_ta, and 48/46 to namkala_az/namkala_ta.
    ''' </summary>
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This button matters only when the combo is not on its first item. Checked selects the
    ''' kala_megdary2 family and unchecked selects the Amval_megdary2 family. For the first combo
    ''' item, the same rialy report is built either way.
    ''' </summary>
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Read only while a report is built. Any non-empty value sends code_a = 0, while Nothing or ""
    ''' sends 1, because VB's &lt;&gt; treats Nothing as equal to "".
    ''' </summary>
    Public s1 As String
    ''' <summary>
    ''' Chooses among the s-suffixed report classes and shows the result. print_1 calls it and then
    ''' exits, so it is reached only after the splash screen has already been shown.
    ''' </summary>
    Private Sub prints()
        If RadioButton6.Checked = True Then
            ' Trimming both sides lets the match ignore leading and trailing spaces. For example,
            ' " A " typed over a first item "A" still picks the rialy report.
            If Trim(ComboBox13.Text) = Trim(ComboBox13.Items(0)) Then
                Dim r As New gozareshe_mojoodyeAmval_rialy_va_megdarys
                ' Called with four empty strings before any parameter is set; every branch keeps
                ' this order.
                rep_set.seting(r, "", "", "", "")
                r.SetParameterValue("anbar_as", Trim(TextBox57.Text))
                ' Only anbar_ta goes through Val, so it is passed as a Double rather than as text.
                ' Val("12abc") gives 12 and an empty box gives 0, while its partner anbar_as is
                ' still sent as a trimmed string.
                r.SetParameterValue("anbar_ta", Val(TextBox55.Text))
                r.SetParameterValue("groh_as", Trim(TextBox51.Text))
                r.SetParameterValue("groh_ta", Trim(TextBox49.Text))
                r.SetParameterValue("date_as", Trim(TextBox54.Text))
                r.SetParameterValue("date_ta", Trim(TextBox53.Text))
                r.SetParameterValue("kala_as", Trim(TextBox47.Text))
                r.SetParameterValue("kala_ta", Trim(TextBox45.Text))
                r.SetParameterValue("namanbar_az", Trim(TextBox58.Text))
                r.SetParameterValue("namanbar_ta", Trim(TextBox56.Text))
                r.SetParameterValue("namgroh_az", Trim(TextBox52.Text))
                r.SetParameterValue("namgroh_ta", Trim(TextBox50.Text))
                r.SetParameterValue("namkala_az", Trim(TextBox48.Text))
                r.SetParameterValue("namkala_ta", Trim(TextBox46.Text))
                ' This mapping from s1 to code_a is the same in all six branches of both methods.
                If s1 <> "" Then
                    r.SetParameterValue("code_a", 0)
                Else
                    r.SetParameterValue("code_a", 1)
                End If
                ' ShowDialog blocks until the user closes the viewer form, so the cleanup lines
                ' run only afterwards. Clearing ReportSource before Close and Dispose stops the
                ' shared viewer from still referring to a disposed report the next time
                ' Form_gozaresh is shown.
                Form_gozaresh.CrystalReportViewer1.ReportSource = r
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                r.Close()
                r.Dispose()
            Else
                ' Reached for a non-first combo choice with RadioButton6 checked; the parameters
                ' are filled exactly as above.
                Dim r As New gozareshe_mojoodye_kala_megdary2s
                rep_set.seting(r, "", "", "", "")
                r.SetParameterValue("anbar_as", Trim(TextBox57.Text))
                r.SetParameterValue("anbar_ta", Val(TextBox55.Text))
                r.SetParameterValue("groh_as", Trim(TextBox51.Text))
                r.SetParameterValue("groh_ta", Trim(TextBox49.Text))
                r.SetParameterValue("date_as", Trim(TextBox54.Text))
                r.SetParameterValue("date_ta", Trim(TextBox53.Text))
                r.SetParameterValue("kala_as", Trim(TextBox47.Text))
                r.SetParameterValue("kala_ta", Trim(TextBox45.Text))
                r.SetParameterValue("namanbar_az", Trim(TextBox58.Text))
                r.SetParameterValue("namanbar_ta", Trim(TextBox56.Text))
                r.SetParameterValue("namgroh_az", Trim(TextBox52.Text))
                r.SetParameterValue("namgroh_ta", Trim(TextBox50.Text))
                r.SetParameterValue("namkala_az", Trim(TextBox48.Text))
                r.SetParameterValue("namkala_ta", Trim(TextBox46.Text))
                If s1 <> "" Then
                    r.SetParameterValue("code_a", 0)
                Else
                    r.SetParameterValue("code_a", 1)
                End If
                Form_gozaresh.CrystalReportViewer1.ReportSource = r
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                r.Close()
                r.Dispose()
            End If


        Else
            ' This branch is identical to the checked case above, since the rialy report does not
            ' depend on RadioButton6.
            If Trim(ComboBox13.Text) = Trim(ComboBox13.Items(0)) Then
                Dim r As New gozareshe_mojoodyeAmval_rialy_va_megdarys
                rep_set.seting(r, "", "", "", "")
                r.SetParameterValue("anbar_as", Trim(TextBox57.Text))
                r.SetParameterValue("anbar_ta", Val(TextBox55.Text))
                r.SetParameterValue("groh_as", Trim(TextBox51.Text))
                r.SetParameterValue("groh_ta", Trim(TextBox49.Text))
                r.SetParameterValue("date_as", Trim(TextBox54.Text))
                r.SetParameterValue("date_ta", Trim(TextBox53.Text))
                r.SetParameterValue("kala_as", Trim(TextBox47.Text))
                r.SetParameterValue("kala_ta", Trim(TextBox45.Text))
                r.SetParameterValue("namanbar_az", Trim(TextBox58.Text))
                r.SetParameterValue("namanbar_ta", Trim(TextBox56.Text))
                r.SetParameterValue("namgroh_az", Trim(TextBox52.Text))
                r.SetParameterValue("namgroh_ta", Trim(TextBox50.Text))
                r.SetParameterValue("namkala_az", Trim(TextBox48.Text))
                r.SetParameterValue("namkala_ta", Trim(TextBox46.Text))
                If s1 <> "" Then
                    r.SetParameterValue("code_a", 0)
                Else
                    r.SetParameterValue("code_a", 1)
                End If
                Form_gozaresh.CrystalReportViewer1.ReportSource = r
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                r.Close()
                r.Dispose()
            Else
                ' Reached for a non-first combo choice with RadioButton6 unchecked.
                Dim r As New gozareshe_mojoodye_Amval_megdary2s
                rep_set.seting(r, "", "", "", "")
                r.SetParameterValue("anbar_as", Trim(TextBox57.Text))
                r.SetParameterValue("anbar_ta", Val(TextBox55.Text))
                r.SetParameterValue("groh_as", Trim(TextBox51.Text))
                r.SetParameterValue("groh_ta", Trim(TextBox49.Text))
                r.SetParameterValue("date_as", Trim(TextBox54.Text))
                r.SetParameterValue("date_ta", Trim(TextBox53.Text))
                r.SetParameterValue("kala_as", Trim(TextBox47.Text))
                r.SetParameterValue("kala_ta", Trim(TextBox45.Text))
                r.SetParameterValue("namanbar_az", Trim(TextBox58.Text))
                r.SetParameterValue("namanbar_ta", Trim(TextBox56.Text))
                r.SetParameterValue("namgroh_az", Trim(TextBox52.Text))
                r.SetParameterValue("namgroh_ta", Trim(TextBox50.Text))
                r.SetParameterValue("namkala_az", Trim(TextBox48.Text))
                r.SetParameterValue("namkala_ta", Trim(TextBox46.Text))
                If s1 <> "" Then
                    r.SetParameterValue("code_a", 0)
                Else
                    r.SetParameterValue("code_a", 1)
                End If
                Form_gozaresh.CrystalReportViewer1.ReportSource = r
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                r.Close()
                r.Dispose()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows SplashScreen1 modally with noe set to 3 and disposes it once it closes, then selects
    ''' the report. The splash runs on every call, including when control passes on to prints.
    ''' </summary>
    Private Sub print_1()
        SplashScreen1.noe = 3
        SplashScreen1.ShowDialog()
        SplashScreen1.Dispose()
        ' InStr returns the 1-based position of the literal in name_shercat, or 0 when it is
        ' absent, so < 1 means "not contained". And evaluates both operands. For example, NoeMali
        ' = 2 with the literal absent routes to prints. NoeMali = 1, or a name containing the
        ' literal, falls through to the unsuffixed reports below.
        If set_narmafzar.NoeMali <> 1 And InStr(set_data.name_shercat, "شهرداری") < 1 Then

            ' Exit Sub keeps a second report from being built and shown after prints returns.
            prints()
            Exit Sub

        End If
        If RadioButton6.Checked = True Then
            If Trim(ComboBox13.Text) = Trim(ComboBox13.Items(0)) Then


                ' Unsuffixed counterpart of the rialy class used in prints; the parameter names
                ' and sources are unchanged.
                Dim r As New gozareshe_mojoodyeAmval_rialy_va_megdary
                rep_set.seting(r, "", "", "", "")
                r.SetParameterValue("anbar_as", Trim(TextBox57.Text))
                r.SetParameterValue("anbar_ta", Val(TextBox55.Text))
                r.SetParameterValue("groh_as", Trim(TextBox51.Text))
                r.SetParameterValue("groh_ta", Trim(TextBox49.Text))
                r.SetParameterValue("date_as", Trim(TextBox54.Text))
                r.SetParameterValue("date_ta", Trim(TextBox53.Text))
                r.SetParameterValue("kala_as", Trim(TextBox47.Text))
                r.SetParameterValue("kala_ta", Trim(TextBox45.Text))
                r.SetParameterValue("namanbar_az", Trim(TextBox58.Text))
                r.SetParameterValue("namanbar_ta", Trim(TextBox56.Text))
                r.SetParameterValue("namgroh_az", Trim(TextBox52.Text))
                r.SetParameterValue("namgroh_ta", Trim(TextBox50.Text))
                r.SetParameterValue("namkala_az", Trim(TextBox48.Text))
                r.SetParameterValue("namkala_ta", Trim(TextBox46.Text))
                If s1 <> "" Then
                    r.SetParameterValue("code_a", 0)
                Else
                    r.SetParameterValue("code_a", 1)
                End If
                Form_gozaresh.CrystalReportViewer1.ReportSource = r
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                r.Close()
                r.Dispose()
            Else

                ' Non-first combo choice with RadioButton6 checked; unsuffixed counterpart of the
                ' kala_megdary2s report.
                Dim r As New gozareshe_mojoodye_kala_megdary2
                rep_set.seting(r, "", "", "", "")
                r.SetParameterValue("anbar_as", Trim(TextBox57.Text))
                r.SetParameterValue("anbar_ta", Val(TextBox55.Text))
                r.SetParameterValue("groh_as", Trim(TextBox51.Text))
                r.SetParameterValue("groh_ta", Trim(TextBox49.Text))
                r.SetParameterValue("date_as", Trim(TextBox54.Text))
                r.SetParameterValue("date_ta", Trim(TextBox53.Text))
                r.SetParameterValue("kala_as", Trim(TextBox47.Text))
                r.SetParameterValue("kala_ta", Trim(TextBox45.Text))
                r.SetParameterValue("namanbar_az", Trim(TextBox58.Text))
                r.SetParameterValue("namanbar_ta", Trim(TextBox56.Text))
                r.SetParameterValue("namgroh_az", Trim(TextBox52.Text))
                r.SetParameterValue("namgroh_ta", Trim(TextBox50.Text))
                r.SetParameterValue("namkala_az", Trim(TextBox48.Text))
                r.SetParameterValue("namkala_ta", Trim(TextBox46.Text))
                If s1 <> "" Then
                    r.SetParameterValue("code_a", 0)
                Else
                    r.SetParameterValue("code_a", 1)
                End If
                Form_gozaresh.CrystalReportViewer1.ReportSource = r
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                r.Close()
                r.Dispose()
            End If

        Else
            ' Same rialy class as the checked branch, so RadioButton6 has no effect for the first
            ' combo item here either.
            If Trim(ComboBox13.Text) = Trim(ComboBox13.Items(0)) Then
                Dim r As New gozareshe_mojoodyeAmval_rialy_va_megdary
                rep_set.seting(r, "", "", "", "")
                r.SetParameterValue("anbar_as", Trim(TextBox57.Text))
                r.SetParameterValue("anbar_ta", Val(TextBox55.Text))
                r.SetParameterValue("groh_as", Trim(TextBox51.Text))
                r.SetParameterValue("groh_ta", Trim(TextBox49.Text))
                r.SetParameterValue("date_as", Trim(TextBox54.Text))
                r.SetParameterValue("date_ta", Trim(TextBox53.Text))
                r.SetParameterValue("kala_as", Trim(TextBox47.Text))
                r.SetParameterValue("kala_ta", Trim(TextBox45.Text))
                r.SetParameterValue("namanbar_az", Trim(TextBox58.Text))
                r.SetParameterValue("namanbar_ta", Trim(TextBox56.Text))
                r.SetParameterValue("namgroh_az", Trim(TextBox52.Text))
                r.SetParameterValue("namgroh_ta", Trim(TextBox50.Text))
                r.SetParameterValue("namkala_az", Trim(TextBox48.Text))
                r.SetParameterValue("namkala_ta", Trim(TextBox46.Text))
                If s1 <> "" Then
                    r.SetParameterValue("code_a", 0)
                Else
                    r.SetParameterValue("code_a", 1)
                End If
                Form_gozaresh.CrystalReportViewer1.ReportSource = r
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                r.Close()
                r.Dispose()
            Else

                ' Non-first combo choice with RadioButton6 unchecked; unsuffixed counterpart of
                ' the Amval_megdary2s report.
                Dim r As New gozareshe_mojoodye_Amval_megdary2
                rep_set.seting(r, "", "", "", "")
                r.SetParameterValue("anbar_as", Trim(TextBox57.Text))
                r.SetParameterValue("anbar_ta", Val(TextBox55.Text))
                r.SetParameterValue("groh_as", Trim(TextBox51.Text))
                r.SetParameterValue("groh_ta", Trim(TextBox49.Text))
                r.SetParameterValue("date_as", Trim(TextBox54.Text))
                r.SetParameterValue("date_ta", Trim(TextBox53.Text))
                r.SetParameterValue("kala_as", Trim(TextBox47.Text))
                r.SetParameterValue("kala_ta", Trim(TextBox45.Text))
                r.SetParameterValue("namanbar_az", Trim(TextBox58.Text))
                r.SetParameterValue("namanbar_ta", Trim(TextBox56.Text))
                r.SetParameterValue("namgroh_az", Trim(TextBox52.Text))
                r.SetParameterValue("namgroh_ta", Trim(TextBox50.Text))
                r.SetParameterValue("namkala_az", Trim(TextBox48.Text))
                r.SetParameterValue("namkala_ta", Trim(TextBox46.Text))
                If s1 <> "" Then
                    r.SetParameterValue("code_a", 0)
                Else
                    r.SetParameterValue("code_a", 1)
                End If
                ' The same show, detach, close and dispose order as every other branch, so the
                ' viewer is left without a report source when this method returns.
                Form_gozaresh.CrystalReportViewer1.ReportSource = r
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                r.Close()
                r.Dispose()
            End If
        End If
    End Sub



End Class
