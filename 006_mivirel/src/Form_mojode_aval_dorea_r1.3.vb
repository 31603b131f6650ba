' Rebuilds the opening stock of one code_a value (from TextBox6) for the current fiscal year
' codesalmali by carrying forward the previous year's remaining balances. After the user confirms,
' the handler finds the current year's start in sal_mali. It then finds the sal_mali row one year
' earlier with the same code_dy and deletes the current opening rows. Form_kardaks_kalaa1 computes
' each item's remaining quantity and values for the previous year. Nonzero balances go into two
' in-memory tables shaped like mojode_aval_dore and kardaks, which are written with SqlBulkCopy
' inside one transaction on the shared Form_voroda.con connection.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb
Partial Public Class Form_mojode_aval_dorea_r1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Code of the preceding fiscal year, set once the sal_mali lookup succeeds and passed as text
    ''' to Form_kardaks_kalaa1.salmali; it is 0 until then and keeps its last value after the
    ''' handler returns.
    ''' </summary>
    Public salmali_gabli As Integer

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' Work goes ahead only when TextBox1 and TextBox22 hold the same code after trimming;
        ' otherwise an error including namekarbar is shown and nothing is read or written.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' Val reads non-numeric text as 0, so empty or non-numeric TextBox10 also allows the
            ' carry-forward; any nonzero value takes the message branch at the end.
            If Val(TextBox10.Text) = 0 Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید موجود اول دوره از سال قبل بازیابی شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                    ' TextBox1 is cleared before any database work, so it stays empty even when no
                    ' previous year is found or an error occurs.
                    TextBox1.Text = ""
                    Try
                        Dim dt_mojode As New DataTable
                        Dim dt_sal11 As New DataTable
                        ' Only the first four characters of shoro are used as the current year; if
                        ' codesalmali matches nothing, dt_sal11 stays an empty table and the whole
                        ' step is skipped.
                        dt_mojode = DirectCast(objDbfunctions.FunQry("select substring(shoro,1,4) from sal_mali where   code='" & codesalmali & "' ", ClsFunction.DataType.DataTable), DataTable)

                        If dt_mojode.Rows.Count > 0 Then

                            ' The previous year is the sal_mali row whose four-character year
                            ' equals this year minus one and whose code_dy matches
                            ' Classfrm.code_dy; Val makes the subtraction numeric before
                            ' concatenation, and if several rows match only the first is used.
                            dt_sal11 = DirectCast(objDbfunctions.FunQry("select code  from sal_mali where   substring(shoro,1,4)='" & Val(dt_mojode.Rows(0)(0).ToString) - 1 & "' and code_dy='" & Classfrm.code_dy & "'  ", ClsFunction.DataType.DataTable), DataTable)
                        End If
                        If dt_sal11.Rows.Count > 0 Then
                            salmali_gabli = Val(dt_sal11.Rows(0)(0).ToString)
                            Dim cmd = New SqlCommand
                            cmd.Connection = Form_voroda.con

                            ' Existing rows are deleted only once the previous year has been found.
                            cmd.CommandText = " delete from mojode_aval_dore where  code_a=@code_a and  salmali=@salmali"
                            ' code_a is normalised through Val, so both " 12" and "12abc" become
                            ' "12".
                            cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox6.Text)))
                            cmd.Parameters.AddWithValue("@salmali", codesalmali)
                            cmd.CommandType = CommandType.Text
                            ' This delete commits on its own; the transaction opened further down
                            ' covers only the two bulk copies.
                            cmd.ExecuteNonQuery()
                            Dim dt_mojodea3 As New DataTable
                            Dim dt_mojodeaz As New DataTable

                            ' Used as a template carrying the column layout of mojode_aval_dore;
                            ' new rows are appended to it positionally and bulk copied back.
                            dt_mojodeaz = DirectCast(objDbfunctions.FunQry("select * from mojode_aval_dore where salmali='-100' ", ClsFunction.DataType.DataTable), DataTable)

                            Dim dt_kala1 As New DataTable
                            Dim dt_mojodea_2 As New DataTable
                            ' SqlBulkCopy without column mappings matches columns by position, so
                            ' this declaration order must follow the kardaks table; inserting or
                            ' reordering a column shifts every value after it.
                            dt_mojodea_2.Columns.Add("salmali", GetType(Decimal))
                            dt_mojodea_2.Columns.Add("code_f", GetType(Decimal))
                            dt_mojodea_2.Columns.Add("r", GetType(Decimal))
                            dt_mojodea_2.Columns.Add("noe", GetType(Decimal))
                            dt_mojodea_2.Columns.Add("date")
                            dt_mojodea_2.Columns.Add("Time")
                            dt_mojodea_2.Columns.Add("code_a", GetType(Decimal))
                            dt_mojodea_2.Columns.Add("code_k_g", GetType(Decimal))
                            dt_mojodea_2.Columns.Add("code_k_k", GetType(Decimal))
                            dt_mojodea_2.Columns.Add("t_v", GetType(Double))
                            dt_mojodea_2.Columns.Add("g_v", GetType(Double))
                            dt_mojodea_2.Columns.Add("g_v_k", GetType(Double))
                            dt_mojodea_2.Columns.Add("t_s", GetType(Double))
                            dt_mojodea_2.Columns.Add("g_s_v", GetType(Double))
                            dt_mojodea_2.Columns.Add("g_s_k", GetType(Double))
                            dt_mojodea_2.Columns.Add("t_m", GetType(Double))
                            dt_mojodea_2.Columns.Add("g_m_v", GetType(Double))
                            dt_mojodea_2.Columns.Add("g_m_k", GetType(Double))
                            dt_mojodea_2.Columns.Add("code_m")
                            dt_mojodea_2.Columns.Add("name_m")

                            dt_mojodea3 = DirectCast(objDbfunctions.FunQry(" SELECT *  from mojode_aval_dore   where   code_a='" & Val(TextBox6.Text) & "' and  salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable), DataTable)
                            ' The copy proceeds only when the re-read after the delete finds no
                            ' opening rows left for this code_a and year.
                            If dt_mojodea3.Rows.Count < 1 Then

                                ' Lists each distinct combination of code_a, code_k_g, code_k_k,
                                ' expr1, name_k and name_a in kardaks_kala for the previous year,
                                ' leaving out Expr2 values 15 and 16 and empty name_a; vahad_k is
                                ' a constant empty column so it can be read by name later.
                                dt_kala1 = DirectCast(objDbfunctions.FunQry(" SELECT code_a,code_k_g,code_k_k,expr1,name_k,name_a,'' as vahad_k FROM kardaks_kala where  code_a='" & Val(TextBox6.Text) & "' and   salmali='" & Val(dt_sal11.Rows(0)(0).ToString) & "' and Expr2 <>16  and Expr2 <>15 and name_a<>'' group by  code_a,code_k_g,code_k_k,expr1,name_k,name_a  order by  code_a,code_k_g,code_k_k", ClsFunction.DataType.DataTable), DataTable)
                                Dim z As Integer, code_kol_g As Integer, code_kol_m As Integer
                                Dim n As Integer
                                Dim n1 As Integer
                                n = 0
                                Form_kardaks_kalaa1.new1()
                                Dim t1 As Integer
                                ' t1 is the current year as a number and becomes the date text
                                ' t1/01/01 on every new row.
                                t1 = Val(dt_mojode.Rows(0)(0).ToString)
                                If dt_kala1.Rows.Count > 0 Then
                                    ' n holds the code_a of the group being numbered, z counts
                                    ' groups and n1 numbers rows within a group.
                                    n = Val(dt_kala1.Rows(0)(0).ToString)
                                    n1 = 1
                                    z = 1

                                    ' The helper form is reset and prepared before the loop;
                                    ' inside it NoeKalaAsli, TextBox6, c_g_k, c_m_k and salmali
                                    ' must all be set before kardaks(), because its results t_m,
                                    ' m_v_m and m_k_m are read straight afterwards.
                                    Form_kardaks_kalaa1.new1()
                                    Form_kardaks_kalaa1.NoeKalaAsli = 0
                                    Form_kardaks_kalaa1.BazsaziKala()
                                    For i = 0 To dt_kala1.Rows.Count - 1
                                        Form_kardaks_kalaa1.NoeKalaAsli = 0
                                        Form_kardaks_kalaa1.TextBox6.Text = Val(dt_kala1.Rows(i)(0).ToString)
                                        Form_kardaks_kalaa1.c_g_k = Val(dt_kala1.Rows(i)(1).ToString)
                                        Form_kardaks_kalaa1.c_m_k = Val(dt_kala1.Rows(i)(2).ToString)

                                        Form_kardaks_kalaa1.salmali = CStr(salmali_gabli)
                                        Form_kardaks_kalaa1.kardaks()
                                        ' Rows with a zero remaining quantity are skipped. t_m is
                                        ' compared after rounding to 2 decimals, so 0.004 counts
                                        ' as zero.
                                        If Round(Form_kardaks_kalaa1.t_m, 2) <> 0 Then
                                            Dim cmd1 = New SqlCommand
                                            cmd1.Connection = Form_voroda.con
                                            code_kol_g = Val(dt_kala1.Rows(i)(0).ToString)
                                            code_kol_m = Val(dt_kala1.Rows(i)(1).ToString)
                                            Dim code_kol_k As Integer = Val(dt_kala1.Rows(i)(2).ToString)
                                            If dt_sal11.Rows.Count > 0 Then
                                                ' z rises and n1 restarts at 1 when code_a differs
                                                ' from the last counted value; the check is made
                                                ' only for rows that are kept.
                                                If n <> Val(dt_kala1.Rows(i)(0).ToString) Then
                                                    n = Val(dt_kala1.Rows(i)(0).ToString)
                                                    n1 = 1
                                                    z = z + 1
                                                End If
                                                ' Values are given by position and must follow the
                                                ' column order of mojode_aval_dore, which the bulk
                                                ' copy also relies on.
                                                dt_mojodeaz.Rows.Add(codesalmali, z, t1.ToString & "/01/01", Trim(dt_kala1.Rows(i)(0).ToString), n1, Trim(dt_kala1.Rows(i)("expr1").ToString), Trim(dt_kala1.Rows(i)(4).ToString), Trim(dt_kala1.Rows(i)("vahad_k").ToString), Form_kardaks_kalaa1.t_m, Form_kardaks_kalaa1.m_v_m, Form_kardaks_kalaa1.m_k_m, Trim(dt_kala1.Rows(i)("name_a").ToString), 1, "0", Trim(dt_kala1.Rows(i)("code_k_g").ToString), Trim(dt_kala1.Rows(i)("code_k_k").ToString))
                                                ' The kardaks row records the balance as an entry
                                                ' with nothing issued: the t_v and t_m groups both
                                                ' get t_m, m_v_m and m_k_m, the t_s group and code_f
                                                ' are 0. Time has no zero padding, so 9:05:03 is
                                                ' written as 9:5:3.
                                                dt_mojodea_2.Rows.Add(codesalmali, 0, n1, 1, t1.ToString & "/01/01", DateTime.Now.Hour.ToString & ":" & DateTime.Now.Minute.ToString & ":" & DateTime.Now.Second.ToString, (Trim(dt_kala1.Rows(i)(0).ToString)), (Trim(dt_kala1.Rows(i)("code_k_g").ToString)), (Trim(dt_kala1.Rows(i)("code_k_k").ToString)), Form_kardaks_kalaa1.t_m, Form_kardaks_kalaa1.m_v_m, Form_kardaks_kalaa1.m_k_m, 0, 0, 0, Form_kardaks_kalaa1.t_m, Form_kardaks_kalaa1.m_v_m, Form_kardaks_kalaa1.m_k_m, "", "")

                                            End If
                                        End If
                                        ' n1 also advances for skipped rows, so numbering can have
                                        ' gaps: if the second of three rows has zero t_m, the kept
                                        ' rows get 1 and 3.
                                        n1 = n1 + 1
                                    Next

                                    ' The two copies run in one transaction, so either both
                                    ' tables receive the rows or neither does.
                                    Dim tran As SqlTransaction = Form_voroda.con.BeginTransaction()
                                    Try
                                        ' Each copy is skipped when its table is empty; both use
                                        ' the transaction, batches of 1000 rows and a 600-second
                                        ' timeout.
                                        If dt_mojodeaz.Rows.Count > 0 Then
                                            Using copy As New SqlClient.SqlBulkCopy(Form_voroda.con, SqlClient.SqlBulkCopyOptions.Default, tran)
                                                copy.BulkCopyTimeout = 600
                                                copy.DestinationTableName = "mojode_aval_dore"
                                                copy.BatchSize = 1000
                                                copy.WriteToServer(dt_mojodeaz)
                                            End Using
                                        End If

                                        If dt_mojodea_2.Rows.Count > 0 Then
                                            Using copy As New SqlClient.SqlBulkCopy(Form_voroda.con, SqlClient.SqlBulkCopyOptions.Default, tran)
                                                copy.BulkCopyTimeout = 600
                                                copy.DestinationTableName = "kardaks"
                                                copy.BatchSize = 1000
                                                copy.WriteToServer(dt_mojodea_2)
                                            End Using
                                        End If
                                        tran.Commit()
                                    Catch
                                        ' Rollback undoes both copies, then the exception is
                                        ' rethrown to the outer handler, which shows its message.
                                        tran.Rollback()
                                        Throw
                                    End Try

                                    ' The helper form is reset again after the commit; this call
                                    ' is not reached when an exception is thrown.
                                    Form_kardaks_kalaa1.new1()
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End Try

                    ' ne() and the ToolStripButton7 handler run on the Yes path whether the
                    ' carry-forward succeeded, found nothing or failed.
                    ne()

                    ToolStripButton7_Click(Nothing, Nothing)
                End If
            Else
                ' Reached when TextBox10 is nonzero; a message including TextBox1 is shown and no
                ' data changes.
                Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
End Class
