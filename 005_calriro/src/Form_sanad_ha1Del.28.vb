' Builds and shows Crystal Reports payment-order printouts for one line of a voucher, taking the
' voucher number from TextBox1 and the line from the grid's current row. Both print routines
' follow the same path. They load the bank account for the row's account codes, fill a
' DataSetSanad with the Sanad1Del header and Sanad2Del lines for the fiscal year and the five
' location codes, and bind it to the report. Then they set report parameters, narrow the output to
' one line with a selection formula and open it modally in Form_gozaresh. The two helpers share
' the parameter binding, so every query filters by the same code_a to code_dy values held on the
' form. The routines differ in report class, in whether a dehyari table is filled, and in which
' grid row supplies the "babat" text.
Option Compare Text

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the voucher number and fiscal year on top of the location codes; Val keeps only the
    ''' leading number, so "12abc" binds "12" and empty text binds "0".
    ''' </summary>
    Private Sub AddSanadParameters(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        cmd.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        AddDehyariParameters(cmd)
    End Sub

    ''' <summary>
    ''' Nothing becomes an empty string so each of the five parameters always carries a value; a
    ''' missing code then matches rows whose code is ''.
    ''' </summary>
    Private Sub AddDehyariParameters(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
    End Sub

    ''' <summary>
    ''' Runs a select on the shared connection with the five location codes bound, so the SQL text
    ''' may refer only to those parameter names while callers concatenate any other values into it.
    ''' Fill opens and closes the connection itself when it is closed.
    ''' </summary>
    Private Function QueryDehyariTable(ByVal sql As String) As DataTable
        Dim da As New SqlClient.SqlDataAdapter(sql, con)
        AddDehyariParameters(da.SelectCommand)
        Dim table As New DataTable
        da.Fill(table)
        Return table
    End Function

    Private Sub printSanade_DastorPayKhamneshora()

        Dim dt_ch_mab1 As DataTable = QueryDehyariTable("SELECT dae_ch,mab_bas,shomare ,vagh from Sanad2Del where salmali=" & id_salmali.ToString & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " & " and r=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & "")
        ' Looks up the bank account for the current line: grid cells 7, 8, 10, 9 and 15 feed
        ' code_g, code_k, code_t, code_m and code_t2 in that order, with cell 10 before 9. In this
        ' view the columns Expr1 and Expr2 are matched against code_sh and code_b.
        Dim dt_con As DataTable = QueryDehyariTable("select name_b, name as NSameShobe,shomare_hesab from moshakhasat_bank_show where salmali=" & Trim(id_salmali.ToString) & " and  code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a=@code_a  and Expr1=@code_sh and Expr2=@code_b and code_da=@code_da and code_dy=@code_dy  ")

        Dim moshakhasat As String = ""
        Dim rpt As New Sanade_DastorPayVelmelioShora

        Try
            ' The connection is opened here and left open; a failure to open is ignored, and the
            ' later Fill calls open it themselves if it is still closed.
            If con.State = ConnectionState.Closed Then con.Open()
        Catch ex As Exception
        End Try

        Dim ds As New DataSetSanad

        Dim cm As New SqlClient.SqlDataAdapter("select  * from  Sanad1Del  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        AddSanadParameters(cm.SelectCommand)
        Dim dt As New DataTable

        Try
            ' Fills the typed table by name so the rows fit the report's schema; a failed query
            ' leaves the table empty and the report still prints.
            cm.Fill(ds.Tables("Sanad1Del"))
        Catch
        End Try

        Dim cm1 As New SqlClient.SqlDataAdapter("select  * from  Sanad2Del  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        AddSanadParameters(cm1.SelectCommand)
        Dim dt1 As New DataTable

        Try
            cm1.Fill(ds.Tables("Sanad2Del"))
        Catch
        End Try

        rpt.SetDataSource(ds)
        ' chap_samat is true only for the duration of seting(rpt) and is reset right after it
        ' returns.
        chap_samat = True
        seting(rpt)
        chap_samat = False

        ' With NoeMali equal to 3 the header lists the four location names on separate lines;
        ' otherwise the parameter is blank.
        If NoeMali = 3 Then
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        Else

            rpt.SetParameterValue("moshakhasat", "")
        End If
        ' The account number is the trimmed shomare_hesab of the first bank row found for the
        ' current line.
        rpt.SetParameterValue("ShJ", Trim(dt_con.Rows(0).Item("shomare_hesab").ToString))
        rpt.SetParameterValue("name_sh", name_shercat)
        Dim _dt As New DataTable
        ' A samat row flagged BabatDastorpardakht='1' for this location makes "babat" come from
        ' TextBox3; otherwise it comes from column 3 of the grid row just above the current one.
        _dt = QueryDehyariTable("select BabatDastorpardakht from samat where  BabatDastorpardakht='1' and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ")
        Try
            If _dt.Rows.Count > 0 Then
                rpt.SetParameterValue("babat", TextBox3.Text.Trim)
            Else
                ' Example: with the current cell on row 0, Rows(-1) throws and the catch sets
                ' "babat" to an empty string.
                rpt.SetParameterValue("babat", DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(3).Value.ToString)
            End If
        Catch ex As Exception
            rpt.SetParameterValue("babat", "")
        End Try
        rpt.SetParameterValue("name_sh", name_shercat)
        ' The selection formula limits output to the Sanad2Del line whose r equals grid cell 17.
        ' String codes are quoted; the year and voucher number are not. Example: cell 17 holding 3
        ' and voucher 25 give {Sanad2Del.r}=3 ... and {Sanad2Del.code_s}=25.
        rpt.RecordSelectionFormula = " {Sanad2Del.r}=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & " and {Sanad2Del.code_a}='" & code_a & "' and {Sanad2Del.code_sh}='" & code_sh & "' and {Sanad2Del.code_b}='" & code_b & "' and {Sanad2Del.code_da}='" & code_da & "' and {Sanad2Del.code_dy}='" & code_dy & "' and" & "  {Sanad2Del.salmali}=" & id_salmali & " and {Sanad2Del.code_s}=" & Val(TextBox1.Text) & ""
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        ' ShowDialog blocks until the report viewer is closed.
        Form_gozaresh.ShowDialog()



    End Sub

    Private Sub printSanade_Dastortabriz()

        Dim dt_ch_mab1 As DataTable = QueryDehyariTable("SELECT dae_ch,mab_bas,shomare ,vagh from Sanad2Del where salmali=" & id_salmali.ToString & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " & " and r=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & "")
        Dim dt_con As DataTable = QueryDehyariTable("select name_b, name as NSameShobe,shomare_hesab from moshakhasat_bank_show where salmali=" & Trim(id_salmali.ToString) & " and  code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a=@code_a  and Expr1=@code_sh and Expr2=@code_b and code_da=@code_da and code_dy=@code_dy  ")

        Dim moshakhasat As String = ""
        Dim rpt As New Sanade_DastorPayObnonia

        Try
            If con.State = ConnectionState.Closed Then con.Open()
        Catch ex As Exception
        End Try

        Dim ds As New DataSetSanad

        ' This report also needs a dehyari row. When NoeMali is not 3, one row is built from the
        ' shercat record on con_Sys, with each location code set to '0' padded to ten characters
        ' and empty contact fields; only arm comes from shercat.
        If NoeMali <> 3 Then
            Dim cm2 As New SqlClient.SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id=@id  ", con_Sys)
            cm2.SelectCommand.Parameters.AddWithValue("@id", CStr(id_shercat))
            Dim dt2 As New DataTable

            Try
                cm2.Fill(ds.Tables("dehyari"))
            Catch ex As Exception
                ' Unlike the other fills, a failure here is shown to the user and the print is
                ' abandoned.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        Else
            ' With NoeMali equal to 3, the real dehyari row matching the five location codes is
            ' loaded, and errors are ignored.
            Dim cm2 As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
            AddDehyariParameters(cm2.SelectCommand)
            Dim dt2 As New DataTable

            Try
                cm2.Fill(ds.Tables("dehyari"))
            Catch
            End Try
        End If

        Dim cm As New SqlClient.SqlDataAdapter("select  * from  Sanad1Del  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        AddSanadParameters(cm.SelectCommand)
        Dim dt As New DataTable

        Try
            cm.Fill(ds.Tables("Sanad1Del"))
        Catch
        End Try

        Dim cm1 As New SqlClient.SqlDataAdapter("select  * from  Sanad2Del  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        AddSanadParameters(cm1.SelectCommand)
        Dim dt1 As New DataTable

        Try
            cm1.Fill(ds.Tables("Sanad2Del"))
        Catch
        End Try

        rpt.SetDataSource(ds)
        chap_samat = True
        seting(rpt)
        chap_samat = False

        If NoeMali = 3 Then
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        Else

            rpt.SetParameterValue("moshakhasat", "")
        End If
        rpt.SetParameterValue("ShJ", Trim(dt_con.Rows(0).Item("shomare_hesab").ToString))
        rpt.SetParameterValue("name_sh", name_shercat)
        Dim _dt As New DataTable
        _dt = QueryDehyariTable("select BabatDastorpardakht from samat where  BabatDastorpardakht='1' and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ")
        Try
            If _dt.Rows.Count > 0 Then
                rpt.SetParameterValue("babat", TextBox3.Text.Trim)
            Else
                ' Here "babat" comes from column 3 of the current grid row itself, not the row
                ' above as in printSanade_DastorPayKhamneshora.
                rpt.SetParameterValue("babat", DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(3).Value.ToString)
            End If
        Catch ex As Exception
            rpt.SetParameterValue("babat", "")
        End Try
        rpt.SetParameterValue("name_sh", name_shercat)
        ' Same one-line filter as in printSanade_DastorPayKhamneshora, built from grid cell 17,
        ' the location codes, the fiscal year and the voucher number.
        rpt.RecordSelectionFormula = " {Sanad2Del.r}=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & " and {Sanad2Del.code_a}='" & code_a & "' and {Sanad2Del.code_sh}='" & code_sh & "' and {Sanad2Del.code_b}='" & code_b & "' and {Sanad2Del.code_da}='" & code_da & "' and {Sanad2Del.code_dy}='" & code_dy & "' and" & "  {Sanad2Del.salmali}=" & id_salmali & " and {Sanad2Del.code_s}=" & Val(TextBox1.Text) & ""
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()




    End Sub

End Class
