' Prints or previews one accounting document (sanad) selected on the form. Option Compare Text
' makes the string = and <> tests in this file case-insensitive. print first checks permission
' through TestDastrasi and CheckBox2, builds the mab amount text from TextBox5, then reads
' NoeChepSanad from samat to get a layout number, rptname_. At most one of the If blocks, which
' cover the values 0 to 15, matches that number; it creates its Crystal report class, calls seting
' with chap_samat raised, sets parameters and a RecordSelectionFormula keyed on id_salmali,
' TextBox1 and the shared code_a, code_sh, code_b, code_da and code_dy fields, then previews or
' prints. Runs that reach the end write a row to g_karbaran.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports Janus.Windows.GridEX
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' noe picks the output. A value of 0 opens Form_gozaresh modally with the report as its
    ''' source. Any other value sends the report straight to the printer as one collated copy of
    ''' pages 1 to 1000. The document number comes from TextBox1 through Val, so non-numeric text
    ''' becomes 0. The date comes from TextBox2 and the amount from TextBox5; the remaining keys are
    ''' shared fields that this method only reads.
    ''' </summary>
    Private Sub print(ByVal noe As Integer)
        ' The permission check runs before anything else. When TestDastrasi returns False, nothing
        ' is queried or printed and no g_karbaran row is written.
        If TestDastrasi("ثبت اسناد", "سند حسابداری", "چاپ") = False Then Exit Sub

        ' An unchecked CheckBox2 stops the print with an error message that includes the number in
        ' TextBox1. Like the permission check, this exit comes before any query and skips the log
        ' row.
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' date_as and date_ta are not declared in this method, so these assignments overwrite
        ' shared state with the trimmed document date. The signature lookups below read
        ' TextBox2.Text directly rather than these fields.
        date_as = Trim(TextBox2.Text)
        date_ta = Trim(TextBox2.Text)
        Dim text_tafsily As String = ""
        Dim text_vabaste As String = ""
        Dim name_t As String = ""
        Dim name_t2 As String = ""
        Dim text_a As String = ""
        Dim text_sh As String = ""
        Dim text_b As String = ""
        Dim text_da As String = ""
        Dim name_dy As String = ""
        Dim name_t2_t1 As String = ""
        Dim name_t_kol As String = ""
        Dim EmzaSanad As String = ""
        Dim mab As String = ""
        ' Text longer than three characters is split. The last three characters go to Three;
        ' everything before them, padded back with "000", goes through CDbl to Adad. For "1250300"
        ' that gives Adad(1250000) and Three("300"), joined with " و " and followed by " ریال".
        ' When Three's result trims to empty, only the Adad part and " ریال" are kept. CDbl throws
        ' on text that is not a number, which ends the method before any report or log row.
        If Len(Trim(TextBox5.Text)) > 3 Then
            If Trim(Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3))) = "" Then
                mab = Adad(CDbl(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000")) & " ریال"
            Else
                mab = Adad(CDbl(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000")) & " و " & Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3)) & " ریال"
            End If
        Else
            ' Text of three characters or fewer goes through Val first, so blank or non-numeric
            ' text becomes 0 and only the leading digits count. For example, "75" gives
            ' Three("75") & " ریال" and "12a" gives Three("12") & " ريال".
            mab = Three(Trim(Val(TextBox5.Text))) & " ریال"
        End If

        ' rptname_ starts at 1, so a unit with no samat row prints with the layout of the rptname_
        ' = 1 block.
        Dim dt5 As New DataTable
        Dim rptname_ As Integer = 1
        dt5 = objDbfunctions.FunQry(" select NoeChepSanad from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

        If dt5.Rows.Count > 0 Then
            ' Val turns a NULL or non-numeric NoeChepSanad, read back as text, into 0. That
            ' selects the rptname_ = 0 layout rather than the default 1.
            rptname_ = Val(dt5.Rows(0)(0).ToString)
        End If

        ' Layout 1 is fed from a DataSetSanad built here. The dataset holds chap_sanad rows for
        ' this document, a dehyari row, the samat row and a single Emza row of signature images.
        ' Layouts 12, 11 and 15 repeat these steps with other report classes.
        If rptname_ = 1 Then
            Dim chap As New sanad_kol_moein_tafsily_asli_vabaste_a4S
            Try
                ' SqlDataAdapter.Fill opens a closed connection by itself. A failure here is
                ' therefore swallowed, and a real connection error surfaces at the Fill below.
                If con.State = ConnectionState.Closed Then con.Open()
            Catch ex As Exception

            End Try
            Dim SD As New DataSetSanad

            ' The chap_sanad rows are limited to the document number, the fiscal id_salmali and
            ' the five unit codes, with the codes placed in quotes as text.
            Dim dad As New SqlDataAdapter("select  * from  chap_sanad  where code_s =" & Val(TextBox1.Text) & "  and  salmali =" & id_salmali & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", con)
            Dim DT1 As New DataTable
            Try
                ' In this block a failed Fill shows the exception message and leaves the method,
                ' so no report appears and no g_karbaran row is written. Layout 12 swallows the
                ' same failure instead.
                dad.Fill(SD.Tables("chap_sanad"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try


            ' When NoeMali is not 3, dehyari gets one synthetic row from the shercat row chosen by
            ' id_shercat on con_Sys. Its code columns hold '0' padded with spaces, its text
            ' columns are empty, and only arm comes from shercat. When NoeMali = 3, the real
            ' dehyari row for the five codes is read from con. Errors in either Fill are ignored
            ' and leave the table empty.
            If NoeMali <> 3 Then
                Dim dad5 As New SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id='" & id_shercat & "'  ", con_Sys)
                Dim dt_dehyari5 As New DataTable
                Try
                    dad5.Fill(SD.Tables("dehyari"))
                Catch ex As Exception

                End Try
            Else
                Dim dad5 As New SqlDataAdapter("select  * from  dehyari  where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", con)
                Dim dt_dehyari5 As New DataTable
                Try
                    dad5.Fill(SD.Tables("dehyari"))
                Catch ex As Exception

                End Try
            End If
            ' The samat row for the same codes is copied into the dataset; a failure leaves that
            ' table empty.
            Dim dad6 As New SqlDataAdapter("select  * from  samat  where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", con)
            Dim dt_dehyari6 As New DataTable
            Try
                dad6.Fill(SD.Tables("samat"))
            Catch ex As Exception

            End Try

            ' Each showemza flag stays 0 and each arm stays Nothing unless its lookup below finds
            ' a row whose amza converts to Byte(). The flags go to the report as the showemza1 to
            ' showemza3 parameters.
            Dim showemza1 As Integer = 0
            Dim showemza2 As Integer = 0
            Dim showemza3 As Integer = 0
            Dim arm1 As Byte()
            Dim arm2 As Byte()
            Dim arm3 As Byte()

            Dim Dt As New DataTable
            ' The three lookups differ only in the amzakonade value. Each keeps rows whose date_as
            ' is not after, and whose date_ta is not before, the TextBox2 text, with quotes
            ' doubled. ORDER BY code DESC makes Rows(0) the row with the highest code when several
            ' ranges overlap.
            Dt = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & Replace(TextBox2.Text, "'", "''") & "' and date_ta>='" & Replace(TextBox2.Text, "'", "''") & "' and   amzakonade=N'اول'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                Try
                    ' A NULL amza makes CType throw. The Catch then leaves arm1 as Nothing and
                    ' showemza1 at 0, so a missing image does not stop the print.
                    arm1 = CType(Dt.Rows(0)(0), Byte())
                    showemza1 = 1
                Catch ex As Exception

                End Try
            End If

            Dt = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & Replace(TextBox2.Text, "'", "''") & "' and date_ta>='" & Replace(TextBox2.Text, "'", "''") & "' and amzakonade=N'دوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                Try
                    arm2 = CType(Dt.Rows(0)(0), Byte())
                    showemza2 = 1
                Catch ex As Exception

                End Try
            End If

            Dt = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & Replace(TextBox2.Text, "'", "''") & "' and date_ta>='" & Replace(TextBox2.Text, "'", "''") & "' and  amzakonade=N'سوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                Try
                    arm3 = CType(Dt.Rows(0)(0), Byte())

                    showemza3 = 1
                Catch ex As Exception

                End Try
            End If
            ' Emza gets exactly one row holding the three images in order, even when none were
            ' found.
            SD.Tables("Emza").Rows.Add(New Object() {arm1, arm2, arm3})
            ' SetDataSource runs before seting, so the report already holds the filled dataset
            ' when seting receives it.
            chap.SetDataSource(SD)

            ' chap_samat is True only for the duration of seting(chap) and is reset right after.
            ' Every layout block repeats this bracket around its seting call.
            chap_samat = True
            seting(chap)
            chap_samat = False

            chap.SetParameterValue("showemza1", showemza1)
            chap.SetParameterValue("showemza2", showemza2)
            chap.SetParameterValue("showemza3", showemza3)
            chap.SetParameterValue("mab", mab)

            ' moshakhasat carries name_a, name_sh, name_b and name_da on four lines only when
            ' NoeMali = 3; for other values it is empty text.
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())

            ' The selection formula repeats the SQL filter in Crystal syntax with trimmed codes.
            ' id_salmali and the document number go in unquoted as numbers, and the codes go in as
            ' quoted strings.
            chap.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(id_salmali) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(code_a) & "' and {chap_sanad.code_sh}='" & Trim(code_sh) & "' and {chap_sanad.code_b}='" & Trim(code_b) & "' and {chap_sanad.code_da}='" & Trim(code_da) & "' and {chap_sanad.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap
            ' ShowDialog blocks until the preview is closed, so the log row at the end is written
            ' only after that.
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' Layout 14 gets no DataSetSanad from this method and no showemza parameters. Its rows are
        ' limited only by the selection formula on sanad_kol.
        If rptname_ = 14 Then
            Dim chap As New sanad_motabege_sanadd
            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())

            chap.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(id_salmali) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap

            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' Layout 12 follows the same steps as layout 1 with the a4S_2 report class, with two
        ' differences. A failed chap_sanad Fill is swallowed, so the report runs on whatever rows
        ' were loaded. The samat table is not filled.
        If rptname_ = 12 Then
            Dim chap As New sanad_kol_moein_tafsily_asli_vabaste_a4S_2
            Try
                If con.State = ConnectionState.Closed Then con.Open()
            Catch ex As Exception

            End Try
            Dim SD As New DataSetSanad
            Dim dad As New SqlDataAdapter("select  * from  chap_sanad  where code_s =" & Val(TextBox1.Text) & "  and  salmali =" & id_salmali & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", con)

            Dim DT1 As New DataTable
            Try
                ' Unlike layout 1, errors here are ignored and the print continues.
                dad.Fill(SD.Tables("chap_sanad"))
            Catch ex As Exception

            End Try

            If NoeMali <> 3 Then
                Dim dad5 As New SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id='" & id_shercat & "'  ", con_Sys)
                Dim dt_dehyari5 As New DataTable
                Try
                    dad5.Fill(SD.Tables("dehyari"))
                Catch ex As Exception

                End Try
            Else
                Dim dad5 As New SqlDataAdapter("select  * from  dehyari  where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", con)
                Dim dt_dehyari5 As New DataTable
                Try
                    dad5.Fill(SD.Tables("dehyari"))
                Catch ex As Exception

                End Try
            End If
            Dim showemza1 As Integer = 0
            Dim showemza2 As Integer = 0
            Dim showemza3 As Integer = 0
            Dim arm1 As Byte()
            Dim arm2 As Byte()
            Dim arm3 As Byte()

            Dim Dt As New DataTable
            Dt = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & Replace(TextBox2.Text, "'", "''") & "' and date_ta>='" & Replace(TextBox2.Text, "'", "''") & "' and   amzakonade=N'اول'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                Try
                    arm1 = CType(Dt.Rows(0)(0), Byte())
                    showemza1 = 1
                Catch ex As Exception

                End Try
            End If

            Dt = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & Replace(TextBox2.Text, "'", "''") & "' and date_ta>='" & Replace(TextBox2.Text, "'", "''") & "' and amzakonade=N'دوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                Try
                    arm2 = CType(Dt.Rows(0)(0), Byte())
                    showemza2 = 1
                Catch ex As Exception

                End Try
            End If

            Dt = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & Replace(TextBox2.Text, "'", "''") & "' and date_ta>='" & Replace(TextBox2.Text, "'", "''") & "' and  amzakonade=N'سوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                Try
                    arm3 = CType(Dt.Rows(0)(0), Byte())

                    showemza3 = 1
                Catch ex As Exception

                End Try
            End If
            SD.Tables("Emza").Rows.Add(New Object() {arm1, arm2, arm3})
            chap.SetDataSource(SD)


            chap_samat = True
            seting(chap)
            chap_samat = False

            chap.SetParameterValue("showemza1", showemza1)
            chap.SetParameterValue("showemza2", showemza2)
            chap.SetParameterValue("showemza3", showemza3)
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            chap.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(id_salmali) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(code_a) & "' and {chap_sanad.code_sh}='" & Trim(code_sh) & "' and {chap_sanad.code_b}='" & Trim(code_b) & "' and {chap_sanad.code_da}='" & Trim(code_da) & "' and {chap_sanad.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' Layout 13 mirrors layout 14 with the sanad_motabege_sanadc class: it sets parameters and
        ' a sanad_kol selection formula, and builds no dataset here.
        If rptname_ = 13 Then
            Dim chap As New sanad_motabege_sanadc
            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            chap.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(id_salmali) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap


            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If


        ' Layouts 9, 7, 4, 8 and 10 share one pattern. Each sets the mab, moshakhasat, name_sh and
        ' EmzaSanad parameters plus a trimmed chap_sanad selection formula, and builds no dataset
        ' in this method.
        If rptname_ = 9 Then
            Dim chap As New sanad_kol_moein_tafsily_asli_vabaste_a5
            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            chap.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(id_salmali) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(code_a) & "' and {chap_sanad.code_sh}='" & Trim(code_sh) & "' and {chap_sanad.code_b}='" & Trim(code_b) & "' and {chap_sanad.code_da}='" & Trim(code_da) & "' and {chap_sanad.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap

            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If


        ' Same pattern as layout 9, with the a4_3 report class.
        If rptname_ = 7 Then
            Dim chap As New sanad_kol_moein_tafsily_asli_vabaste_a4_3
            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            chap.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(id_salmali) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(code_a) & "' and {chap_sanad.code_sh}='" & Trim(code_sh) & "' and {chap_sanad.code_b}='" & Trim(code_b) & "' and {chap_sanad.code_da}='" & Trim(code_da) & "' and {chap_sanad.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap

            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' Layout 6 adds a p1 parameter built from up to eight Sharh values in sanadmadarekpayvast
        ' for this document and its codes.
        If rptname_ = 6 Then
            Dim chap As New sanad_kol_moein_tafsily_asli_vabaste_a4Madrak
            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            Dim dt_p1 As New DataTable
            ' Rows are read in r order, so p1 lists the Sharh values in that order.
            dt_p1 = objDbfunctions.FunQry(" select  Sharh  from sanadmadarekpayvast where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by r ", ClsFunction.DataType.DataTable)

            ' Each threshold test rebuilds p1 from scratch with one more value, so the last test
            ' that passes wins. With three rows "A", "B" and "C", p1 becomes "A - B - C". Values
            ' are trimmed and joined with " - ". Rows after the eighth are left out, and no rows
            ' at all gives an empty p1.
            If dt_p1.Rows.Count > 0 Then
                Dim p1 As String = ""
                If dt_p1.Rows.Count >= 1 Then
                    p1 = dt_p1.Rows(0)(0).ToString.Trim
                End If
                If dt_p1.Rows.Count >= 2 Then
                    p1 = dt_p1.Rows(0)(0).ToString.Trim & " - " & dt_p1.Rows(1)(0).ToString.Trim
                End If
                If dt_p1.Rows.Count >= 3 Then
                    p1 = dt_p1.Rows(0)(0).ToString.Trim & " - " & dt_p1.Rows(1)(0).ToString.Trim & " - " & dt_p1.Rows(2)(0).ToString.Trim
                End If
                If dt_p1.Rows.Count >= 4 Then
                    p1 = dt_p1.Rows(0)(0).ToString.Trim & " - " & dt_p1.Rows(1)(0).ToString.Trim & " - " & dt_p1.Rows(2)(0).ToString.Trim & " - " & dt_p1.Rows(3)(0).ToString.Trim
                End If
                If dt_p1.Rows.Count >= 5 Then
                    p1 = dt_p1.Rows(0)(0).ToString.Trim & " - " & dt_p1.Rows(1)(0).ToString.Trim & " - " & dt_p1.Rows(2)(0).ToString.Trim & " - " & dt_p1.Rows(3)(0).ToString.Trim & " - " & dt_p1.Rows(4)(0).ToString.Trim
                End If
                If dt_p1.Rows.Count >= 6 Then
                    p1 = dt_p1.Rows(0)(0).ToString.Trim & " - " & dt_p1.Rows(1)(0).ToString.Trim & " - " & dt_p1.Rows(2)(0).ToString.Trim & " - " & dt_p1.Rows(3)(0).ToString.Trim & " - " & dt_p1.Rows(4)(0).ToString.Trim & " - " & dt_p1.Rows(5)(0).ToString.Trim
                End If
                If dt_p1.Rows.Count >= 7 Then
                    p1 = dt_p1.Rows(0)(0).ToString.Trim & " - " & dt_p1.Rows(1)(0).ToString.Trim & " - " & dt_p1.Rows(2)(0).ToString.Trim & " - " & dt_p1.Rows(3)(0).ToString.Trim & " - " & dt_p1.Rows(4)(0).ToString.Trim & " - " & dt_p1.Rows(5)(0).ToString.Trim & " - " & dt_p1.Rows(6)(0).ToString.Trim
                End If
                If dt_p1.Rows.Count >= 8 Then
                    p1 = dt_p1.Rows(0)(0).ToString.Trim & " - " & dt_p1.Rows(1)(0).ToString.Trim & " - " & dt_p1.Rows(2)(0).ToString.Trim & " - " & dt_p1.Rows(3)(0).ToString.Trim & " - " & dt_p1.Rows(4)(0).ToString.Trim & " - " & dt_p1.Rows(5)(0).ToString.Trim & " - " & dt_p1.Rows(6)(0).ToString.Trim & " - " & dt_p1.Rows(7)(0).ToString.Trim
                End If
                ' p1 is set on both paths, so the report receives the parameter whether or not any
                ' Sharh rows exist.
                chap.SetParameterValue("p1", p1)
            Else
                chap.SetParameterValue("p1", "")
            End If
            chap.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(id_salmali) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(code_a) & "' and {chap_sanad.code_sh}='" & Trim(code_sh) & "' and {chap_sanad.code_b}='" & Trim(code_b) & "' and {chap_sanad.code_da}='" & Trim(code_da) & "' and {chap_sanad.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap

            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' Layout 0 is also chosen when NoeChepSanad is NULL or not a number. It sets EmzaSanad
        ' before mab and builds its selection formula from the codes without Trim.
        If rptname_ = 0 Then
            Dim chap As New sanad_kol_moein_tafsily_asli_vabaste
            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.RecordSelectionFormula = "{chap_sanad.code_a}='" & code_a & "' and {chap_sanad.code_sh}='" & code_sh & "' and {chap_sanad.code_b}='" & code_b & "' and {chap_sanad.code_da}='" & code_da & "' and {chap_sanad.code_dy}='" & code_dy & "' and  {chap_sanad.salmali}=" & id_salmali & " and {chap_sanad.code_s}=" & Val(TextBox1.Text)
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap


            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' Layout 2 filters on chap_sanadRadif columns rather than chap_sanad; otherwise it follows
        ' layout 0.
        If rptname_ = 2 Then
            Dim chap As New sanad_kol_moein_tafsily_asli_vabaste_a4Radif
            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            chap.SetParameterValue("mab", mab)

            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.RecordSelectionFormula = "{chap_sanadRadif.code_a}='" & code_a & "' and {chap_sanadRadif.code_sh}='" & code_sh & "' and {chap_sanadRadif.code_b}='" & code_b & "' and {chap_sanadRadif.code_da}='" & code_da & "' and {chap_sanadRadif.code_dy}='" & code_dy & "' and  {chap_sanadRadif.salmali}=" & id_salmali & " and {chap_sanadRadif.code_s}=" & Val(TextBox1.Text)
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap

            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' Layout 3 filters on the Sanad1Del table's columns with the same keys as layout 0.
        If rptname_ = 3 Then
            Dim chap As New sanad_kol_moein_tafsily_asli_vabaste_a4Jam
            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.RecordSelectionFormula = "{Sanad1Del.code_a}='" & code_a & "' and {Sanad1Del.code_sh}='" & code_sh & "' and {Sanad1Del.code_b}='" & code_b & "' and {Sanad1Del.code_da}='" & code_da & "' and {Sanad1Del.code_dy}='" & code_dy & "' and  {Sanad1Del.salmali}=" & id_salmali & " and {Sanad1Del.code_s}=" & Val(TextBox1.Text)
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' Layout 4 uses the common parameters and a trimmed chap_sanad selection, like layout 9.
        If rptname_ = 4 Then
            Dim chap As New Sanad_kol_moein_tafsily_asli_vabaste_a4_2
            chap_samat = True
            seting(chap)
            chap_samat = False

            chap.SetParameterValue("mab", mab)

            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            chap.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(id_salmali) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(code_a) & "' and {chap_sanad.code_sh}='" & Trim(code_sh) & "' and {chap_sanad.code_b}='" & Trim(code_b) & "' and {chap_sanad.code_da}='" & Trim(code_da) & "' and {chap_sanad.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' Layout 8 follows the same pattern as layout 4 with the a4_4 class.
        If rptname_ = 8 Then
            Dim chap As New Sanad_kol_moein_tafsily_asli_vabaste_a4_4
            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)

            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            chap.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(id_salmali) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(code_a) & "' and {chap_sanad.code_sh}='" & Trim(code_sh) & "' and {chap_sanad.code_b}='" & Trim(code_b) & "' and {chap_sanad.code_da}='" & Trim(code_da) & "' and {chap_sanad.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If


        ' Layout 10 follows the same pattern as layout 4 with the a4_5 class.
        If rptname_ = 10 Then
            Dim chap As New Sanad_kol_moein_tafsily_asli_vabaste_a4_5
            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            chap.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(id_salmali) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(code_a) & "' and {chap_sanad.code_sh}='" & Trim(code_sh) & "' and {chap_sanad.code_b}='" & Trim(code_b) & "' and {chap_sanad.code_da}='" & Trim(code_da) & "' and {chap_sanad.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap

            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' Layout 5 is the sanad_kol counterpart of layouts 13 and 14, using the
        ' sanad_motabege_sanadKoli class.
        If rptname_ = 5 Then
            Dim chap As New sanad_motabege_sanadKoli
            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If
            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            chap.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(id_salmali) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap

            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' Layouts 11 and 15 share one report class. Their chap_sanad table comes from a UNION
        ' query over sanad_kol plus joined Sanad2Del, Sanad1Del, Sanad2Delmarkazhazine and
        ' zirgroh_vabaste rows. Each SELECT labels its rows in the sath column, so one table
        ' carries summary rows and article rows together.
        If rptname_ = 11 Or rptname_ = 15 Then
            Dim chap As New sanad_kol_moein_tafsily_asli_vabaste_a4SV
            Try
                If con.State = ConnectionState.Closed Then con.Open()
            Catch ex As Exception

            End Try
            Dim SD As New DataSetSanad

            ' Only layout 15 with NoeMali = 1 fills codegnotinmali3. Its trailing "and" lets it
            ' sit directly in front of the other conditions, and as empty text it leaves those
            ' WHERE clauses unchanged. It excludes rows where code_g, code_k, code_m and
            ' code_goroh are 3, 1, 1 and 4 together. It is added to every SELECT except the first
            ' 'kol' summary and the final joined part.
            Dim codegnotinmali3 As String = ""
            If rptname_ = 15 And NoeMali = 1 Then
                codegnotinmali3 = "  not(code_g=3 and code_k=1 and code_m=1 and code_goroh=4 ) and "
            End If
            Dim sql As String = ""

            ' The first part gives one 'kol' row per group of code_g, code_k, code_hk, name_k,
            ' sharh and noe_bad_bas, with mab = SUM(mab_bad) - SUM(mab_bas). For example, mab_bad
            ' values of 500 and 200 against a mab_bas of 300 give 400. The finer code columns are
            ' fixed to '0' so every part lines up column for column in the UNION.
            sql &= " SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_hk, name_k, '0' AS code_m, '0' AS code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 'kol' AS sath, '0' AS shomare, " &
                                        "    sharh, '0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r"
            sql &= "  FROM sanad_kol  where code_s =" & Val(TextBox1.Text) & "  and  salmali =" & id_salmali & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            sql &= " GROUP BY salmali, code_s, date_s, code_g, code_k, code_hk, name_k, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas"
            sql &= "  UNION "
            ' This part gives 'moein' summaries per code_m group, limited to rows that have a
            ' code_t or, lacking one, a code_goroh.
            sql &= " SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_hm, name_mh, code_m, '0' AS code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 'moein' AS sath, '0' AS shomare, sharh, " &
                                        " '0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r"
            sql &= " FROM             sanad_kol AS sanad_kol_1 "
            ' AND binds tighter than OR, so the inner test reads code_t > '0' OR (code_t = '0' AND
            ' code_goroh > '0'). The outer parentheses keep that OR from bypassing the document
            ' and code filters that follow.
            sql &= " WHERE    " & codegnotinmali3 & "    (  (code_t > '0') OR" &
                   "     (code_t = '0') AND (code_goroh > '0'))  and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & id_salmali & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
            sql &= " GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_hm, name_mh, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas"
            sql &= "     UNION"
            ' Rows with neither code_t nor code_goroh are listed one by one, without SUM, keeping
            ' shomare, sh_fish, sharh_articl and r. They are labelled 'kol' like the first part
            ' but carry their own code_m.
            sql &= " SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_hm, name_m, code_m, '0' AS code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 'kol' AS sath, shomare, sharh, sh_fish, code_a, " &
                      " code_sh, code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r"
            sql &= " FROM             sanad_kol AS sanad_kol_2"
            sql &= " WHERE         " & codegnotinmali3 & "    (code_t = '0') AND (code_goroh = '0')   and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & id_salmali & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            sql &= "     UNION "
            ' This part gives 't1' summaries per code_t group, for rows that have a code_t2 or,
            ' lacking one, a code_goroh. HAVING drops groups whose code_ht is NULL.
            sql &= " SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_ht, name_ht, code_m, code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't1' AS sath, '0' AS Expr1, sharh, '0' AS sh_fish, " &
                        "        code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r"
            sql &= " FROM             sanad_kol AS sanad_kol_1"
            sql &= " WHERE       " & codegnotinmali3 & "  (    (code_t2 > '0') OR" &
                   "    (code_t2 = '0') AND (code_goroh > '0') )  and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & id_salmali & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
            sql &= " GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_t, code_ht, name_ht, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas"
            sql &= "   HAVING(code_ht Is Not NULL)"
            sql &= "   UNION "
            ' This part gives 't1' article rows for lines that have a code_t but neither a code_t2
            ' nor a code_goroh.
            sql &= " SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_ht, name_ht, code_m, code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't1' AS sath, shomare, sharh, sh_fish, code_a, code_sh, " &
                                        " code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r"
            sql &= " FROM             sanad_kol AS sanad_kol_1"
            sql &= " WHERE         " & codegnotinmali3 & "    (code_t2 = '0') AND (code_t > 0) AND (code_goroh = '0')   and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & id_salmali & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            sql &= "      UNION "
            ' This part gives 't2' summaries per code_t2 group, only for rows that have both a
            ' code_t2 and a code_goroh.
            sql &= " SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_h, name_m, code_m, code_t, code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't2' AS sath, '0' AS Expr1, sharh, '0' AS sh_fish, " &
                                        "          code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r"
            sql &= " FROM             sanad_kol AS sanad_kol_1"
            sql &= " WHERE        " & codegnotinmali3 & "    (code_t2 > '0') AND (code_goroh > '0')  and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & id_salmali & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
            sql &= " GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_t, code_t2, code_h, name_m, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas"
            sql &= "   UNION "
            ' This part gives 't2' article rows for lines that have a code_t2 and no code_goroh.
            sql &= " SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_h, name_m, code_m, code_t, code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't2' AS sath, shomare, sharh, sh_fish, code_a, code_sh, code_b, " &
                         " code_da, code_dy, sharh_articl, noe_bad_bas, r"
            sql &= " FROM             sanad_kol AS sanad_kol_1"
            sql &= " WHERE          " & codegnotinmali3 & "   (code_goroh = '0') AND (code_t2 > 0)   and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & id_salmali & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            sql &= "      UNION "

            ' This part gives 'vabaste' article rows for lines that have a code_goroh. It skips
            ' lines whose r has a matching Sanad2Delmarkazhazine row for the same document and
            ' codes; those lines come instead from the next part, one row per
            ' Sanad2Delmarkazhazine entry.
            sql &= " SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_h_m, name_vabaste, code_m, code_t, code_t2, code_goroh, code_zirgoroh, 'vabaste' AS sath, shomare, sharh, sh_fish, code_a, code_sh, code_b, " &
                         " code_da, code_dy, sharh_articl, noe_bad_bas, r"
            sql &= " FROM             sanad_kol AS a"
            sql &= " WHERE        " & codegnotinmali3 & "     (code_goroh > '0')   and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & id_salmali & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and r  not in (select r from Sanad2Delmarkazhazine where a.r=r and a.salmali=salmali and a.code_s=code_s and a.code_a=code_a and a.code_b=code_b and a.code_sh=code_sh and a.code_da=code_da and a.code_dy=code_dy)"
            sql &= "        union "
            ' The final part gives one 'vabaste' row per Sanad2Delmarkazhazine entry with a
            ' positive mab. Each entry is joined to its Sanad2Del line, the Sanad1Del header and
            ' the zirgroh_vabaste row matched on the groh, m, m1, m2 and m3 codes. The code column
            ' is code_h and code_boje concatenated as nvarchar. noe_bad_bas is 1 when the line's
            ' mab_bad is above 0 and 2 otherwise. UNION without ALL merges identical rows across
            ' all parts.
            sql &= " SELECT        Sanad1Del.salmali, Sanad1Del.code_s, Sanad1Del.date_s, Sanad2Delmarkazhazine.mab, Sanad2Del.code_g, Sanad2Del.code_k, CAST(Sanad2Del.code_h AS nvarchar(50)) "
            sql &= "  + CAST(zirgroh_vabaste.code_boje AS nvarchar(50))  AS Expr2, zirgroh_vabaste.name_m, Sanad2Del.code_m, Sanad2Del.code_t, "
            sql &= "  Sanad2Del.code_t2, Sanad2Delmarkazhazine.code_goroh, Sanad2Delmarkazhazine.code_zirgoroh, 'vabaste' AS sath, Sanad2Del.shomare, Sanad1Del.sharh, Sanad2Del.sh_fish, Sanad1Del.code_a, Sanad1Del.code_sh, "
            sql &= "  Sanad1Del.code_b, Sanad1Del.code_da, Sanad1Del.code_dy, Sanad2Del.sharh_articl, CASE WHEN Sanad2Del.mab_bad > 0 THEN 1 ELSE 2 END AS Expr1, Sanad2Del.r"
            sql &= " FROM            Sanad2Del INNER JOIN"
            sql &= "    Sanad1Del ON Sanad2Del.salmali = Sanad1Del.salmali AND Sanad2Del.code_s = Sanad1Del.code_s AND Sanad2Del.code_a = Sanad1Del.code_a AND Sanad2Del.code_sh = Sanad1Del.code_sh AND "
            sql &= "    Sanad2Del.code_b = Sanad1Del.code_b AND Sanad2Del.code_da = Sanad1Del.code_da AND Sanad2Del.code_dy = Sanad1Del.code_dy INNER JOIN"
            sql &= "   Sanad2Delmarkazhazine ON Sanad2Del.salmali = Sanad2Delmarkazhazine.salmali AND Sanad2Del.code_s = Sanad2Delmarkazhazine.code_s AND Sanad2Del.r = Sanad2Delmarkazhazine.r AND "
            sql &= "   Sanad2Del.code_a = Sanad2Delmarkazhazine.code_a AND Sanad2Del.code_sh = Sanad2Delmarkazhazine.code_sh AND Sanad2Del.code_b = Sanad2Delmarkazhazine.code_b AND "
            sql &= "  Sanad2Del.code_da = Sanad2Delmarkazhazine.code_da AND Sanad2Del.code_dy = Sanad2Delmarkazhazine.code_dy INNER JOIN"
            sql &= "    zirgroh_vabaste ON Sanad2Delmarkazhazine.salmali = zirgroh_vabaste.salmali AND Sanad2Delmarkazhazine.code_a = zirgroh_vabaste.code_a AND "
            sql &= "    Sanad2Delmarkazhazine.code_sh = zirgroh_vabaste.code_sh AND Sanad2Delmarkazhazine.code_b = zirgroh_vabaste.code_b AND Sanad2Delmarkazhazine.code_da = zirgroh_vabaste.code_da AND "
            sql &= "   Sanad2Delmarkazhazine.code_dy = zirgroh_vabaste.code_dy AND Sanad2Delmarkazhazine.code_goroh = zirgroh_vabaste.code_groh AND "
            sql &= "   Sanad2Delmarkazhazine.code_zirgoroh = zirgroh_vabaste.code_m AND Sanad2Delmarkazhazine.code_m1 = zirgroh_vabaste.code_m1 AND Sanad2Delmarkazhazine.code_m2 = zirgroh_vabaste.code_m2 AND "
            sql &= "   Sanad2Delmarkazhazine.code_m3 = zirgroh_vabaste.code_m3 where Sanad2Delmarkazhazine.mab>0 "


            ' The query runs on con into the dataset's chap_sanad table. Any error is swallowed,
            ' and the report then shows whatever rows were loaded, possibly none.
            Dim dad As New SqlDataAdapter(sql, con)
            Dim DT1 As New DataTable
            Try
                dad.Fill(SD.Tables("chap_sanad"))
            Catch ex As Exception

            End Try

            ' From here the dehyari, samat and signature steps repeat those of layout 1.
            If NoeMali <> 3 Then
                Dim dad5 As New SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id='" & id_shercat & "'  ", con_Sys)
                Dim dt_dehyari5 As New DataTable
                Try
                    dad5.Fill(SD.Tables("dehyari"))
                Catch ex As Exception

                End Try
            Else
                Dim dad5 As New SqlDataAdapter("select  * from  dehyari  where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", con)
                Dim dt_dehyari5 As New DataTable
                Try
                    dad5.Fill(SD.Tables("dehyari"))
                Catch ex As Exception

                End Try
            End If

            Dim dad6 As New SqlDataAdapter("select  * from  samat  where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", con)
            Dim dt_dehyari6 As New DataTable
            Try
                dad6.Fill(SD.Tables("samat"))
            Catch ex As Exception

            End Try

            Dim showemza1 As Integer = 0
            Dim showemza2 As Integer = 0
            Dim showemza3 As Integer = 0
            Dim arm1 As Byte()
            Dim arm2 As Byte()
            Dim arm3 As Byte()

            Dim Dt As New DataTable
            Dt = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & Replace(TextBox2.Text, "'", "''") & "' and date_ta>='" & Replace(TextBox2.Text, "'", "''") & "' and   amzakonade=N'اول'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                Try
                    arm1 = CType(Dt.Rows(0)(0), Byte())
                    showemza1 = 1
                Catch ex As Exception

                End Try
            End If

            Dt = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & Replace(TextBox2.Text, "'", "''") & "' and date_ta>='" & Replace(TextBox2.Text, "'", "''") & "' and amzakonade=N'دوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                Try
                    arm2 = CType(Dt.Rows(0)(0), Byte())
                    showemza2 = 1

                Catch ex As Exception

                End Try
            End If

            Dt = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & Replace(TextBox2.Text, "'", "''") & "' and date_ta>='" & Replace(TextBox2.Text, "'", "''") & "' and  amzakonade=N'سوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If Dt.Rows.Count > 0 Then
                Try
                    arm3 = CType(Dt.Rows(0)(0), Byte())

                    showemza3 = 1
                Catch ex As Exception

                End Try
            End If
            ' As in layout 1, Emza receives one row even when no signature was found.
            SD.Tables("Emza").Rows.Add(New Object() {arm1, arm2, arm3})
            chap.SetDataSource(SD)

            chap_samat = True
            seting(chap)
            chap_samat = False
            chap.SetParameterValue("showemza1", showemza1)
            chap.SetParameterValue("showemza2", showemza2)
            chap.SetParameterValue("showemza3", showemza3)
            chap.SetParameterValue("mab", mab)
            If NoeMali = 3 Then
                chap.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            Else
                chap.SetParameterValue("moshakhasat", "")
            End If

            chap.SetParameterValue("name_sh", set_data.name_shercat)
            chap.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
            ' The selection formula keeps only chap_sanad rows for this fiscal id, document number
            ' and codes, whichever part of the UNION produced them.
            chap.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(id_salmali) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(code_a) & "' and {chap_sanad.code_sh}='" & Trim(code_sh) & "' and {chap_sanad.code_b}='" & Trim(code_b) & "' and {chap_sanad.code_da}='" & Trim(code_da) & "' and {chap_sanad.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = chap
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                chap.PrintToPrinter(1, True, 1, 1000)
            End If
        End If

        ' The log row is written after whichever layout ran, and also when rptname_ matched no
        ' block. It stores the user code and name from set_data, the document number and date,
        ' date_roze, and the time text from Form_Main_mali_a1.ToolStripTextBox2. It also stores an
        ' empty sharh_amal, id_salmali and the five codes. Quotes in text values are doubled
        ' before concatenation.
        objDbfunctions.funNonQry("insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali, code_a, code_sh, code_b, code_da, code_dy)values( " & Val(set_data.code) & " , '" & Replace(Trim(set_data.name_karbar), "'", "''") & "' , '" & "سند" & "' , " & Val(TextBox1.Text) & " , '" & Replace(Trim(TextBox2.Text), "'", "''") & "' , '" & "چاپ" & "' , '" & Replace(date_roze, "'", "''") & "' , '" & Replace(Trim(Form_Main_mali_a1.ToolStripTextBox2.Text), "'", "''") & "','', " & id_salmali & ", '" & Replace(code_a, "'", "''") & "', '" & Replace(code_sh, "'", "''") & "', '" & Replace(code_b, "'", "''") & "', '" & Replace(code_da, "'", "''") & "', '" & Replace(code_dy, "'", "''") & "'  ) ")
    End Sub


End Class
