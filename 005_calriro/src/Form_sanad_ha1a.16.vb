' Prints a payment voucher report for the voucher currently open in the form. The click handler
' works in four steps. First it makes sure the default pish_farz rows exist for r 11 and r 12, and
' for r 9 when NoeMali is 3, within the current salmali and code_a to code_dy scope. Next it scans
' the grid for the first debit row whose account codes match one of those pish_farz rows; the
' matched row's r picks the caption through KolByR. Then it finds the first ticked credit row,
' fills the SanadGathi parameters, spells both amounts in words with Adad and Three, and shows the
' report modally. Option Compare Text makes the file's string comparisons case-insensitive.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports Fensaro
Imports Miritor
Imports System.Data.SqlClient
Imports Bravara
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports Newtonsoft.Json.JsonConvert
Imports Newtonsoft.Json.Converters

Partial Public Class Form_sanad_ha1a

    ''' <summary>
    ''' Val reads the leading number of r, so a blank or non-numeric r gives 0. Only 11 and 12 have
    ''' their own captions. Any other value, including 9, 10 and 0, gets the third caption. For
    ''' example, "12" returns the second caption and "9" returns the third.
    ''' </summary>
    Friend Shared Function KolByR(ByVal r As String) As String
        Select Case Val(r)
            Case 11
                Return "سند پرداخت وجوه غیر قطعی - علی الحساب"
            Case 12
                Return "سند پرداخت وجوه غیر قطعی - پیش پرداخت"
            Case Else
                Return "سند پرداخت وجوه غیر قطعی - تنخواه گردان"
        End Select
    End Function

    ''' <summary>
    ''' Refuses to print unless CheckBox2 is ticked. It then needs at least one debit row matching a
    ''' pish_farz account and one qualifying credit row; when either is missing it shows an error
    ''' instead of the report.
    ''' </summary>
    Private Sub سندهزینهغیرقطعیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles سندهزینهغیرقطعیToolStripMenuItem.Click
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If


        Dim dt1, dt2, dt_h As DataTable
        Dim i, k1 As Integer
        Dim mab1, mab2 As Decimal
        Dim Noesanad As String
        Dim name_bas, name_bas_shek As String
        Dim Codeha As String
        Dim address As String
        Dim vagh, code_bas, code_bas_shek As String
        Dim shsaf As String
        Dim str, str1 As String

        Dim dtpish_farz As New DataTable
        ' Every pish_farz, code_hasab and moshakashat_chek_k query in this method is restricted to
        ' the same scope: id_salmali plus code_a, code_sh, code_b, code_da and code_dy. Rows
        ' created here are only visible within that scope.
        dtpish_farz = objDbfunctions.FunQry("select r from  pish_farz   where  r='11' and   salmali='" & id_salmali & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)


        ' Inserts the r 11 row only when the scope has none, so repeated clicks do not add
        ' duplicates. Its account codes depend on NoeMali. When NoeMali is 3 the row gets code_h
        ' 114 with code_g 1 and code_k 14. Otherwise it gets 131003 with code_g 1, code_k 31 and
        ' code_m 3.
        If dtpish_farz.Rows.Count < 1 Then
            Dim cp As New SqlCommand, sqle As Exception
            cp.Connection = Fensaro.ClsFunction.setcon
            cp.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cp.Parameters.AddWithValue("@salmali", id_salmali)
            cp.Parameters.AddWithValue("@r", 11)
            If set_narmafzar.NoeMali = 3 Then
                cp.Parameters.AddWithValue("@code_h", "114")
                cp.Parameters.AddWithValue("@name_h", "علی الحساب")
                cp.Parameters.AddWithValue("@code_g", 1)
                cp.Parameters.AddWithValue("@code_k", 14)
                cp.Parameters.AddWithValue("@code_m", 0)
            Else
                cp.Parameters.AddWithValue("@code_h", "131003")
                cp.Parameters.AddWithValue("@name_h", "علی الحساب")
                cp.Parameters.AddWithValue("@code_g", 1)
                cp.Parameters.AddWithValue("@code_k", 31)
                cp.Parameters.AddWithValue("@code_m", 3)
            End If

            ' A code_t of 0 is stored on purpose, because the matching below treats a zero code_m,
            ' code_t or code_t2 as matching any grid value.
            cp.Parameters.AddWithValue("@code_t", 0)
            cp.Parameters.AddWithValue("@code_a", code_a)
            cp.Parameters.AddWithValue("@code_sh", code_sh)
            cp.Parameters.AddWithValue("@code_b", code_b)
            cp.Parameters.AddWithValue("@code_da", code_da)
            cp.Parameters.AddWithValue("@code_dy", code_dy)
            ' A failed insert is swallowed and the method carries on. The matching loop then
            ' simply finds fewer pish_farz rows to compare against.
            Try
                cp.ExecuteNonQuery()
            Catch sqle
            End Try
        End If
        dtpish_farz = objDbfunctions.FunQry("select r from  pish_farz   where  r='12' and   salmali='" & id_salmali & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
        ' Same pattern for r 12. Outside NoeMali 3 the row gets code_g and code_k of 0, so it only
        ' matches grid rows whose columns 8 and 9 evaluate to 0 under Val.
        If dtpish_farz.Rows.Count < 1 Then
            Dim cp As New SqlCommand, sqle As Exception
            cp.Connection = Fensaro.ClsFunction.setcon
            cp.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cp.Parameters.AddWithValue("@salmali", id_salmali)
            cp.Parameters.AddWithValue("@r", 12)
            If set_narmafzar.NoeMali = 3 Then
                cp.Parameters.AddWithValue("@code_h", "115")
                cp.Parameters.AddWithValue("@name_h", "پیش پرداخت")
                cp.Parameters.AddWithValue("@code_g", 1)
                cp.Parameters.AddWithValue("@code_k", 15)
            Else
                cp.Parameters.AddWithValue("@code_h", "")
                cp.Parameters.AddWithValue("@name_h", "پیش پرداخت")
                cp.Parameters.AddWithValue("@code_g", 0)
                cp.Parameters.AddWithValue("@code_k", 0)
            End If
            cp.Parameters.AddWithValue("@code_m", 0)
            cp.Parameters.AddWithValue("@code_t", 0)
            cp.Parameters.AddWithValue("@code_a", code_a)
            cp.Parameters.AddWithValue("@code_sh", code_sh)
            cp.Parameters.AddWithValue("@code_b", code_b)
            cp.Parameters.AddWithValue("@code_da", code_da)
            cp.Parameters.AddWithValue("@code_dy", code_dy)
            Try
                cp.ExecuteNonQuery()
            Catch sqle
            End Try
        End If
        dtpish_farz = objDbfunctions.FunQry("select r from  pish_farz   where  r='9' and   salmali='" & id_salmali & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)

        ' The r 9 row is created only when NoeMali is 3. Other modes query r 10 below, and this
        ' method never inserts r 10, so that row has to exist already.
        If dtpish_farz.Rows.Count < 1 And set_narmafzar.NoeMali = 3 Then
            Dim cp As New SqlCommand, sqle As Exception
            cp.Connection = Fensaro.ClsFunction.setcon
            cp.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cp.Parameters.AddWithValue("@salmali", id_salmali)
            cp.Parameters.AddWithValue("@r", 9)
            cp.Parameters.AddWithValue("@code_h", "111")
            cp.Parameters.AddWithValue("@name_h", "تنخواه گردانها")
            cp.Parameters.AddWithValue("@code_g", 1)
            cp.Parameters.AddWithValue("@code_k", 11)
            cp.Parameters.AddWithValue("@code_m", 0)
            cp.Parameters.AddWithValue("@code_t", 0)
            cp.Parameters.AddWithValue("@code_a", code_a)
            cp.Parameters.AddWithValue("@code_sh", code_sh)
            cp.Parameters.AddWithValue("@code_b", code_b)
            cp.Parameters.AddWithValue("@code_da", code_da)
            cp.Parameters.AddWithValue("@code_dy", code_dy)
            Try
                cp.ExecuteNonQuery()
            Catch sqle
            End Try
        End If

        dt1 = New DataTable
        dt2 = New DataTable
        dt_h = New DataTable
        k1 = 0

        ' k1 becomes 1 as soon as any grid row is ticked in column 19. Both scanning loops below
        ' use it to limit themselves to ticked rows.
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows.Item(i).Cells(19).Value = True Then
                k1 = 1
                Exit For
            End If
        Next

        ' Resets all report values. If no row qualifies, mab1 or mab2 stays 0 and the check after
        ' the loops stops the print.
        Noesanad = "" : name_bas = "" : name_bas_shek = "" : vagh = "" : code_bas = "" : code_bas_shek = "" : mab1 = 0 : mab2 = 0 : shsaf = "" : Codeha = "" : address = ""
        For i = 0 To DataGridView1.Rows.Count - 1
            ' When any row is ticked in column 19, only ticked rows are considered. Otherwise
            ' every row with a positive debit in column 5 is. A blank or null amount counts as
            ' none; CDec throws on a non-numeric cell.
            If Convert.ToString(DataGridView1.Rows(i).Cells(5).Value).Trim <> "" AndAlso CDec(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 And ((k1 = 1 And DataGridView1.Rows.Item(i).Cells(19).Value = True) Or k1 = 0) Then
                ' Loads the three candidate pish_farz rows for the current mode: r 9, 11 and 12
                ' when NoeMali is 3, or r 10, 11 and 12 otherwise. This query runs again for every
                ' qualifying grid row.
                If set_narmafzar.NoeMali = 3 Then
                    dt1 = objDbfunctions.FunQry("select code_g,code_k,code_m,code_t,code_t2,r from  pish_farz where (r='9' or r='11' or r='12')  and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by r  ", DataType.DataTable)
                Else
                    dt1 = objDbfunctions.FunQry("select code_g,code_k,code_m,code_t,code_t2,r from  pish_farz where (r='10' or r='11' or r='12')   and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by r  ", DataType.DataTable)
                End If
                Try
                    ' Rows of dt1 are read by position after "order by r", so index 0 is the r 9
                    ' or r 10 row, index 1 is r 11 and index 2 is r 12, and each is labelled by its
                    ' own r. A zero code_m, code_t or code_t2 in pish_farz matches any value in the
                    ' grid row, while code_g and code_k must always match exactly.
                    If Val(dt1.Rows(0).Item(0).ToString) = Val(DataGridView1.Rows(i).Cells(8).Value.ToString) And Val(dt1.Rows(0).Item(1).ToString) = Val(DataGridView1.Rows(i).Cells(9).Value.ToString) And (Val(dt1.Rows(0).Item(2).ToString) = 0 Or Val(dt1.Rows(0).Item(2).ToString) = Val(DataGridView1.Rows(i).Cells(10).Value.ToString)) And (Val(dt1.Rows(0).Item(3).ToString) = 0 Or Val(dt1.Rows(0).Item(3).ToString) = Val(DataGridView1.Rows(i).Cells(11).Value.ToString)) And (Val(dt1.Rows(0).Item(4).ToString) = 0 Or Val(dt1.Rows(0).Item(4).ToString) = Val(DataGridView1.Rows(i).Cells(16).Value.ToString)) Then
                        ' The caption is taken from the matched row's own r column, not from its
                        ' position. Exit For stops at the first matching grid row, so later debit
                        ' rows are ignored even if they also match.
                        Noesanad = KolByR(dt1.Rows(0).Item(5).ToString)
                        shsaf = DataGridView1.Rows(i).Cells(4).Value.ToString.Trim
                        ' The cell text is implicitly converted to Decimal. This is the amount
                        ' that must be non-zero for the print to proceed.
                        mab1 = DataGridView1.Rows(i).Cells(5).Value.ToString
                        ' Looks up the account name using all five grid codes exactly, with no
                        ' wildcards. If code_hasab has no such row, name_bas stays empty.
                        dt_h = objDbfunctions.FunQry("select name_m from code_hasab where code_g='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "' and  code_k='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' and     code_m='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and  code_t='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "' and   code_t2='" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "' and      salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                        If dt_h.Rows.Count > 0 Then
                            name_bas = dt_h.Rows(0).Item(0).ToString.Trim
                        End If
                        Exit For
                    End If
                Catch ex As Exception
                End Try

                ' Reached only when candidate 0 did not match, because a match exits the loop. If
                ' dt1 has fewer than two rows, Rows(1) throws and the empty Catch treats that as
                ' no match.
                Try
                    If Val(dt1.Rows(1).Item(0).ToString) = Val(DataGridView1.Rows(i).Cells(8).Value.ToString) And Val(dt1.Rows(1).Item(1).ToString) = Val(DataGridView1.Rows(i).Cells(9).Value.ToString) And (Val(dt1.Rows(1).Item(2).ToString) = 0 Or Val(dt1.Rows(1).Item(2).ToString) = Val(DataGridView1.Rows(i).Cells(10).Value.ToString)) And (Val(dt1.Rows(1).Item(3).ToString) = 0 Or Val(dt1.Rows(1).Item(3).ToString) = Val(DataGridView1.Rows(i).Cells(11).Value.ToString)) And (Val(dt1.Rows(1).Item(4).ToString) = 0 Or Val(dt1.Rows(1).Item(4).ToString) = Val(DataGridView1.Rows(i).Cells(16).Value.ToString)) Then
                        Noesanad = KolByR(dt1.Rows(1).Item(5).ToString)
                        shsaf = DataGridView1.Rows(i).Cells(4).Value.ToString.Trim
                        mab1 = DataGridView1.Rows(i).Cells(5).Value.ToString

                        dt_h = objDbfunctions.FunQry("select name_m from code_hasab where code_g='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "' and  code_k='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' and     code_m='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and  code_t='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "' and   code_t2='" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "' and      salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                        If dt_h.Rows.Count > 0 Then
                            name_bas = dt_h.Rows(0).Item(0).ToString.Trim
                        End If

                        Exit For
                    End If
                Catch ex As Exception
                End Try
                ' Third candidate, handled like the second. With only two pish_farz rows in dt1
                ' this check always fails silently.
                Try
                    If Val(dt1.Rows(2).Item(0).ToString) = Val(DataGridView1.Rows(i).Cells(8).Value.ToString) And Val(dt1.Rows(2).Item(1).ToString) = Val(DataGridView1.Rows(i).Cells(9).Value.ToString) And (Val(dt1.Rows(2).Item(2).ToString) = 0 Or Val(dt1.Rows(2).Item(2).ToString) = Val(DataGridView1.Rows(i).Cells(10).Value.ToString)) And (Val(dt1.Rows(2).Item(3).ToString) = 0 Or Val(dt1.Rows(2).Item(3).ToString) = Val(DataGridView1.Rows(i).Cells(11).Value.ToString)) And (Val(dt1.Rows(2).Item(4).ToString) = 0 Or Val(dt1.Rows(2).Item(4).ToString) = Val(DataGridView1.Rows(i).Cells(16).Value.ToString)) Then
                        Noesanad = KolByR(dt1.Rows(2).Item(5).ToString)
                        shsaf = DataGridView1.Rows(i).Cells(4).Value.ToString.Trim
                        mab1 = DataGridView1.Rows(i).Cells(5).Value.ToString

                        dt_h = objDbfunctions.FunQry("select name_m from code_hasab where code_g='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "' and  code_k='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' and     code_m='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and  code_t='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "' and   code_t2='" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "' and      salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                        If dt_h.Rows.Count > 0 Then
                            name_bas = dt_h.Rows(0).Item(0).ToString.Trim
                        End If
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            End If
        Next

        For i = 0 To DataGridView1.Rows.Count - 1
            ' The credit row must have a positive amount in column 6, be ticked in column 13 and
            ' pass the same column-19 filter. Only the first such row is used.
            If Convert.ToString(DataGridView1.Rows(i).Cells(6).Value).Trim <> "" AndAlso CDec(DataGridView1.Rows(i).Cells(6).Value.ToString) > 0 And DataGridView1.Rows(i).Cells(13).Value = True And ((k1 = 1 And DataGridView1.Rows.Item(i).Cells(19).Value = True) Or k1 = 0) Then

                ' sh_shek is not a local of this method. It keeps whatever value it already had
                ' when no credit row qualifies, and it is passed on as ShChek.
                sh_shek = DataGridView1.Rows(i).Cells(7).Value.ToString.Trim
                shsaf = DataGridView1.Rows(i).Cells(4).Value.ToString.Trim
                mab2 = DataGridView1.Rows(i).Cells(6).Value.ToString

                ' The cheque details are found by the row's column 18 value and the voucher number
                ' in TextBox1. When nothing is found, vagh and address stay empty.
                dt2 = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres  from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)

                If dt2.Rows.Count > 0 Then
                    vagh = dt2.Rows(0).Item(0).ToString
                    ' The phone is appended only when it is non-blank. For example, Adres "X" with
                    ' Telephone "Y" gives "X - تلفن : Y", and a blank Telephone gives just "X".
                    If Trim(dt2.Rows(0).Item(1).ToString) = "" Then
                        address = Trim(dt2.Rows(0).Item(2).ToString)
                    Else
                        address = Trim(dt2.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt2.Rows(0).Item(1).ToString)
                    End If

                End If
                ' Resolves the credit row's account name with the same exact five-code lookup used
                ' for the debit side.
                dt_h = objDbfunctions.FunQry("select name_m from code_hasab where code_g='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "' and  code_k='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' and     code_m='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and  code_t='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "' and   code_t2='" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "' and      salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                If dt_h.Rows.Count > 0 Then
                    name_bas_shek = dt_h.Rows(0).Item(0).ToString.Trim
                End If
                Exit For
            End If
        Next

        ' Both a matched debit amount and a matched credit amount are required. A zero in either
        ' means the loops found nothing, so the same error is shown.
        If mab1 = 0 Or mab2 = 0 Then
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        Dim cn As New SanadGathi
        ' chap_samat is True only while seting(cn) runs and is reset right after, so nothing later
        ' in this method sees it set.
        chap_samat = True
        seting(cn)
        chap_samat = False

        If set_narmafzar.NoeMali = 3 Then
            ' Under NoeMali 3 the header shows the four scope names on separate lines. Any other
            ' mode passes an empty string.
            cn.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        Else
            cn.SetParameterValue("moshakhasat", "")
        End If

        cn.SetParameterValue("name_sh", set_data.name_shercat)
        cn.SetParameterValue("NoeSanad", Noesanad)
        cn.SetParameterValue("MabBad", mab1.ToString("N0"))
        cn.SetParameterValue("NameBad", name_bas)

        ' TextBoxX2 serves as scratch text for spelling mab1 in words. The last three digits go to
        ' Three, and the rest, padded with "000", goes to Adad.
        TextBoxX2.Text = mab1
        str = "" : str1 = ""

        ' For 1250300 the text is "1250300", so Adad gets "1250000" and Three gets "300", joined
        ' with " و ". When Three returns blank for the last three digits, the joiner and that part
        ' are dropped.
        If Len(Trim(TextBoxX2.Text)) > 3 Then
            If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                str = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
            Else
                str = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"
            End If
        Else
            ' With three or fewer characters, Three alone spells the value, and Val drops any
            ' leading spaces or non-numeric tail.
            str = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
        End If

        cn.SetParameterValue("MabHBad", str)


        cn.SetParameterValue("NameBas", name_bas_shek)
        cn.SetParameterValue("ShChek", sh_shek)
        cn.SetParameterValue("codes", TextBox1.Text)
        cn.SetParameterValue("dates", TextBox2.Text)

        ' Repeats the same spelling steps for the credit amount mab2, reusing TextBoxX2 and str.
        TextBoxX2.Text = mab2
        str = "" : str1 = ""

        If Len(Trim(TextBoxX2.Text)) > 3 Then
            If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                str = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
            Else
                str = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"
            End If
        Else
            str = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
        End If
        cn.SetParameterValue("MabHBas", str)

        cn.SetParameterValue("MabBas", mab2.ToString("N0"))
        ' BaBat reuses the caption chosen for the debit row, so both captions on the report always
        ' agree.
        cn.SetParameterValue("BaBat", Noesanad)
        cn.SetParameterValue("DarVagh", vagh.Trim)
        cn.SetParameterValue("Address", address)
        cn.SetParameterValue("sharh", shsaf)

        ' The report is shown modally. Only after the dialog closes is the viewer's source cleared
        ' and the report closed and disposed, so the viewer never holds a disposed report.
        Form_gozaresh.CrystalReportViewer1.ReportSource = cn
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        cn.Close()
        cn.Dispose()

    End Sub


End Class
