' Saves the checkbox in column 2 of one grid row as the link flag of a dependent group, for the
' account selected on Form_tarif_hasab and scoped by the set_data codes. sabt_1 reads the group's
' stored flag and overwrites it. Then, for every fiscal year in Form_tarif_hasab.dtSal, it
' bulk-inserts link rows carrying the new flag for subgroups that have none yet. When the stored
' group flag differed, existing subgroup rows in each year are also set to the new flag, except
' subgroups already referenced in sanad2. Nothing runs unless biginedit is True, and any exception
' is shown as an error message rather than raised.
Option Compare Text
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab_Ertebat_Vabaste
    Inherits System.Windows.Forms.Form


#Region "Sabt"
    ''' <summary>
    ''' ii is the grid row index: column 0 holds the group code, read through Val, and column 2
    ''' holds the Boolean flag.
    ''' </summary>
    Private Sub sabt_1(ByVal ii As Integer)
        ' Returns without touching the database unless biginedit is True.
        If biginedit = False Then Exit Sub
        Try

            Dim cc As Boolean
            Dim exert_pasand_nashode As Boolean
            ' cc is the new flag; the same value drives the group update, the new subgroup rows
            ' and the later subgroup update.
            cc = (DataGridView1.Rows(ii).Cells(2).Value)
            exert_pasand_nashode = False

            If DataGridView1.Rows.Count < 1 Then Exit Sub

            Dim dt As New DataTable
            ' The old flag must be read before the update on the following lines, because only a
            ' real change from the stored value triggers the subgroup update at the end.
            dt = objDbfunctions.FunQry(" select ertabat from   ertabat_groh_vabaste   where ( code_t='" & Trim(Form_tarif_hasab.code_t) & "' and code_g='" & Form_tarif_hasab.code_g & "' and code_m='" & Form_tarif_hasab.code_m & "' and code_k='" & Form_tarif_hasab.code_k & "' and code_t2='" & Form_tarif_hasab.code_t2 & "' and code_groh=" & Val(DataGridView1.Rows(ii).Cells(0).Value.ToString) & " ) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ' If the group has no row here, exert_pasand_nashode stays False, so only the inserts
            ' below happen.
            If dt.Rows.Count > 0 Then
                If dt.Rows(0).Item(0) <> cc Then
                    exert_pasand_nashode = True
                End If

            End If

            Dim dt3 As New DataTable
            ' This select yields a table with the column layout of ertabat_zirgroh_vabaste; rows
            ' added below are filled by position, so the Rows.Add arguments must keep that column
            ' order.
            dt3 = objDbfunctions.FunQry(" select salmali, code_groh,code_zirgroh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v from ertabat_zirgroh_vabaste where salmali='-1000'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update  ertabat_groh_vabaste set ertabat='" & DataGridView1.Rows(ii).Cells(2).Value & "'  where (  code_t='" & Trim(Form_tarif_hasab.code_t) & "' and code_g='" & Form_tarif_hasab.code_g & "' and code_m='" & Form_tarif_hasab.code_m & "' and code_k='" & Form_tarif_hasab.code_k & "' and code_t2='" & Form_tarif_hasab.code_t2 & "' and code_groh=" & Val(DataGridView1.Rows(ii).Cells(0).Value.ToString) & " ) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            For i As Integer = 0 To Form_tarif_hasab.dtSal.Rows.Count - 1
                ' Finds subgroup codes of this group in year i that have no link row for the
                ' account yet. The inner filter uses this form's own code_g, code_k, code_m,
                ' code_t and code_t2, not those on Form_tarif_hasab.
                dt = objDbfunctions.FunQry(" select code_m from zirgroh_vabaste as a where code_groh='" & Val(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "' and NOT EXISTS ( select '1'  from ertabat_zirgroh_vabaste   where a.code_m=code_zirgroh and code_groh='" & Val(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "' and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "'and salmali=" & Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')and salmali=" & Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    For ww = 0 To dt.Rows.Count - 1
                        Dim code_vaz As Integer
                        code_vaz = 0
                        ' New rows store the flag as 1 or 0.
                        If cc = True Then code_vaz = 1
                        ' The last column joins the group and subgroup codes as text, so group 3
                        ' and subgroup 12 give 312; code_h comes from Form_tarif_hasab.code_hasab
                        ' for the account codes.
                        dt3.Rows.Add(Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString), Val(DataGridView1.Rows(ii).Cells(0).Value.ToString), Val(dt.Rows(ww).Item(0).ToString), code_g, code_k, code_m, code_t, code_t2, code_vaz, Trim(Form_tarif_hasab.code_hasab(code_g, code_k, code_m, code_t, code_t2)), set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy, Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString & dt.Rows(ww).Item(0).ToString))
                    Next
                End If
            Next
            If dt3.Rows.Count > 0 Then

                ' All new rows for every year are written in one bulk copy on set_data.con, in
                ' batches of 1000 with a 600-second timeout; the Finally block disposes the bulk
                ' copy even when WriteToServer throws.
                Dim bulkCopy As SqlBulkCopy = New SqlBulkCopy(Fensaro.set_data.con)
                Try
                    bulkCopy.BulkCopyTimeout = 600
                    bulkCopy.DestinationTableName = "ertabat_zirgroh_vabaste"
                    bulkCopy.BatchSize = 1000

                    bulkCopy.WriteToServer(dt3)

                Finally
                    If Not bulkCopy Is Nothing Then
                        DirectCast(bulkCopy, IDisposable).Dispose()
                    End If
                End Try
            End If

            If exert_pasand_nashode = True Then
                For i As Integer = 0 To Form_tarif_hasab.dtSal.Rows.Count - 1
                    Dim where_sanad As String = ""

                    ' Subgroups already used in sanad2 for this year and account, on either the
                    ' code_zirgoroh side or the _d side, are excluded, so their existing flag is
                    ' left unchanged.
                    where_sanad = " and NOT EXISTS ( select '1'  from  sanad2  where  salmali='" & Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString) & "' and   code_zirgoroh=ertabat_zirgroh_vabaste.code_zirgroh  and  code_t='" & Trim(Form_tarif_hasab.code_t) & "' and code_g='" & Form_tarif_hasab.code_g & "' and code_m='" & Form_tarif_hasab.code_m & "' and code_k='" & Form_tarif_hasab.code_k & "' and code_t2='" & Form_tarif_hasab.code_t2 & "' and code_goroh=" & Val(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ) "
                    where_sanad = where_sanad + " and NOT EXISTS ( select '1'  from  sanad2  where   salmali='" & Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString) & "' and   code_zirgoroh_d=ertabat_zirgroh_vabaste.code_zirgroh  and  code_td='" & Trim(Form_tarif_hasab.code_t) & "' and code_gd='" & Form_tarif_hasab.code_g & "' and code_md='" & Form_tarif_hasab.code_m & "' and code_kd='" & Form_tarif_hasab.code_k & "' and code_t2d='" & Form_tarif_hasab.code_t2 & "' and code_goroh_d=" & Val(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "        and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ) "
                    ' cc is concatenated as text, so the column receives True or False rather than
                    ' 1 or 0.
                    objDbfunctions.FunQry(" update  ertabat_zirgroh_vabaste  set ertabat='" & cc & "'   where   salmali='" & Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString) & "' and   ( code_t='" & Trim(Form_tarif_hasab.code_t) & "' and code_g='" & Form_tarif_hasab.code_g & "' and code_m='" & Form_tarif_hasab.code_m & "' and code_k='" & Form_tarif_hasab.code_k & "' and code_t2='" & Form_tarif_hasab.code_t2 & "' and code_groh=" & Val(DataGridView1.Rows(ii).Cells(0).Value.ToString) & " ) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & where_sanad, ClsFunction.DataType.DataTable)
                Next
            End If
        Catch ex As Exception
            ' Any failure in the reads, updates or bulk copy ends the save here; steps that
            ' completed before the failure are not undone.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

#End Region


End Class
