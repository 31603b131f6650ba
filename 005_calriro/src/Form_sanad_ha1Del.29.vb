' Prints one Sanad2Del line through Crystal Reports. The line is chosen by the salmali and code_*
' values in set_data, the number in TextBox1 and the grid row the user has selected. Each method
' first reads the bank account for that row's ledger codes. It then picks the babat text, sets the
' header parameters and a record selection formula, and shows the report modally in Form_gozaresh.
' printSanade_DastorظWelnolix also fills a DataSetSanad with the dehyari, Sanad1Del and Sanad2Del
' tables and binds it to its report. printSanade_DastorElkhichi sets only parameters and the
' filter on its own report object.
Imports System.Data.SqlClient

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    Private Sub printSanade_DastorظWelnolix()
        Dim dt As DataTable
        dt = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,shomare ,vagh from Sanad2Del where salmali=" & set_data.id_salmali.ToString & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and r=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString()) & " and code_s=" & (Val(Me.TextBox1.Text)) & "", ClsFunction.DataType.DataTable)

        Dim dt2 As DataTable
        ' The current row's cells 7, 8, 10, 9 and 15 give code_g, code_k, code_t, code_m and
        ' code_t2, in that order, so cells 9 and 10 are read out of sequence. Val turns each
        ' cell's text into a number: a cell holding "12" gives 12, and an empty cell gives 0.
        dt2 = objDbfunctions.FunQry("select name_b, name as NSameShobe,shomare_hesab from moshakhasat_bank_show where salmali=" & Trim(set_data.id_salmali.ToString) & " and  code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & set_data.code_a & "'  and Expr1='" & set_data.code_sh & "' and Expr2='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


        Dim f As String = ""


        Dim Sanade_DastorPayWelnolix As New Sanade_DastorPayWelnolix
        Try
            ' Any error while opening the shared connection is swallowed. The adapters below then
            ' work with whatever state con is in.
            If Fensaro.set_data.con.State = ConnectionState.Closed Then
                Fensaro.set_data.con.Open()
            End If
        Catch ex As Exception

        End Try
        Dim DtSet As New DataSetSanad

        ' The dehyari table always gets its header from one of two sources. When NoeMali is 3, the
        ' real dehyari row for the current codes is read from con. Otherwise a single row is built
        ' from the shercat record on con_Sys.
        If Not set_narmafzar.NoeMali = 3 Then
            ' The constant columns give the shercat row the same shape as a dehyari row, so it can
            ' fill DtSet.Tables("dehyari"). Only arm comes from shercat itself.
            Dim da As SqlDataAdapter = New SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id='" & set_data.id_shercat & "'  ", Fensaro.set_data.con_Sys)

            Dim dt8 As New DataTable
            Try
                ' A failed fill is shown and the print stops, so no order prints without the
                ' company row.
                da.Fill(DtSet.Tables("dehyari"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        Else
            Dim da As SqlDataAdapter = New SqlDataAdapter("select  * from  dehyari  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)

            Dim dt8 As New DataTable
            Try
                ' Unlike the shercat branch, a failed fill here is ignored, and the report goes on
                ' with an empty dehyari table.
                da.Fill(DtSet.Tables("dehyari"))
            Catch

            End Try
        End If


        ' code_s and salmali are written as quoted literals here, while the Sanad2Del lookup at
        ' the top compares them unquoted. SQL Server converts '25' for the comparison.
        Dim da1 As SqlDataAdapter = New SqlDataAdapter("select  * from  Sanad1Del  where   code_s='" & (Val(Me.TextBox1.Text)) & "'  and  salmali='" & set_data.id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)

        Dim dt9 As New DataTable
        Try
            da1.Fill(DtSet.Tables("Sanad1Del"))
        Catch
        End Try


        Dim da2 As SqlDataAdapter = New SqlDataAdapter("select  * from  Sanad2Del  where   code_s='" & (Val(Me.TextBox1.Text)) & "'  and  salmali='" & set_data.id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
        Dim dt10 As New DataTable
        Try
            ' Errors from either document fill are swallowed. The report is then bound to whatever
            ' rows arrived.
            da2.Fill(DtSet.Tables("Sanad2Del"))
        Catch
        End Try

        Sanade_DastorPayWelnolix.SetDataSource(DtSet)
        ' chap_samat is true only while rep_set.seting runs on this report and is cleared straight
        ' after, so later code sees it false.
        chap_samat = True
        rep_set.seting(Sanade_DastorPayWelnolix)
        chap_samat = False
        ' Only when NoeMali is 3 does moshakhasat carry name_a, name_sh, name_b and name_da, one
        ' per line. Otherwise the parameter is blank.
        If set_narmafzar.NoeMali = 3 Then
            Sanade_DastorPayWelnolix.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        Else
            Sanade_DastorPayWelnolix.SetParameterValue("moshakhasat", "")
        End If
        ' The bank lookup must return at least one row. Rows(0) is read outside any Try, so an
        ' empty result ends the method here with an exception.
        Sanade_DastorPayWelnolix.SetParameterValue("ShJ", Trim(dt2.Rows(0).Item("shomare_hesab").ToString()))
        Sanade_DastorPayWelnolix.SetParameterValue("name_sh", set_data.name_shercat)

        Dim dt7 As New DataTable
        dt7 = objDbfunctions.FunQry("select BabatDastorpardakht from samat where  BabatDastorpardakht='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        Try
            ' A samat row for the current codes with BabatDastorpardakht='1' means the babat text
            ' is taken from TextBox3.
            If dt7.Rows.Count > 0 Then
                Sanade_DastorPayWelnolix.SetParameterValue("babat", Me.TextBox3.Text.Trim())
            Else
                ' Without that samat row, the text comes from column 3 of the grid row holding the
                ' current cell. If that cell has no value, ToString fails and the Catch below sets
                ' babat to an empty string.
                Sanade_DastorPayWelnolix.SetParameterValue("babat", DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(3).Value.ToString())

            End If
        Catch ex As Exception
            Sanade_DastorPayWelnolix.SetParameterValue("babat", "")
        End Try
        Sanade_DastorPayWelnolix.SetParameterValue("name_sh", set_data.name_shercat)
        ' Of the Sanad2Del rows in the bound data, the filter keeps only the one whose r and
        ' code_s match. For example, cell 17 holding "4" with TextBox1 "25" gives {Sanad2Del.r}=4
        ' … {Sanad2Del.code_s}=25. Text codes are quoted, while the numbers are not.
        Sanade_DastorPayWelnolix.RecordSelectionFormula = " {Sanad2Del.r}=" & Val(Me.DataGridView1.CurrentRow.Cells(17).Value.ToString()) & " and {Sanad2Del.code_a}='" & set_data.code_a & "' and {Sanad2Del.code_sh}='" & set_data.code_sh & "' and {Sanad2Del.code_b}='" & set_data.code_b & "' and {Sanad2Del.code_da}='" & set_data.code_da & "' and {Sanad2Del.code_dy}='" & set_data.code_dy & "' and  {Sanad2Del.salmali}=" & set_data.id_salmali & " and {Sanad2Del.code_s}=" & (Val(Me.TextBox1.Text))

        Form_gozaresh.CrystalReportViewer1.ReportSource = Sanade_DastorPayWelnolix
        ' ShowDialog blocks until the viewer closes, so the method returns only after the report
        ' has been seen.
        Form_gozaresh.ShowDialog()

    End Sub


    Private Sub printSanade_DastorElkhichi()
        Dim dt As DataTable
        dt = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,shomare ,vagh from Sanad2Del where salmali=" & set_data.id_salmali.ToString & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and r=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString()) & " and code_s=" & (Val(Me.TextBox1.Text)) & "", ClsFunction.DataType.DataTable)

        Dim dt2 As DataTable
        dt2 = objDbfunctions.FunQry("select name_b, name as NSameShobe,shomare_hesab from moshakhasat_bank_show where salmali=" & Trim(set_data.id_salmali.ToString) & " and  code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & set_data.code_a & "'  and Expr1='" & set_data.code_sh & "' and Expr2='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


        Dim f As String = ""


        ' This report object receives no SetDataSource call in this method. It gets only the
        ' parameters and selection formula that follow.
        Dim Sanade_DastorPayIxmevik As New Sanade_DastorPayIxmevik


        ' The same flag bracket as in the other print method surrounds the seting call, here
        ' through its modPublic name.
        modPublic.chap_samat = True
        rep_set.seting(Sanade_DastorPayIxmevik)
        modPublic.chap_samat = False
        If set_narmafzar.NoeMali = 3 Then
            Sanade_DastorPayIxmevik.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        Else
            Sanade_DastorPayIxmevik.SetParameterValue("moshakhasat", "")
        End If
        ' As in the other method, an empty bank lookup throws here, before any babat text is
        ' chosen.
        Sanade_DastorPayIxmevik.SetParameterValue("ShJ", Trim(dt2.Rows(0).Item("shomare_hesab").ToString()))

        Sanade_DastorPayIxmevik.SetParameterValue("name_sh", set_data.name_shercat)

        Dim dt7 As New DataTable
        dt7 = objDbfunctions.FunQry("select BabatDastorpardakht from samat where  BabatDastorpardakht='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        Try
            If dt7.Rows.Count > 0 Then
                ' The babat rule matches the other method: TextBox3 is used when the samat flag
                ' row exists, grid column 3 when it does not, and an empty string on any error.
                Sanade_DastorPayIxmevik.SetParameterValue("babat", Me.TextBox3.Text.Trim())
            Else
                Sanade_DastorPayIxmevik.SetParameterValue("babat", DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(3).Value.ToString())
            End If
        Catch ex As Exception
            Sanade_DastorPayIxmevik.SetParameterValue("babat", "")
        End Try
        Sanade_DastorPayIxmevik.SetParameterValue("name_sh", set_data.name_shercat)
        ' The filter is built the same way as before. It keeps one Sanad2Del line, keyed by cell
        ' 17 of the current row and the number in TextBox1.
        Sanade_DastorPayIxmevik.RecordSelectionFormula = " {Sanad2Del.r}=" & Val(Me.DataGridView1.CurrentRow.Cells(17).Value.ToString()) & " and {Sanad2Del.code_a}='" & set_data.code_a & "' and {Sanad2Del.code_sh}='" & set_data.code_sh & "' and {Sanad2Del.code_b}='" & set_data.code_b & "' and {Sanad2Del.code_da}='" & set_data.code_da & "' and {Sanad2Del.code_dy}='" & set_data.code_dy & "' and  {Sanad2Del.salmali}=" & set_data.id_salmali & " and {Sanad2Del.code_s}=" & (Val(Me.TextBox1.Text))

        Form_gozaresh.CrystalReportViewer1.ReportSource = Sanade_DastorPayIxmevik
        Form_gozaresh.ShowDialog()
    End Sub

End Class
