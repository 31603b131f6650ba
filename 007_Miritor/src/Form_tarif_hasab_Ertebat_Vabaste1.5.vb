' Saves the link flag chosen in one row of DataGridView1 for a group and carries it down to that
' group's sub-groups in each fiscal year listed in Form_tarif_hasab.dtSal. sabt_1 first reads the
' group's stored flag and then writes the new one to ertabat_groh_vabaste. Next it bulk-inserts
' link rows for sub-groups that have none yet, giving them the new flag. Only when the flag
' actually changed does it rewrite existing sub-group rows that sanad2 does not yet use. The group
' and sub-group queries are keyed by the account codes on Form_tarif_hasab and the set_data codes,
' so these must be set before the call.
Imports System.Data.SqlClient

Partial Public Class Form_tarif_hasab_Ertebat_Vabaste1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless biginedit is True, and ii is the grid row index. Any exception anywhere
    ''' is caught and dropped, so a failing query ends the save with no message and leaves earlier
    ''' writes in place.
    ''' </summary>
    Private Sub sabt_1(ByVal ii As Integer)
        If biginedit = False Then
            Return
        End If
        Try

            Dim isLinked As Boolean
            ' Cells(2) holds the link checkbox value and Cells(0) the group code, which Val turns
            ' into a number for the SQL.
            isLinked = Me.DataGridView1.Rows(ii).Cells(2).Value
            Dim update_so As Boolean = False
            If Me.DataGridView1.Rows.Count < 1 Then
                Return
            End If
            Dim dr As DataTable
            dr = New DataTable
            ' The stored flag must be read before the update below overwrites it. update_so is set
            ' only when a row exists and differs, so a group with no stored row never triggers the
            ' sub-group rewrite.
            dr = objDbfunctions.FunQry(" select ertabat from   ertabat_groh_vabaste   where ( code_t='" & Trim(Form_tarif_hasab.code_t) & "' and code_g='" & Form_tarif_hasab.code_g & "' and code_m='" & Form_tarif_hasab.code_m & "' and code_k='" & Form_tarif_hasab.code_k & "' and code_t2='" & Form_tarif_hasab.code_t2 & "' and code_groh=" & Val(Me.DataGridView1.Rows(ii).Cells(0).Value.ToString) & " ) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

            If dr.Rows().Count > 0 Then
                If dr.Rows(0)(0) <> isLinked Then
                    update_so = True
                End If
            End If

            Dim Dt_e As DataTable
            Dt_e = New DataTable
            ' Only the column layout matters here: Dt_e becomes an in-memory batch whose column
            ' order matches ertabat_zirgroh_vabaste, since SqlBulkCopy without column mappings
            ' matches columns by position.
            Dt_e = objDbfunctions.FunQry(" select salmali, code_groh,code_zirgroh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v from ertabat_zirgroh_vabaste where salmali='-1000'  ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update  ertabat_groh_vabaste set ertabat='" & Me.DataGridView1.Rows(ii).Cells(2).Value & "'  where (  code_t='" & Trim(Form_tarif_hasab.code_t) & "' and code_g='" & Form_tarif_hasab.code_g & "' and code_m='" & Form_tarif_hasab.code_m & "' and code_k='" & Form_tarif_hasab.code_k & "' and code_t2='" & Form_tarif_hasab.code_t2 & "' and code_groh=" & Val(Me.DataGridView1.Rows(ii).Cells(0).Value.ToString) & " ) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

            For i As Integer = 0 To Form_tarif_hasab.dtSal.Rows.Count - 1
                ' For year i, this lists the group's sub-groups that have no link row yet for this
                ' account and year, so saving the same row again does not insert duplicates.
                dr = objDbfunctions.FunQry(" select code_m from zirgroh_vabaste as a where code_groh='" & Val(Me.DataGridView1.Rows(ii).Cells(0).Value.ToString) & "' and NOT EXISTS ( select '1'  from ertabat_zirgroh_vabaste   where a.code_m=code_zirgroh and code_groh='" & Val(Me.DataGridView1.Rows(ii).Cells(0).Value.ToString) & "' and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "'and salmali=" & Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')and salmali=" & Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

                If dr.Rows.Count > 0 Then
                    For j As Integer = 0 To dr.Rows.Count - 1
                        ' New rows store the flag as 1 or 0 rather than as a Boolean.
                        Dim linkedFlag As Integer = 0
                        If isLinked = True Then
                            linkedFlag = 1
                        End If
                        ' code_v joins the group and sub-group codes as text, so group 12 with
                        ' sub-group 3 gives 123.
                        Dt_e.Rows.Add(Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString), Val(Me.DataGridView1.Rows(ii).Cells(0).Value.ToString), Val(dr.Rows(j).Item(0).ToString), code_g, code_k, code_m, code_t, code_t2, linkedFlag, Trim(Form_tarif_hasab.code_hasab(code_g, code_k, code_m, code_t, code_t2)), set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy, Trim(Me.DataGridView1.Rows(ii).Cells(0).Value.ToString & dr.Rows(j).Item(0).ToString))
                    Next
                End If
            Next

            If Dt_e.Rows.Count > 0 Then
                ' One bulk insert covers all years at once, sending up to 1000 rows per batch with
                ' a 600-second timeout. A failed write is ignored.
                Using bulkcopy As SqlBulkCopy = New SqlBulkCopy(Fensaro.set_data.con)
                    bulkcopy.BulkCopyTimeout = 600
                    bulkcopy.DestinationTableName = "ertabat_zirgroh_vabaste"
                    bulkcopy.BatchSize = 1000
                    Try

                        ' Write from the source to the destination.
                        bulkcopy.WriteToServer(Dt_e)
                    Catch ex As Exception
                    End Try
                End Using
            End If


            ' Existing sub-group rows take the new flag only when the group flag changed, because
            ' rows just inserted already carry it.
            If update_so = True Then
                Dim zi As String
                For i As Integer = 0 To Form_tarif_hasab.dtSal.Rows.Count - 1
                    zi = ""
                    ' zi excludes any sub-group already used in sanad2 for this year and group, on
                    ' either the first side (code_zirgoroh, code_goroh) or the second side (the _d
                    ' columns), so sub-groups used in sanad2 keep their old link.
                    zi = " and NOT EXISTS ( select '1'  from  sanad2  where  salmali='" & Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString) & "' and   code_zirgoroh=ertabat_zirgroh_vabaste.code_zirgroh  and  code_t='" & Trim(Form_tarif_hasab.code_t) & "' and code_g='" & Form_tarif_hasab.code_g & "' and code_m='" & Form_tarif_hasab.code_m & "' and code_k='" & Form_tarif_hasab.code_k & "' and code_t2='" & Form_tarif_hasab.code_t2 & "' and code_goroh=" & Val(Me.DataGridView1.Rows(ii).Cells(0).Value.ToString) & "       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ) "
                    zi = zi & " and NOT EXISTS ( select '1'  from  sanad2  where   salmali='" & Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString) & "' and   code_zirgoroh_d=ertabat_zirgroh_vabaste.code_zirgroh  and  code_td='" & Trim(Form_tarif_hasab.code_t) & "' and code_gd='" & Form_tarif_hasab.code_g & "' and code_md='" & Form_tarif_hasab.code_m & "' and code_kd='" & Form_tarif_hasab.code_k & "' and code_t2d='" & Form_tarif_hasab.code_t2 & "' and code_goroh_d=" & Val(Me.DataGridView1.Rows(ii).Cells(0).Value.ToString) & "        and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ) "
                    ' isLinked enters the SQL as its text, True or False, and the update is
                    ' limited to one year per pass of the loop.
                    objDbfunctions.FunQry(" update  ertabat_zirgroh_vabaste  set ertabat='" & isLinked & "'   where   salmali='" & Val(Form_tarif_hasab.dtSal.Rows(i).Item(0).ToString) & "' and   ( code_t='" & Trim(Form_tarif_hasab.code_t) & "' and code_g='" & Form_tarif_hasab.code_g & "' and code_m='" & Form_tarif_hasab.code_m & "' and code_k='" & Form_tarif_hasab.code_k & "' and code_t2='" & Form_tarif_hasab.code_t2 & "' and code_groh=" & Val(Me.DataGridView1.Rows(ii).Cells(0).Value.ToString) & " ) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & zi, ClsFunction.DataType.DataTable)

                Next
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
