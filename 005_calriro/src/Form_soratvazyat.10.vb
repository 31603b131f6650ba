' Option Compare Text makes string comparisons in this file ignore case, such as the empty check
' on TextBox1 in the copy handler. Each print handler builds a fresh typed DataSetSoratRiz from
' four queries on the shared connection, filtered by the form-level location codes code_a through
' code_dy, plus id_salmali and the number typed in TextBox1 for the voucher tables. It then binds
' the dataset to a Crystal report, sets parameters and a record selection formula, shows the
' report modally in Form_gozaresh, and releases it. The grid's column 1 check boxes decide whether
' only selected soratVazyat2 rows are loaded. Two toolbar handlers clear TextBox1 before opening a
' dialog, and the copy handler records which voucher and fiscal year to copy.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports Fensaro
Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the Govahikarkari report for the voucher whose number is in TextBox1, adding the
    ''' checked-row count and amount or a fallback total, and a name looked up from the first grid
    ''' row.
    ''' </summary>
    Private Sub گواهیکارگریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles گواهیکارگریToolStripMenuItem.Click

        Dim obj_gov As New Govahikarkari
        Dim SorratRiz As New DataSetSoratRiz

        Try
            ' The shared connection is opened only when closed. An open failure shows its message
            ' and nothing is printed.
            If con.State = ConnectionState.Closed Then con.Open()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' Every Fill below has an empty Catch, so a failed query leaves its table empty and the
        ' report is still shown with whatever did load.
        Dim SDA1 As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        SDA1.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        SDA1.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        SDA1.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        SDA1.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        SDA1.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim dt1 As New DataTable
        Try

            SDA1.Fill(SorratRiz.Tables("dehyari"))
        Catch : End Try
        Dim SDA2 As New SqlDataAdapter(" select  * from  soratVazyat1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        ' Val parses the leading number of the text, so "12abc" gives 12 and an empty box gives 0;
        ' the value is sent as the string "12" or "0".
        SDA2.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        SDA2.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        SDA2.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        SDA2.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        SDA2.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        SDA2.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        SDA2.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim dt2 As New DataTable
        Try

            SDA2.Fill(SorratRiz.Tables("soratVazyat1"))
        Catch : End Try
        Try
            ' Commits any pending cell edit so that a check box the user just clicked is seen by
            ' the loop below; errors from EndEdit are ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' The default query loads every soratVazyat2 row of the voucher; it is replaced by the
        ' Entekhab='1' form as soon as one grid row is checked.
        Dim str As String = " select  * from  soratVazyat2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

        Dim tadad, i As Integer
        Dim mablag As Double
        Dim hastan As Integer = 0


        ' Every checked row is counted and its column 9 value summed, for example two checked rows
        ' holding 2000 and 3500 give tadad 2 and mablag 5500; hastan marks that at least one row
        ' was checked.
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(1).Value = True Then
                str = " select  * from  soratVazyat2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                tadad += 1
                mablag += Val(DataGridView1.Rows(i).Cells(9).Value.ToString)

                hastan = 1
            End If
        Next
        Dim SDA3 As New SqlDataAdapter(str, con)
        SDA3.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        SDA3.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        SDA3.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        SDA3.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        SDA3.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        SDA3.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        SDA3.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim dt3 As New DataTable
        Try

            SDA3.Fill(SorratRiz.Tables("soratVazyat2"))
        Catch : End Try
        '*********************************************
        Dim SDA4 As New SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        ' code_hasab is filtered by year and location only, not by the voucher number, so the
        ' whole account list for that place and year is loaded.
        SDA4.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        SDA4.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        SDA4.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        SDA4.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        SDA4.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        SDA4.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim dt4 As New DataTable
        Try

            SDA4.Fill(SorratRiz.Tables("code_hasab"))
        Catch : End Try

        ' The dataset is bound first, then chap_samat is set before rep_set.seting receives the
        ' report, and the parameters follow.
        obj_gov.SetDataSource(SorratRiz)
        chap_samat = True
        rep_set.seting(obj_gov)

        Try
            obj_gov.SetParameterValue("namesh", name_sh)
            ' Removes the word "بخش" wherever it appears in name_b before it is passed to the
            ' report.
            obj_gov.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            obj_gov.SetParameterValue("namedy", name_dy)
            ' With no checked row the amount comes from TextboxX_fensaro4 with thousands
            ' separators removed, so "1,250,000" becomes 1250000, and tadad is not set in this
            ' branch.
            If hastan = 0 Then
                obj_gov.SetParameterValue("mablag", Val(TextboxX_fensaro4.Text.Replace(",", "")))
            Else
                obj_gov.SetParameterValue("tadad", tadad)
                obj_gov.SetParameterValue("mablag", mablag)
            End If

            ' Looks up name_h for the account whose five codes sit in columns 14 to 18 of the
            ' first grid row, within the same year and location.
            Dim SDA5 As New SqlDataAdapter(" select name_h from serch_hasab where salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", con)
            SDA5.SelectCommand.Parameters.AddWithValue("@salmali", Trim(id_salmali))
            SDA5.SelectCommand.Parameters.AddWithValue("@code_g", Trim(DataGridView1.Rows(0).Cells(14).Value.ToString()))
            SDA5.SelectCommand.Parameters.AddWithValue("@code_k", Trim(DataGridView1.Rows(0).Cells(15).Value.ToString()))
            SDA5.SelectCommand.Parameters.AddWithValue("@code_m", Trim(DataGridView1.Rows(0).Cells(16).Value.ToString()))
            SDA5.SelectCommand.Parameters.AddWithValue("@code_t", Trim(DataGridView1.Rows(0).Cells(17).Value.ToString()))
            SDA5.SelectCommand.Parameters.AddWithValue("@code_t2", Trim(DataGridView1.Rows(0).Cells(18).Value.ToString()))
            SDA5.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
            SDA5.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
            SDA5.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
            SDA5.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
            SDA5.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
            dtab2 = New DataTable
            SDA5.Fill(dtab2)
            If dtab2.Rows.Count > 0 Then
                obj_gov.SetParameterValue("namep", Trim(dtab2.Rows(0).Item("name_h").ToString))
            Else
                obj_gov.SetParameterValue("namep", "")
            End If

        Catch ex As Exception
            obj_gov.SetParameterValue("namep", "")
        End Try
        ' Year and number are written unquoted as numbers and the location codes as quoted
        ' strings, so year 3 and number 12 give "{soratVazyat1.salmali}=3 and
        ' {soratVazyat1.code_s}=12 and {soratVazyat1.code_a}='...'" and so on.
        obj_gov.RecordSelectionFormula = "{soratVazyat1.salmali}=" & Trim(id_salmali) & " and {soratVazyat1.code_s}=" & Val(TextBox1.Text) & " and {soratVazyat1.code_a}='" & Trim(code_a) & "' and {soratVazyat1.code_sh}='" & Trim(code_sh) & "' and {soratVazyat1.code_b}='" & Trim(code_b) & "' and {soratVazyat1.code_da}='" & Trim(code_da) & "' and {soratVazyat1.code_dy}='" & Trim(code_dy) & "'"
        Form_gozaresh.CrystalReportViewer1.ReportSource = obj_gov
        ' ShowDialog blocks until the viewer closes; the viewer's source is cleared before the
        ' report is closed and disposed so it no longer points at a released report.
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        obj_gov.Close()
        obj_gov.Dispose()


    End Sub

    Private Sub TextboxX_fensaro6_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Commits the grid edit, then empties TextBox1 and opens Form_darj_sanad_khaliSoratRiz modally
    ''' when bastab_hasab.test is False.
    ''' </summary>
    Private Sub ToolStripButton3_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        ' Setting a space and then clearing changes the text twice even when the box is already
        ' empty, so TextChanged handlers always run.
        TextBox1.Text = " "
        TextBox1.Clear()
        If bastab_hasab.test = False Then

            Form_darj_sanad_khaliSoratRiz.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripButton3, but opens Form_shomaregozari_asnadSoratRiz when
    ''' bastab_hasab.test is False.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        TextBox1.Text = " "
        TextBox1.Clear()
        If bastab_hasab.test = False Then
            Form_shomaregozari_asnadSoratRiz.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Prints the SorratMasraf report through the same connection, fill and viewer path as the
    ''' Govahikarkari handler, without the count, amount or namep parameters.
    ''' </summary>
    Private Sub صورتجلسهمصرفToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles صورتجلسهمصرفToolStripMenuItem.Click
        Dim rp As New SorratMasraf
        Dim SorratRiz As New DataSetSoratRiz

        Try
            If con.State = ConnectionState.Closed Then con.Open()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        Dim SDA1 As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        SDA1.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        SDA1.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        SDA1.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        SDA1.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        SDA1.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim dt1 As New DataTable
        Try

            SDA1.Fill(SorratRiz.Tables("dehyari"))
        Catch : End Try
        Dim SDA2 As New SqlDataAdapter(" select  * from  soratVazyat1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        SDA2.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        SDA2.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        SDA2.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        SDA2.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        SDA2.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        SDA2.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        SDA2.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim dt2 As New DataTable
        Try

            SDA2.Fill(SorratRiz.Tables("soratVazyat1"))
        Catch : End Try
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Dim str As String = " select  * from  soratVazyat2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

        Dim i As Integer

        ' Only the filter choice matters here, so the loop stops at the first checked row instead
        ' of counting.
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(1).Value = True Then
                str = " select  * from  soratVazyat2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next
        Dim SDA3 As New SqlDataAdapter(str, con)
        SDA3.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        SDA3.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        SDA3.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        SDA3.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        SDA3.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        SDA3.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        SDA3.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim dt3 As New DataTable
        Try

            SDA3.Fill(SorratRiz.Tables("soratVazyat2"))
        Catch : End Try
        '*********************************************
        Dim SDA4 As New SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        SDA4.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        SDA4.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        SDA4.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        SDA4.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        SDA4.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        SDA4.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim dt4 As New DataTable
        Try

            SDA4.Fill(SorratRiz.Tables("code_hasab"))
        Catch : End Try

        rp.SetDataSource(SorratRiz)
        chap_samat = True
        rep_set.seting(rp)

        ' Unlike the Govahikarkari handler these parameter calls are outside a Try, so a failure
        ' here leaves the handler before the report is shown.
        rp.SetParameterValue("namesh", name_sh)
        rp.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        rp.SetParameterValue("namedy", name_dy)

        ' Built the same way as in the Govahikarkari handler, restricting soratVazyat1 to the
        ' current year, number and location codes.
        rp.RecordSelectionFormula = "{soratVazyat1.salmali}=" & Trim(id_salmali) & " and {soratVazyat1.code_s}=" & Val(TextBox1.Text) & " and {soratVazyat1.code_a}='" & Trim(code_a) & "' and {soratVazyat1.code_sh}='" & Trim(code_sh) & "' and {soratVazyat1.code_b}='" & Trim(code_b) & "' and {soratVazyat1.code_da}='" & Trim(code_da) & "' and {soratVazyat1.code_dy}='" & Trim(code_dy) & "'"
        Form_gozaresh.CrystalReportViewer1.ReportSource = rp
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rp.Close()
        rp.Dispose()
    End Sub

    ''' <summary>
    ''' Records the current voucher as the source of a later paste, after the user passes the access
    ''' check for the three given labels.
    ''' </summary>
    Private Sub CopyToolStripButton_Click(sender As Object, e As EventArgs) Handles CopyToolStripButton.Click
        If set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") = False Then Exit Sub
        Try
            ' Clearing the current cell ends any edit in progress and leaves no cell selected;
            ' errors are ignored.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        ' The copy markers are reset before the guard, so a rejected copy leaves copy_code_s at 0
        ' and copy_r at -1.
        copy_code_s = 0
        copy_r = -1
        ' No copy is recorded when the grid has no rows or TextBox1 is blank; Or evaluates both
        ' conditions.
        If DataGridView1.Rows.Count < 1 Or Trim(TextBox1.Text) = "" Then Exit Sub

        ' The number stored is Val of the text, so "  15 " becomes 15, and the fiscal year is kept
        ' with it.
        copy_code_s = Val(TextBox1.Text)

        copy_salmali = id_salmali
    End Sub
End Class
