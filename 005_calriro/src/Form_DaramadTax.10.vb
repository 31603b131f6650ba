' Builds and outputs a printed report from the current tax-income record and its detail rows.
' AddDaramadParameters supplies the same seven key values to every query. The menu handler first
' checks the samat table for a flag row. It then fills a typed dataset from four tables and passes
' names and options as report parameters. Finally it either previews the report in Form_gozaresh
' or sends it straight to the printer. Which report layout is used depends on formatsoratmajles.
Option Compare Text
Imports calriro.fensaro
Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects the report layout: 0 uses SorratMajles3 and 1 uses SorratMajles3_2. Any other value
    ''' skips both, so the click only runs the samat query. It is 0 for a new form instance.
    ''' </summary>
    Private formatsoratmajles As Integer

    ''' <summary>
    ''' Adds the seven named parameters to a command, even those its SQL text does not reference.
    ''' Val turns the record number text into a number first, so "12" gives "12" and an empty or
    ''' non-numeric box gives "0". If(..., "") turns a Nothing code into an empty string, so each
    ''' parameter carries a string value.
    ''' </summary>
    Private Sub AddDaramadParameters(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        cmd.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
    End Sub

    Private Sub صورتمجلسToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles صورتمجلسToolStripMenuItem.Click
        Dim dt_NoeShSanad As New DataTable
        ' Stays True unless the samat query below returns a matching row with NEShSo = '0'. It is
        ' passed to the report as the NEShSo parameter.
        Dim NEShSo As Boolean = True
        dt_NoeShSanad = objDbfunctions.FunQry("select NEShSo  from samat where NEShSo='0' and  code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'", ClsFunction.DataType.DataTable)

        If dt_NoeShSanad.Rows.Count > 0 Then
            NEShSo = False
        End If

        ' The two layout branches are independent If blocks with the same steps. In this branch, a
        ' failure loading dehyari shows a message and ends the handler, and the grid checkbox is
        ' read from column 1.
        If formatsoratmajles = 0 Then
            Dim objRpt As New SorratMajles3
            Try

                ' Any error from opening the connection is swallowed, so a connection problem
                ' shows up later when the adapters fill.
                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If

            Catch ex As Exception
            End Try


            Dim ds_R As New DataSetSoratRiz




            Dim da1 As SqlClient.SqlDataAdapter
            da1 = New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
            AddDaramadParameters(da1.SelectCommand)
            Dim dt1 As New DataTable
            Try
                ' Fills the dehyari table that already exists in the typed dataset. Unlike the
                ' second layout, an error here stops the handler before any report is shown.
                da1.Fill(ds_R.Tables("dehyari"))

            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
                Exit Sub
            End Try


            Dim da2 As SqlClient.SqlDataAdapter
            da2 = New SqlClient.SqlDataAdapter(" select  * from  DaramadTax1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
            AddDaramadParameters(da2.SelectCommand)
            Dim dt2 As New DataTable
            Try
                ' Errors are ignored, so the report still runs with an empty DaramadTax1 table if
                ' this query fails.
                da2.Fill(ds_R, "DaramadTax1")

            Catch
            End Try
            Try
                ' Commits a pending checkbox edit in the grid so the scan below sees the value the
                ' user just set.
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try

            Dim strsqlwhere As String = " select  * from  DaramadTax2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

            ' If the first column checked in any grid row is True, the detail query is limited to
            ' rows with Entekhab = '1'. Otherwise all detail rows for the record are loaded. For
            ' example, in a grid with rows False, True, False, the loop stops at row 1 and only
            ' selected rows print.
            For A As Integer = 0 To DataGridView1.RowCount - 1

                If DataGridView1.Rows(A).Cells(1).Value = True Then
                    strsqlwhere = " select  * from  DaramadTax2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If
            Next

            Dim da3 As SqlClient.SqlDataAdapter
            da3 = New SqlClient.SqlDataAdapter(strsqlwhere, con)
            AddDaramadParameters(da3.SelectCommand)
            Dim dt3 As New DataTable
            Try
                da3.Fill(ds_R, "DaramadTax2")

            Catch
            End Try
            Dim da4 As SqlClient.SqlDataAdapter
            da4 = New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
            AddDaramadParameters(da4.SelectCommand)
            Dim dt4 As New DataTable
            Try
                da4.Fill(ds_R.Tables("code_hasab"))
            Catch
            End Try

            ' The data source is set only after every table is filled, so the report binds to the
            ' complete dataset.
            objRpt.SetDataSource(ds_R)
            chap_samat = True
            ' Applies the shared report settings after chap_samat is set and before the parameters
            ' are assigned.
            set_report.rep_set.seting(objRpt)
            objRpt.SetParameterValue("NEShSo", NEShSo)

            ' For NoeMali = 4, the shown name is the company name with a fixed word removed. For
            ' NoeMali = 1, the full trimmed name goes to "name_sh" and "namesh" is empty. For
            ' other values, name_sh keeps whatever value it already had.
            If set_narmafzar.NoeMali = 4 Then
                name_sh = set_data.name_shercat.Replace("فرمانداری", "")
            End If
            If set_narmafzar.NoeMali = 1 Then
                name_sh = ""
                objRpt.SetParameterValue("name_sh", Trim(set_data.name_shercat))
            Else
                objRpt.SetParameterValue("name_sh", "")
            End If
            objRpt.SetParameterValue("namesh", name_sh)
            objRpt.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            objRpt.SetParameterValue("namedy", name_dy)
            objRpt.SetParameterValue("nomayeshshomare", Ch1.Checked)
            objRpt.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            ' Limits the printed DaramadTax1 records to the same keys as the SQL queries. Numeric
            ' fields are left unquoted and text codes are quoted. For example, a salmali of 3 and
            ' code_s "7" give {DaramadTax1.salmali}=3 and {DaramadTax1.code_s}=7.
            objRpt.RecordSelectionFormula = "{DaramadTax1.salmali}=" & Trim(set_data.id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & " and {DaramadTax1.code_a}='" & Trim(set_data.code_a) & "' and {DaramadTax1.code_sh}='" & Trim(set_data.code_sh) & "' and {DaramadTax1.code_b}='" & Trim(set_data.code_b) & "' and {DaramadTax1.code_da}='" & Trim(set_data.code_da) & "' and {DaramadTax1.code_dy}='" & Trim(set_data.code_dy) & "'"


            Try

                ' When noechap is 0, the report opens in a modal preview. Otherwise it prints one
                ' uncollated copy of pages 1 to 1000 directly. Errors from either path are shown
                ' as a message.
                If noechap = 0 Then

                    Form_gozaresh.CrystalReportViewer1.ReportSource = objRpt
                    Form_gozaresh.ShowDialog()

                Else
                    objRpt.PrintToPrinter(1, False, 1, 1000)
                End If
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try

        End If
        ' Mirrors the first branch using the alternate report class. Here a failure loading
        ' dehyari is ignored instead of ending the handler.
        If formatsoratmajles = 1 Then
            Dim objRpt2 As New SorratMajles3_2
            Try

                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If

            Catch ex As Exception
            End Try


            Dim ds_R As New DataSetSoratRiz




            Dim da1 As SqlClient.SqlDataAdapter
            da1 = New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
            AddDaramadParameters(da1.SelectCommand)
            Dim dt1 As New DataTable
            Try
                da1.Fill(ds_R.Tables("dehyari"))

            Catch
            End Try


            Dim da2 As SqlClient.SqlDataAdapter
            da2 = New SqlClient.SqlDataAdapter(" select  * from  DaramadTax1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
            AddDaramadParameters(da2.SelectCommand)
            Dim dt2 As New DataTable
            Try
                da2.Fill(ds_R, "DaramadTax1")

            Catch
            End Try
            Try
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            Dim strsqlwhere As String
            strsqlwhere = " select  * from  DaramadTax2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

            For A As Integer = 0 To DataGridView1.RowCount - 1

                ' This layout reads the selection checkbox from grid column 20 instead of column
                ' 1. As before, one checked row is enough to limit the detail query to selected
                ' rows.
                If DataGridView1.Rows(A).Cells(20).Value = True Then
                    strsqlwhere = " select  * from  DaramadTax2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If
            Next

            Dim da3 As SqlClient.SqlDataAdapter
            da3 = New SqlClient.SqlDataAdapter(strsqlwhere, con)
            AddDaramadParameters(da3.SelectCommand)
            Dim dt3 As New DataTable
            Try
                da3.Fill(ds_R, "DaramadTax2")

            Catch
            End Try
            Dim da4 As SqlClient.SqlDataAdapter
            da4 = New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
            AddDaramadParameters(da4.SelectCommand)
            Dim dt4 As New DataTable
            Try
                da4.Fill(ds_R.Tables("code_hasab"))
            Catch
            End Try

            objRpt2.SetDataSource(ds_R)
            chap_samat = True
            set_report.rep_set.seting(objRpt2)
            objRpt2.SetParameterValue("NEShSo", NEShSo)


            If set_narmafzar.NoeMali = 4 Then
                name_sh = set_data.name_shercat.Replace("فرمانداری", "")
            End If
            If set_narmafzar.NoeMali = 1 Then
                name_sh = ""
                objRpt2.SetParameterValue("name_sh", Trim(set_data.name_shercat))
            Else
                objRpt2.SetParameterValue("name_sh", "")
            End If
            objRpt2.SetParameterValue("namesh", name_sh)
            objRpt2.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            objRpt2.SetParameterValue("namedy", name_dy)
            objRpt2.SetParameterValue("nomayeshshomare", Ch1.Checked)
            objRpt2.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            objRpt2.RecordSelectionFormula = "{DaramadTax1.salmali}=" & Trim(set_data.id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & " and {DaramadTax1.code_a}='" & Trim(set_data.code_a) & "' and {DaramadTax1.code_sh}='" & Trim(set_data.code_sh) & "' and {DaramadTax1.code_b}='" & Trim(set_data.code_b) & "' and {DaramadTax1.code_da}='" & Trim(set_data.code_da) & "' and {DaramadTax1.code_dy}='" & Trim(set_data.code_dy) & "'"


            Try

                If noechap = 0 Then

                    Form_gozaresh.CrystalReportViewer1.ReportSource = objRpt2
                    Form_gozaresh.ShowDialog()

                Else
                    ' Prints one uncollated copy of pages 1 to 1000 when a direct print is
                    ' requested, matching the first layout.
                    objRpt2.PrintToPrinter(1, False, 1, 1000)
                End If
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

End Class
