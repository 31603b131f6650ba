' Builds and shows or prints two Crystal Reports for the income record whose number is in
' TextBox1. It also has two actions that pass the linked voucher number in t4 to other forms. Both
' report handlers follow the same path: they fill the typed DataSetSoratRiz with the dehyari,
' DaramadTax1, DaramadTax2 and code_hasab rows for the current fiscal year and the five location
' codes in set_data. They then bind that data to the report, set parameters including the amount
' spelled out in words, and view or print it according to noechap. AddSelectParameters supplies
' the same key values to every query, so the filters stay consistent across tables.
Option Compare Text

Imports Janus.Windows.GridEX
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data
Imports calriro.rep_set
Imports Fensaro
Imports calriro.MOD_CODE

Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    Dim mab As Decimal

    ''' <summary>
    ''' Adds all seven key parameters to a select command, whether or not its SQL names them all;
    ''' the dehyari query uses five and the code_hasab query six. code_s is the numeric prefix of
    ''' TextBox1 as text, so "12a" becomes "12" and an empty box becomes "0". Any location code that
    ''' is Nothing is sent as an empty string.
    ''' </summary>
    Private Sub AddSelectParameters(cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        cmd.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
    End Sub

    ''' <summary>
    ''' Builds the Estelambaha report. If dehyari, DaramadTax1 or DaramadTax2 fails to load, the
    ''' error is shown and the handler stops before the report is bound.
    ''' </summary>
    Private Sub استعلامبهاءToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles استعلامبهاءToolStripMenuItem.Click
        Dim rep As New Estelambaha
        Try
            ' An error from Open is ignored here. Fill opens a closed connection by itself, so a
            ' connection problem shows up as a fill error below.
            If set_data.con.State = ConnectionState.Closed Then
                set_data.con.Open()
            End If
        Catch ex As Exception

        End Try


        Dim ds As New DataSetSoratRiz
        Dim sqlq As String
        sqlq = "select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim adp2 As New SqlDataAdapter(sqlq, set_data.con)
        AddSelectParameters(adp2.SelectCommand)
        Dim tbl2 As New DataTable
        Try
            ' A failed fill is reported and the report is not run.
            adp2.Fill(ds.Tables("dehyari"))
        Catch ex As Exception
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' Loads the header rows of the record, keyed by record number, fiscal year and location.
        sqlq = " select  * from  DaramadTax1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim adp1 As New SqlDataAdapter(sqlq, set_data.con)
        AddSelectParameters(adp1.SelectCommand)
        Dim tbl1 As New DataTable
        Try
            adp1.Fill(ds, "DaramadTax1")
        Catch ex As Exception
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        Try
            ' Commits a pending cell edit, so a checkbox ticked just before the click already
            ' reads True in the loop below.
            DataGridView1.EndEdit()

        Catch ex As Exception

        End Try

        sqlq = " select  * from  DaramadTax2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "


        Dim k As Integer = 0


        ' The grid only decides whether to filter. If any row has column 20 ticked, DaramadTax2 is
        ' limited to rows stored with Entekhab='1' in the database. If none are ticked, all rows
        ' of the record are loaded.
        For k = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(k).Cells(20).Value = True Then

                sqlq = " select  * from  DaramadTax2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For

            End If


        Next k
        ' Built after the loop so that whichever query text the loop chose is used.
        Dim adp As New SqlDataAdapter(sqlq, set_data.con)
        AddSelectParameters(adp.SelectCommand)
        Dim tbl As New DataTable
        Try
            adp.Fill(ds, "DaramadTax2")
        Catch ex As Exception
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        sqlq = " select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim adpb As New SqlDataAdapter(sqlq, set_data.con)
        AddSelectParameters(adpb.SelectCommand)
        Dim tblb As New DataTable
        Try
            ' The stored accounts do not meet the typed table's constraints, so Fill loads them
            ' and then raises ConstraintException; that one is not reported.
            adpb.Fill(ds.Tables("code_hasab"))
        Catch
        End Try

        rep.SetDataSource(ds)
        ' chap_samat is set before seting(rep), and in this handler it stays True afterwards.
        chap_samat = True
        seting(rep)

        ' NoeMali 4 takes name_sh from the company name with فرمانداری removed. NoeMali 1 clears
        ' name_sh and passes the full company name through the name_sh parameter instead. Any
        ' other value leaves name_sh as it already was.
        If NoeMali = 4 Then

            name_sh = set_data.name_shercat.Replace("فرمانداری", "")
        End If
        If NoeMali = 1 Then
            name_sh = ""
            rep.SetParameterValue("name_sh", Trim(set_data.name_shercat))
        Else
            rep.SetParameterValue("name_sh", "")
        End If
        rep.SetParameterValue("namesh", name_sh)
        rep.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        rep.SetParameterValue("namedy", name_dy)
        Dim mab As String = ""
        ' Spells out the amount in TextboxX_fensaro4. For more than three characters, all but the
        ' last three digits are padded with 000 and sent to Adad, and the last three go to Three.
        ' For example, 1250300 gives Adad("1250000") joined by و to Three("300"). When Three
        ' returns blank for those last digits, only the Adad part is kept. Three characters or
        ' fewer pass through Val first, so "045" becomes "45".
        If Len(Trim(TextboxX_fensaro4.Text)) > 3 Then


            If Trim(Three(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3))) = "" Then
                mab = Adad(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000") & " ریال"

            Else
                mab = Adad(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3)) & " ریال"


            End If

        Else

            mab = Three(Trim(Val(TextboxX_fensaro4.Text))) & " ریال"


        End If

        rep.SetParameterValue("mab", mab)
        rep.SetParameterValue("nomayeshshomare", Ch1.Checked)
        rep.SetParameterValue("nomayeshtarikh", Ch2.Checked)


        ' Crystal filter that repeats the SQL keys, with the year and record number unquoted as
        ' numbers and the location codes quoted as strings. It limits DaramadTax1 records inside
        ' the report, separately from the rows filled above.
        rep.RecordSelectionFormula = "{DaramadTax1.salmali}=" & Trim(id_salmali) & " and {DaramadTax1.code_s}=" & Val(Me.TextBox1.Text) & " and {DaramadTax1.code_a}='" & Trim(set_data.code_a) & "' and {DaramadTax1.code_sh}='" & Trim(set_data.code_sh) & "' and {DaramadTax1.code_b}='" & Trim(set_data.code_b) & "' and {DaramadTax1.code_da}='" & Trim(set_data.code_da) & "' and {DaramadTax1.code_dy}='" & Trim(set_data.code_dy) & "'"
        Try


            ' noechap 0 opens the shared viewer form modally. Any other value prints one
            ' uncollated copy of pages 1 to 1000.
            If noechap = 0 Then
                My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                My.Forms.Form_gozaresh.ShowDialog()
            Else
                rep.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        ' The voucher counts as unrecorded only when both the text and the Tag of t4 are zero. A
        ' zero text with a non-zero Tag passes this check and opens the form with code_s 0.
        If Val(t4.Text) = 0 And Val(t4.Tag) = 0 Then
            ShowMessage(1, "سند فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        My.Forms.Form_sanadmadark.code_s = CInt(Val(t4.Text))
        My.Forms.Form_sanadmadark.noe = 3
        My.Forms.Form_sanadmadark.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prints the linked expense voucher through the default Form_sanad_ha1a instance. The voucher
    ''' number is written into its TextBox1, loaded by db_show_k and printed, then the box is
    ''' cleared so the shared form is left empty.
    ''' </summary>
    Private Sub سندهزینهقطعیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles سندهزینهقطعیToolStripMenuItem.Click
        If Val(t4.Text) = 0 And Val(t4.Tag) = 0 Then
            ShowMessage(1, "سند فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Try
            My.Forms.Form_sanad_ha1a.TextBox1.Text = Val(t4.Text)
            My.Forms.Form_sanad_ha1a.db_show_k()
            My.Forms.Form_sanad_ha1a.print_SanadHazine(False)
            My.Forms.Form_sanad_ha1a.TextBox1.Text = ""
        Catch ex As Exception
            ' Any failure reruns the whole sequence once. Only a second failure is shown, after
            ' which the box is cleared and errors from clearing are ignored.
            Try
                My.Forms.Form_sanad_ha1a.TextBox1.Text = Val(t4.Text)
                My.Forms.Form_sanad_ha1a.db_show_k()
                My.Forms.Form_sanad_ha1a.print_SanadHazine(False)
                My.Forms.Form_sanad_ha1a.TextBox1.Text = ""
            Catch eww As Exception
                ShowMessage(1, eww.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Try
                    My.Forms.Form_sanad_ha1a.TextBox1.Text = ""
                Catch eww2 As Exception

                End Try

            End Try

        End Try


    End Sub

    Private Sub TIdBank_TextChanged(sender As Object, e As EventArgs) Handles TIdBank.TextChanged

    End Sub

    ''' <summary>
    ''' Builds the SoratAglamTanlhah report the same way as the Estelambaha handler, but every fill
    ''' error is ignored. The report is therefore still produced from whichever tables loaded. This
    ''' handler tests checkbox column 1, and its report parameters differ.
    ''' </summary>
    Private Sub فرمتنخواهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles فرمتنخواهToolStripMenuItem.Click


        Dim mab As String = ""


        ' Same spelled-out amount as in the other report handler, computed here before any data is
        ' loaded.
        If Len(Trim(TextboxX_fensaro4.Text)) > 3 Then


            If Trim(Three(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3))) = "" Then
                mab = Adad(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000") & " ریال"

            Else
                mab = Adad(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3)) & " ریال"


            End If

        Else

            mab = Three(Trim(Val(TextboxX_fensaro4.Text))) & " ریال"


        End If
        Dim rep As New SoratAglamTanlhah
        Try
            ' As in the other handler, an Open error is left for the following Fill to raise, and
            ' here that error is ignored as well.
            If set_data.con.State = ConnectionState.Closed Then
                set_data.con.Open()
            End If
        Catch ex As Exception

        End Try


        Dim ds As New DataSetSoratRiz
        Dim sqlq As String
        sqlq = "select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim adp2 As New SqlDataAdapter(sqlq, set_data.con)
        AddSelectParameters(adp2.SelectCommand)
        Dim tbl2 As New DataTable
        Try
            adp2.Fill(ds.Tables("dehyari"))
        Catch

        End Try

        sqlq = " select  * from  DaramadTax1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim adp1 As New SqlDataAdapter(sqlq, set_data.con)
        AddSelectParameters(adp1.SelectCommand)
        Dim tbl1 As New DataTable
        Try
            adp1.Fill(ds, "DaramadTax1")
        Catch


        End Try

        Try
            DataGridView1.EndEdit()

        Catch ex As Exception

        End Try

        sqlq = " select  * from  DaramadTax2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "


        Dim k As Integer = 0


        ' Same filter rule as before, except the ticked column checked is 1.
        For k = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(k).Cells(1).Value = True Then

                sqlq = " select  * from  DaramadTax2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For

            End If


        Next k
        Dim adp As New SqlDataAdapter(sqlq, set_data.con)
        AddSelectParameters(adp.SelectCommand)
        Dim tbl As New DataTable
        Try
            adp.Fill(ds, "DaramadTax2")
        Catch

        End Try

        sqlq = " select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim adpb As New SqlDataAdapter(sqlq, set_data.con)
        AddSelectParameters(adpb.SelectCommand)
        Dim tblb As New DataTable
        Try
            adpb.Fill(ds.Tables("code_hasab"))
        Catch
        End Try


        rep.SetDataSource(ds)
        ' Here chap_samat is True only during the seting call and is reset right after it.
        chap_samat = True
        seting(rep)
        chap_samat = False


        rep.SetParameterValue("name_shahrdari", set_data.name_shercat)
        rep.SetParameterValue("MabHorofi", mab)
        ' There is no NoeMali 1 branch here, so namef gets name_sh unchanged unless NoeMali is 4.
        If NoeMali = 4 Then

            name_sh = set_data.name_shercat.Replace("فرمانداری", "")
        End If
        rep.SetParameterValue("namef", name_sh)
        rep.SetParameterValue("nameb", name_b.Replace("بخش", ""))

        ' The place printed on the report is the trimmed text of the bank name box.
        rep.SetParameterValue("Mahal", TNameBank.Text.Trim)
        rep.SetParameterValue("nomayeshtarikh", Ch2.Checked)
        rep.SetParameterValue("nomayeshshomare", Ch1.Checked)


        ' Same record filter as the Estelambaha report, so both reports select DaramadTax1 rows by
        ' identical keys.
        rep.RecordSelectionFormula = "{DaramadTax1.salmali}=" & Trim(id_salmali) & " and {DaramadTax1.code_s}=" & Val(Me.TextBox1.Text) & " and {DaramadTax1.code_a}='" & Trim(set_data.code_a) & "' and {DaramadTax1.code_sh}='" & Trim(set_data.code_sh) & "' and {DaramadTax1.code_b}='" & Trim(set_data.code_b) & "' and {DaramadTax1.code_da}='" & Trim(set_data.code_da) & "' and {DaramadTax1.code_dy}='" & Trim(set_data.code_dy) & "'"
        Try


            ' Output follows the same noechap rule as the other report, and errors are shown only
            ' at this final step.
            If noechap = 0 Then
                My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                My.Forms.Form_gozaresh.ShowDialog()
            Else
                rep.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Class
