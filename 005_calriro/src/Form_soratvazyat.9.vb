' Handles toolbar and menu clicks that pass the current record to other forms or build Crystal
' Reports from it. The toolbar button and the first menu item both act on the number in t4 and
' stop with an error when it is zero. The other two menu items follow one pattern. Each opens the
' shared connection in Fensaro.set_data if it is closed and fills four tables of a DataSetSoratRiz
' with parameterised queries. Each then binds that data to a report, sets report parameters and a
' record selection formula, and shows the report modally in Form_gozaresh before releasing it.
' Other forms are reached through their My.Forms default instances, so values set on them stay
' there between calls.
Option Compare Text
Option Strict Off
Option Explicit On
Imports DevComponents.DotNetBar
Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' Val yields 0 for empty or non-numeric text, so a blank t4 is refused here just like an
        ' unsaved record.
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "سند فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' code_s and noe are set on the default instance before ShowDialog, so the dialog has
            ' them when it opens; this caller always passes noe = 4.
            My.Forms.Form_sanadmadark.code_s = Val(t4.Text)
            My.Forms.Form_sanadmadark.noe = 4
            My.Forms.Form_sanadmadark.ShowDialog()
        End If

    End Sub

    Private Sub سندهزینهقطعیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles سندهزینهقطعیToolStripMenuItem.Click
        ' Same guard as the toolbar button: a zero, empty or non-numeric t4 stops here.
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "سند فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else


            ' If printing fails, it is tried once more. If the second try also fails,
            ' TextBox1 is cleared, so no code is left in it, and the error is shown.
            Try
                ' Form_sanad_ha1a is driven without being shown: its TextBox1 gets the code,
                ' db_show_k runs, and print_SanadHazine(False) prints. TextBox1 is then emptied so
                ' the next use of that default instance starts blank.
                My.Forms.Form_sanad_ha1a.TextBox1.Text = Val(t4.Text)
                My.Forms.Form_sanad_ha1a.db_show_k()
                My.Forms.Form_sanad_ha1a.print_SanadHazine(False)
                My.Forms.Form_sanad_ha1a.TextBox1.Text = ""
            Catch ex As Exception
                Try
                    My.Forms.Form_sanad_ha1a.TextBox1.Text = Val(t4.Text)
                    My.Forms.Form_sanad_ha1a.db_show_k()
                    My.Forms.Form_sanad_ha1a.print_SanadHazine(False)
                    My.Forms.Form_sanad_ha1a.TextBox1.Text = ""
                Catch ex1 As Exception
                    Try
                        ' Clearing has its own Try so that a failure here cannot stop the message
                        ' below, which reports the second attempt's error rather than the first.
                        My.Forms.Form_sanad_ha1a.TextBox1.Text = ""
                    Catch ex2 As Exception

                    End Try
                    Pmsgbox.ShowMessage(1, ex1.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try

            End Try
        End If
    End Sub
    Private Sub فرمتنخواهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمتنخواهToolStripMenuItem.Click
        Dim MabHorofi As String = ""
        ' For more than three characters the text is split. Everything but the last three
        ' characters, padded with "000", goes to Adad, and the last three go to Three. For 1250347
        ' that is Adad("1250000") and Three("347"), joined with " و ".
        If Len(Trim(TextboxX_fensaro4.Text)) > 3 Then
            ' When Three returns blank for the last three digits, only the Adad part is used, so
            ' no dangling joiner appears before the currency word.
            If Trim(Three(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3))) = "" Then
                MabHorofi = Adad(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000") & " ریال"
            Else
                MabHorofi = Adad(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3)) & " ریال"
            End If

        Else
            ' Three or fewer characters go to Three after Val, so "045" is passed as "45".
            MabHorofi = Three(Trim(Val(TextboxX_fensaro4.Text))) & " ریال"

        End If
        Dim repo As New SoratAglamTanlhah
        Try
            ' The shared connection is opened only when it is closed. A failed open shows the
            ' error and no report is shown.
            If Fensaro.set_data.con.State = ConnectionState.Closed Then

                Fensaro.set_data.con.Open()
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' Each of the four Fill calls below swallows its errors. A failed query leaves that table
        ' empty, and the report still opens with whatever did load.
        Dim ds1 As New DataSetSoratRiz
        Dim da As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(da.SelectCommand)
        Dim dt1 As New DataTable
        Try
            da.Fill(ds1.Tables("dehyari"))
        Catch ex As Exception
        End Try
        Dim db2 As New SqlClient.SqlDataAdapter(" select  * from  soratVazyat1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(db2.SelectCommand)
        ' The code is passed as text: Val turns "12" into 12 and appending "" gives "12"; an empty
        ' TextBox1 gives "0".
        db2.SelectCommand.Parameters.AddWithValue("@code_s", Val(TextBox1.Text) & "")

        Dim dt2 As New DataTable
        Try

            db2.Fill(ds1.Tables("soratVazyat1"))
        Catch ex As Exception
        End Try
        Try
            ' EndEdit commits any pending cell edit first, so a checkbox just ticked in column 1
            ' is seen by the loop below.
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Dim sql_ejra As String = " select  * from  soratVazyat2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim i As Integer = 0
        ' If at least one row has column 1 ticked, the detail query is narrowed to rows with
        ' Entekhab='1'. If none is ticked, every soratVazyat2 row for the statement is loaded.
        For i = 0 To Me.DataGridView1.RowCount - 1
            If Me.DataGridView1.Rows(i).Cells(1).Value = True Then
                sql_ejra = " select  * from  soratVazyat2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next
        Dim db3 As New SqlClient.SqlDataAdapter(sql_ejra, Fensaro.set_data.con)
        AddSoratParameters(db3.SelectCommand)
        db3.SelectCommand.Parameters.AddWithValue("@code_s", Val(TextBox1.Text) & "")

        Dim dt3 As New DataTable
        Try
            db3.Fill(ds1.Tables("soratVazyat2"))
        Catch ex As Exception
        End Try
        ' code_hasab is filtered only by the shared keys, not by code_s, so every row for those
        ' keys is loaded.
        Dim db4 As New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(db4.SelectCommand)

        Dim dt4 As New DataTable
        Try

            db4.Fill(ds1.Tables("code_hasab"))
        Catch ex As Exception
        End Try
        repo.SetDataSource(ds1)
        ' chap_samat is true only while rep_set.seting runs and is reset right after, so later
        ' code sees it false.
        chap_samat = True
        rep_set.seting(repo)
        chap_samat = False
        repo.SetParameterValue("name_shahrdari", set_data.name_shercat)
        repo.SetParameterValue("MabHorofi", MabHorofi)
        repo.SetParameterValue("namef", name_sh)
        ' The word "بخش" is removed from name_b before it becomes the nameb parameter.
        repo.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        repo.SetParameterValue("Mahal", TNameBank.Text.Trim)

        ' The report is limited to soratVazyat1 rows matching TextBox1's code and the keys in
        ' set_data. salmali and code_s are compared as numbers, while the five code_ fields are
        ' compared as quoted text.
        repo.RecordSelectionFormula = "{soratVazyat1.salmali}=" & Trim(set_data.id_salmali) & " and {soratVazyat1.code_s}=" & Val(TextBox1.Text) & " and {soratVazyat1.code_a}='" & Trim(set_data.code_a) & "' and {soratVazyat1.code_sh}='" & Trim(set_data.code_sh) & "' and {soratVazyat1.code_b}='" & Trim(set_data.code_b) & "' and {soratVazyat1.code_da}='" & Trim(set_data.code_da) & "' and {soratVazyat1.code_dy}='" & Trim(set_data.code_dy) & "'"
        My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = repo
        My.Forms.Form_gozaresh.ShowDialog()
        ' Once the modal viewer closes, its ReportSource is cleared before the report is closed
        ' and disposed, so the reused Form_gozaresh instance does not hold a disposed report.
        My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        repo.Close()
        repo.Dispose()
    End Sub

    Private Sub گـواهيانجامكـارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گـواهيانجامكـارToolStripMenuItem.Click
        ' Loads the same four tables the same way as the previous handler, then adds a vagh
        ' parameter looked up separately.
        Dim repo As New Govahikar
        Try
            If Fensaro.set_data.con.State = ConnectionState.Closed Then

                Fensaro.set_data.con.Open()
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Dim ds1 As New DataSetSoratRiz
        Dim da As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(da.SelectCommand)
        Dim dt1 As New DataTable
        Try
            da.Fill(ds1.Tables("dehyari"))
        Catch ex As Exception
        End Try
        Dim db2 As New SqlClient.SqlDataAdapter(" select  * from  soratVazyat1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(db2.SelectCommand)
        db2.SelectCommand.Parameters.AddWithValue("@code_s", Val(TextBox1.Text) & "")

        Dim dt2 As New DataTable
        Try

            db2.Fill(ds1.Tables("soratVazyat1"))
        Catch ex As Exception
        End Try
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Dim sql_ejra As String = " select  * from  soratVazyat2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim i As Integer = 0
        For i = 0 To Me.DataGridView1.RowCount - 1
            If Me.DataGridView1.Rows(i).Cells(1).Value = True Then
                sql_ejra = " select  * from  soratVazyat2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next
        Dim db3 As New SqlClient.SqlDataAdapter(sql_ejra, Fensaro.set_data.con)
        AddSoratParameters(db3.SelectCommand)
        db3.SelectCommand.Parameters.AddWithValue("@code_s", Val(TextBox1.Text) & "")

        Dim dt3 As New DataTable
        Try
            db3.Fill(ds1.Tables("soratVazyat2"))
        Catch ex As Exception
        End Try
        Dim db4 As New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(db4.SelectCommand)

        Dim dt4 As New DataTable
        Try

            db4.Fill(ds1.Tables("code_hasab"))
        Catch ex As Exception
        End Try
        repo.SetDataSource(ds1)
        chap_samat = True
        rep_set.seting(repo)
        chap_samat = False
        Try
            repo.SetParameterValue("namesh", name_sh)
            repo.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            repo.SetParameterValue("namedy", name_dy)
            Dim dt As New DataTable
            ' vagh is read from moshakashat_chek_k using RSanad and the code in column 19 of the
            ' first grid row, not TextBox1. With an empty grid, Rows(0) throws and the catch below
            ' handles it.
            Dim daVagh As New SqlClient.SqlDataAdapter("SELECT vagh  from moshakashat_chek_k where salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  and r=@r and code_s=@code_s", Fensaro.set_data.con)
            AddSoratParameters(daVagh.SelectCommand)
            daVagh.SelectCommand.Parameters.AddWithValue("@r", RSanad)
            daVagh.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView1.Rows(0).Cells(19).Value.ToString))
            daVagh.Fill(dt)
            ' Only the first returned row is used; no matching row gives an empty vagh.
            If dt.Rows.Count > 0 Then
                repo.SetParameterValue("vagh", Trim(dt.Rows(0).Item("vagh").ToString))
            Else
                repo.SetParameterValue("vagh", "")

            End If
        Catch ex As Exception
            ' Any failure in this block, including while setting namesh, nameb or namedy, ends
            ' with vagh set to empty, so the report still receives a value for it.
            repo.SetParameterValue("vagh", "")

        End Try
        ' Same selection formula as the previous report, keyed on TextBox1 and set_data.
        repo.RecordSelectionFormula = "{soratVazyat1.salmali}=" & Trim(set_data.id_salmali) & " and {soratVazyat1.code_s}=" & Val(TextBox1.Text) & " and {soratVazyat1.code_a}='" & Trim(set_data.code_a) & "' and {soratVazyat1.code_sh}='" & Trim(set_data.code_sh) & "' and {soratVazyat1.code_b}='" & Trim(set_data.code_b) & "' and {soratVazyat1.code_da}='" & Trim(set_data.code_da) & "' and {soratVazyat1.code_dy}='" & Trim(set_data.code_dy) & "'"
        My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = repo
        My.Forms.Form_gozaresh.ShowDialog()
        My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        repo.Close()
        repo.Dispose()
    End Sub

End Class
