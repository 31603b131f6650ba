' Prints single payment-order lines from the voucher tables Sanad1Del and Sanad2Del, and opens a
' related dialog for the voucher number typed in TextBox1. The two print routines follow the same
' path. They read the voucher's header and line rows into a DataSetSanad, using the fiscal year
' and organisation codes shared through set_data. They look up the bank account for the current
' grid row, fill the report parameters, limit the printed lines to that row with a selection
' formula, and show the result modally in Form_gozaresh. Each routine needs DataGridView1 to have
' a current row, and relies on the module-level connection con and the chap_samat flag.
Imports System.Data.SqlClient
Imports Fensaro
Imports Fensaro.set_data
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val turns empty or non-numeric text into 0, so the error appears only when both totals are
    ''' blank or zero. Both conditions are always evaluated because VB And does not short-circuit.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click

        If Val(TextBox5.Text) = 0 And Val(TextBox4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "سند فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' Both fields are set on the default form instance before ShowDialog, so they hold the
            ' new values when the modal form opens. CInt rounds the Val result, so "12.7" becomes
            ' 13.
            Form_sanadmadark.code_s = CInt(Val(TextBox1.Text))
            Form_sanadmadark.noe = 1
            Form_sanadmadark.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Builds the Sanade_DastorPayKhamne report for the grid's current row and shows it. This
    ''' routine and printSanade_DastorPayRenriro must be called while a row is current.
    ''' </summary>
    Private Sub printSanade_DastorPayKhamne()

        ' Grid cell 17 supplies the value matched against column r, and TextBox1 supplies the
        ' voucher number code_s. Val converts both, so "12abc" becomes 12.
        Dim DT_Sanles As DataTable = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,shomare ,vagh from Sanad2Del where salmali=" & id_salmali.ToString() & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b &
                      "' and code_da='" & code_da &
                      "' and code_dy='" & code_dy &
                      "'  and r=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString()) &
                      " and code_s=" & Val(TextBox1.Text) &
                      "", ClsFunction.DataType.DataTable)
        ' Grid cells 7, 8, 10, 9 and 15 feed code_g, code_k, code_t, code_m and code_t2 in that
        ' order, so cell 10 maps to code_t and cell 9 to code_m. The view's Expr1 and Expr2
        ' columns are compared with code_sh and code_b. The account-number parameter later reads
        ' this table's first row, so at least one match is required.
        Dim dt As DataTable = objDbfunctions.FunQry("select name_b, name as NSameShobe,shomare_hesab from moshakhasat_bank_show where salmali=" & Trim(id_salmali.ToString()) & " and  code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) _
                                                    & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & Fensaro.set_data.code_a & "'  and Expr1='" & Fensaro.set_data.code_sh & "' and Expr2='" & Fensaro.set_data.code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim name_bank As String = ""
        Dim rpt_rep_sanad As New Sanade_DastorPayKhamne
        ' The shared connection is opened here only when it is closed, so both adapters below run
        ' on the same open connection.
        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
        Catch ex As Exception
        End Try
        ' The typed dataset must contain tables named Sanad1Del and Sanad2Del, because Fill
        ' targets them by name. The report later binds to that whole dataset.
        Dim sajsal As New DataSetSanad
        Dim DTsaned1 As New SqlDataAdapter("select  * from  Sanad1Del  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" &
                      " and code_da=@code_da" &
                      " and code_dy=@code_dy" &
                      " ", con)
        ' The voucher number and fiscal year are passed as strings built from Val. For example,
        ' "0012" in TextBox1 is sent as "12".
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        DTsaned1.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim saned1 As New DataTable
        Try
            ' If Fill throws, the exception is caught and the Sanad1Del table keeps whatever it
            ' held before, which for a new dataset is no rows.
            DTsaned1.Fill(sajsal.Tables("Sanad1Del"))
        Catch

        End Try


        ' Every line of the voucher is loaded with the same seven parameters as the header.
        ' Narrowing to the single selected line happens later in RecordSelectionFormula, not in
        ' this query.
        Dim DTsaned2 As New SqlDataAdapter("select  * from  Sanad2Del  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" &
                      " and code_da=@code_da" &
                      " and code_dy=@code_dy" &
                      " ", con)
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        DTsaned2.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim saned2 As New DataTable
        Try
            DTsaned2.Fill(sajsal.Tables("Sanad2Del"))
        Catch

        End Try

        ' The data source is attached before any parameter values or selection formula are set on
        ' the report.
        rpt_rep_sanad.SetDataSource(sajsal)
        ' chap_samat is True only while rep_set.seting runs and is reset right after, so code that
        ' reads it sees True during that call alone.
        chap_samat = True
        rep_set.seting(rpt_rep_sanad)
        chap_samat = False
        ' When NoeMali is 3, the header text is name_a, name_sh, name_b and name_da on four lines.
        ' Any other value gives an empty string, so the parameter always receives a value.
        If set_narmafzar.NoeMali = 3 Then
            rpt_rep_sanad.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        Else
            rpt_rep_sanad.SetParameterValue("moshakhasat", "")
        End If
        ' ShJ takes the trimmed shomare_hesab from the first bank row found above.
        rpt_rep_sanad.SetParameterValue("ShJ", Trim(dt.Rows(0).Item("shomare_hesab").ToString()))
        rpt_rep_sanad.SetParameterValue("name_sh", Fensaro.set_data.name_shercat)
        Dim dt_samat As New DataTable
        ' A samat row with BabatDastorpardakht equal to '1' for the current codes decides where
        ' the "babat" text comes from.
        dt_samat = objDbfunctions.FunQry("select BabatDastorpardakht from samat where  BabatDastorpardakht='1' and  code_a='" & Fensaro.set_data.code_a & "'  and code_sh='" & Fensaro.set_data.code_sh & "' and code_b='" & Fensaro.set_data.code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        Try
            ' When the samat row exists, babat is TextBox3's trimmed text. Otherwise it is column
            ' 3 of the grid row just above the current cell; for example, current row 5 reads row
            ' 4. When the current cell is on row 0, the index is -1, the read throws, and the
            ' Catch supplies an empty string.
            If dt_samat.Rows.Count > 0 Then
                rpt_rep_sanad.SetParameterValue("babat", TextBox3.Text.Trim)
            Else
                rpt_rep_sanad.SetParameterValue("babat", DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(3).Value.ToString())
            End If
        Catch ex As Exception
            rpt_rep_sanad.SetParameterValue("babat", "")
        End Try

        rpt_rep_sanad.SetParameterValue("name_sh", Fensaro.set_data.name_shercat)
        ' Crystal formula syntax is used here, with fields in braces and string codes in single
        ' quotes, so only the chosen line prints. For example, r=3 and voucher 12 give
        ' "{Sanad2Del.r}=3 … {Sanad2Del.code_s}=12".
        rpt_rep_sanad.RecordSelectionFormula = " {Sanad2Del.r}=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString()) & " and {Sanad2Del.code_a}='" & Fensaro.set_data.code_a & "' and {Sanad2Del.code_sh}='" & Fensaro.set_data.code_sh & "' and {Sanad2Del.code_b}='" & Fensaro.set_data.code_b & "' and {Sanad2Del.code_da}='" & code_da &
                      "' and {Sanad2Del.code_dy}='" & code_dy &
                      "' and  {Sanad2Del.salmali}=" & Fensaro.set_data.id_salmali & " and {Sanad2Del.code_s}=" & Val(TextBox1.Text) & ""

        ' The report source is assigned before ShowDialog. Because the viewer is modal, the method
        ' returns only after the viewer is closed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt_rep_sanad
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same steps as printSanade_DastorPayKhamne, but with the Sanade_DastorPayRenriro report.
    ''' Changes to the queries, cell indexes or parameters must be made in both methods.
    ''' </summary>
    Private Sub printSanade_DastorPayRenriro()

        Dim DT_Sanles As DataTable = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,shomare ,vagh from Sanad2Del where salmali=" & id_salmali.ToString() & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b &
                      "' and code_da='" & code_da &
                      "' and code_dy='" & code_dy &
                      "'  and r=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString()) &
                      " and code_s=" & Val(TextBox1.Text) &
                      "", ClsFunction.DataType.DataTable)
        Dim dt As DataTable = objDbfunctions.FunQry("select name_b, name as NSameShobe,shomare_hesab from moshakhasat_bank_show where salmali=" & Trim(id_salmali.ToString()) & " and  code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) _
                                                    & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & Fensaro.set_data.code_a & "'  and Expr1='" & Fensaro.set_data.code_sh & "' and Expr2='" & Fensaro.set_data.code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim name_bank As String = ""
        ' This is the only report class that differs. Any later edit to the queries, grid cell
        ' indexes or parameter names must also match the report's own parameter names
        ' "moshakhasat", "ShJ", "name_sh" and "babat".
        Dim rpt_rep_sanad As New Sanade_DastorPayRenriro
        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
        Catch ex As Exception
        End Try
        Dim sajsal As New DataSetSanad
        Dim DTsaned1 As New SqlDataAdapter("select  * from  Sanad1Del  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" &
                      " and code_da=@code_da" &
                      " and code_dy=@code_dy" &
                      " ", con)
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        DTsaned1.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        DTsaned1.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim saned1 As New DataTable
        Try
            DTsaned1.Fill(sajsal.Tables("Sanad1Del"))
        Catch

        End Try


        Dim DTsaned2 As New SqlDataAdapter("select  * from  Sanad2Del  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" &
                      " and code_da=@code_da" &
                      " and code_dy=@code_dy" &
                      " ", con)
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        DTsaned2.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        DTsaned2.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        Dim saned2 As New DataTable
        Try
            DTsaned2.Fill(sajsal.Tables("Sanad2Del"))
        Catch

        End Try

        rpt_rep_sanad.SetDataSource(sajsal)
        chap_samat = True
        rep_set.seting(rpt_rep_sanad)
        chap_samat = False
        If set_narmafzar.NoeMali = 3 Then
            rpt_rep_sanad.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        Else
            rpt_rep_sanad.SetParameterValue("moshakhasat", "")
        End If
        rpt_rep_sanad.SetParameterValue("ShJ", Trim(dt.Rows(0).Item("shomare_hesab").ToString()))
        rpt_rep_sanad.SetParameterValue("name_sh", Fensaro.set_data.name_shercat)
        Dim dt_samat As New DataTable
        dt_samat = objDbfunctions.FunQry("select BabatDastorpardakht from samat where  BabatDastorpardakht='1' and  code_a='" & Fensaro.set_data.code_a & "'  and code_sh='" & Fensaro.set_data.code_sh & "' and code_b='" & Fensaro.set_data.code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        Try
            If dt_samat.Rows.Count > 0 Then
                rpt_rep_sanad.SetParameterValue("babat", TextBox3.Text.Trim)
            Else
                ' As in the other routine, the fallback reads column 3 of the row above the
                ' current cell, and a failure sets babat to an empty string.
                rpt_rep_sanad.SetParameterValue("babat", DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(3).Value.ToString())
            End If
        Catch ex As Exception
            rpt_rep_sanad.SetParameterValue("babat", "")
        End Try

        rpt_rep_sanad.SetParameterValue("name_sh", Fensaro.set_data.name_shercat)
        rpt_rep_sanad.RecordSelectionFormula = " {Sanad2Del.r}=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString()) & " and {Sanad2Del.code_a}='" & Fensaro.set_data.code_a & "' and {Sanad2Del.code_sh}='" & Fensaro.set_data.code_sh & "' and {Sanad2Del.code_b}='" & Fensaro.set_data.code_b & "' and {Sanad2Del.code_da}='" & code_da &
                      "' and {Sanad2Del.code_dy}='" & code_dy &
                      "' and  {Sanad2Del.salmali}=" & Fensaro.set_data.id_salmali & " and {Sanad2Del.code_s}=" & Val(TextBox1.Text) & ""

        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt_rep_sanad
        Form_gozaresh.ShowDialog()
    End Sub

End Class
