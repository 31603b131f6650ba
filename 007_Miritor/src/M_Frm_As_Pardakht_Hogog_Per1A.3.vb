' Fills DataGridView2 with per-person payment rows for the record chosen on
' M_Frm_As_Pardakht_Hogog1A, then writes their grand total to t7 here and to t8 on that form.
' Every query is scoped by the shared fields id_salmali, code_a, code_sh, code_b, code_da and
' code_dy, and by the numeric value of M_Frm_As_Pardakht_Hogog1A.t1, so all of these must be set
' before dg2_show runs. Work happens in three stages: column visibility is decided from
' p_As_Pardakht_mazaya, rows are bound from p_As_Pardakht_Hogog_show, and one pass fills the
' computed cells and the total. Grid columns are addressed by fixed index, so they must match the
' designer layout.
Imports Janus.Windows.GridEX
Imports System.Data.OleDb

Partial Public Class M_Frm_As_Pardakht_Hogog_Per1A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cells 9 and 15 have no DataPropertyName and are only ever computed in the loop below; every
    ''' other used column is bound to a view field.
    ''' </summary>
    Sub dg2_show()
        Dim di As New DataTable
        Try
            ' Unbinding comes before any column or data change. If unbinding throws, the whole
            ' refresh stops, and the grid, both totals and clik keep their earlier state.
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Each block below asks whether an entry with one particular name_mazaya exists for the
        ' current scope, and shows its column only if at least one row comes back. This first
        ' query accepts either of two name spellings for column 3. Val turns a non-numeric t1 into
        ' 0, so an empty t1 matches code 0.
        di = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazaya  where (name_mazaya=N'" & "اضافه کاری" & "' or name_mazaya=N'" & "اضافه کار" & "') and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If di.Rows.Count < 1 Then
            DataGridView2.Columns(3).Visible = False
        Else
            DataGridView2.Columns(3).Visible = True
        End If
        di = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazaya  where name_mazaya=N'" & "حق ماموریت" & "' and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If di.Rows.Count < 1 Then
            DataGridView2.Columns(4).Visible = False
        Else
            DataGridView2.Columns(4).Visible = True
        End If

        di = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazaya  where name_mazaya=N'" & "جمعه و تعطیلات" & "' and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If di.Rows.Count < 1 Then
            DataGridView2.Columns(5).Visible = False
        Else
            DataGridView2.Columns(5).Visible = True
        End If
        di = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazaya  where  name_mazaya=N'" & "عیدی و پاداش" & "' and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If di.Rows.Count < 1 Then
            DataGridView2.Columns(6).Visible = False
        Else
            DataGridView2.Columns(6).Visible = True
        End If
        di = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazaya  where name_mazaya=N'" & "پایان کار" & "'  and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If di.Rows.Count < 1 Then
            DataGridView2.Columns(7).Visible = False
        Else
            DataGridView2.Columns(7).Visible = True
        End If
        di = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazaya  where (name_mazaya=N'" & "سایر مزایا" & "' )  and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If di.Rows.Count < 1 Then
            DataGridView2.Columns(8).Visible = False
        Else
            DataGridView2.Columns(8).Visible = True
        End If
        ' Column 22 is checked alongside the earnings columns because it is added into the per-row
        ' total in cell 9, even though its index sits at the end of the grid.
        di = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazaya  where ( name_mazaya=N'" & "رفاهی" & "')  and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If di.Rows.Count < 1 Then
            DataGridView2.Columns(22).Visible = False
        Else
            DataGridView2.Columns(22).Visible = True
        End If


        ' Columns 10 to 12 are left out of the per-row total in cell 9, but they are still added
        ' into sum_kol below.
        di = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazaya  where name_mazaya=N'" & "سپرده بر حقوق" & "' and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If di.Rows.Count < 1 Then
            DataGridView2.Columns(10).Visible = False
        Else
            DataGridView2.Columns(10).Visible = True
        End If

        di = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazaya  where name_mazaya=N'" & "بیمه تامین اجتماعی" & "' and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If di.Rows.Count < 1 Then
            DataGridView2.Columns(11).Visible = False
        Else
            DataGridView2.Columns(11).Visible = True
        End If

        di = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazaya  where name_mazaya=N'" & "مالیات" & "' and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If di.Rows.Count < 1 Then
            DataGridView2.Columns(12).Visible = False
        Else
            DataGridView2.Columns(12).Visible = True
        End If

        ' s3 and s4 are pasted between the scope filter and GROUP BY. Each must therefore be empty
        ' or begin with its own AND clause. Grouping on every selected column merges identical
        ' rows into one.
        di = objDbfunctions.FunQry("SELECT     code_p, name_p, family_p, code_h, name_h, code_g, code_k, code_m, code_t, azafekari, mamoriat, jime, eidi, mabalg_joze,sepordeBarhogog , Bime,Maliyat, azafekarin, mamoriatn, jimen, eidin, mabalg_jozen,PayanKar,PayanKarn,refahi  FROM   p_As_Pardakht_Hogog_show  where     code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " ' and   salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & s3 & s4 & "  GROUP BY code_p,name_p,family_p,code_h,name_h,code_g,code_k,code_m,code_t,azafekari,mamoriat,jime,eidi,mabalg_joze,sepordeBarhogog, Bime,Maliyat, azafekarin, mamoriatn, jimen, eidin, mabalg_jozen,PayanKar,PayanKarn ,refahi", ClsFunction.DataType.DataTable)
        ' With auto-generation off, only the columns mapped below get data. Binding matches
        ' DataPropertyName to the view's field names, so a renamed view field leaves its column
        ' empty.
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = di
        DataGridView2.Columns(0).DataPropertyName = "code_p"
        DataGridView2.Columns(1).DataPropertyName = "family_p"
        DataGridView2.Columns(2).DataPropertyName = "name_p"
        DataGridView2.Columns(3).DataPropertyName = "azafekari"
        DataGridView2.Columns(4).DataPropertyName = "mamoriat"
        DataGridView2.Columns(5).DataPropertyName = "jime"
        DataGridView2.Columns(6).DataPropertyName = "eidi"
        DataGridView2.Columns(7).DataPropertyName = "PayanKar"
        DataGridView2.Columns(8).DataPropertyName = "mabalg_joze"
        DataGridView2.Columns(10).DataPropertyName = "sepordeBarhogog"
        DataGridView2.Columns(11).DataPropertyName = "bime"
        DataGridView2.Columns(12).DataPropertyName = "maliyat"
        DataGridView2.Columns(13).DataPropertyName = "code_h"
        DataGridView2.Columns(14).DataPropertyName = "name_h"

        DataGridView2.Columns(16).DataPropertyName = "azafekarin"
        DataGridView2.Columns(17).DataPropertyName = "mamoriatn"
        DataGridView2.Columns(18).DataPropertyName = "jimen"
        DataGridView2.Columns(19).DataPropertyName = "eidin"
        DataGridView2.Columns(20).DataPropertyName = "mabalg_jozen"
        DataGridView2.Columns(21).DataPropertyName = "PayanKarn"
        DataGridView2.Columns(22).DataPropertyName = "refahi"
        ' Running total over all rows, shown in t7 and t8 once the loop ends. If the view returns
        ' no rows it stays 0.
        Dim sum_kol As Double = 0
        If DataGridView2.Rows.Count > 0 Then
            For q As Integer = 0 To DataGridView2.Rows.Count - 1
                ' The per-row total adds columns 3 to 8 plus 22. Val reads empty or DBNull text as
                ' 0. Example: 200 in column 3, 50 in column 4, 30 in column 22 and nothing
                ' elsewhere gives 280.
                DataGridView2.Rows(q).Cells(9).Value = Val(DataGridView2.Rows(q).Cells(3).Value.ToString) + Val(DataGridView2.Rows(q).Cells(4).Value.ToString) + Val(DataGridView2.Rows(q).Cells(5).Value.ToString) + Val(DataGridView2.Rows(q).Cells(6).Value.ToString) + Val(DataGridView2.Rows(q).Cells(7).Value.ToString) + Val(DataGridView2.Rows(q).Cells(8).Value.ToString) + Val(DataGridView2.Rows(q).Cells(22).Value.ToString)

                ' Every row's cell 15 gets the same figure: the received amount minus the paid
                ' amount. The _k pair is used when anything other than the first item is selected
                ' in c3 on the other form.
                If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then
                    DataGridView2.Rows(q).Cells(15).Value = sum_daryafti - sum_daryafti_pay
                Else
                    DataGridView2.Rows(q).Cells(15).Value = sum_daryafti_k - sum_daryafti_pay_k
                End If
                ' Each row adds its cell 9 plus cells 10, 11 and 12. Continuing the example, 10,
                ' 20 and 5 in those cells add 280 + 35 = 315.
                sum_kol = sum_kol + Val(DataGridView2.Rows(q).Cells(9).Value.ToString) + Val(DataGridView2.Rows(q).Cells(10).Value.ToString) + Val(DataGridView2.Rows(q).Cells(11).Value.ToString) + Val(DataGridView2.Rows(q).Cells(12).Value.ToString)
                ' Cells 16 to 21 fall back to their counterparts when they read as zero: 16 takes
                ' 3, 17 takes 4, 18 takes 5, 19 takes 6, 20 takes 8 and 21 takes 7. These pairs
                ' match the mabalg_jozen/mabalg_joze and PayanKarn/PayanKar bindings.
                If Val(DataGridView2.Rows(q).Cells(16).Value.ToString) = 0 Then
                    DataGridView2.Rows(q).Cells(16).Value = Val(DataGridView2.Rows(q).Cells(3).Value.ToString)
                End If
                If Val(DataGridView2.Rows(q).Cells(17).Value.ToString) = 0 Then
                    DataGridView2.Rows(q).Cells(17).Value = Val(DataGridView2.Rows(q).Cells(4).Value.ToString)
                End If
                If Val(DataGridView2.Rows(q).Cells(18).Value.ToString) = 0 Then
                    DataGridView2.Rows(q).Cells(18).Value = Val(DataGridView2.Rows(q).Cells(5).Value.ToString)
                End If
                If Val(DataGridView2.Rows(q).Cells(19).Value.ToString) = 0 Then
                    DataGridView2.Rows(q).Cells(19).Value = Val(DataGridView2.Rows(q).Cells(6).Value.ToString)
                End If
                ' Note the crossed indexes: cell 20 copies from column 8 and cell 21 from column
                ' 7, following the bindings above rather than the order of the columns.
                If Val(DataGridView2.Rows(q).Cells(20).Value.ToString) = 0 Then
                    DataGridView2.Rows(q).Cells(20).Value = Val(DataGridView2.Rows(q).Cells(8).Value.ToString)
                End If

                ' The fallback runs after cell 9 and sum_kol are computed. Copied values therefore
                ' never feed the totals, and a true zero on both sides simply stays zero.
                If Val(DataGridView2.Rows(q).Cells(21).Value.ToString) = 0 Then
                    DataGridView2.Rows(q).Cells(21).Value = Val(DataGridView2.Rows(q).Cells(7).Value.ToString)
                End If

            Next

        End If

        ' The Double is implicitly converted to text. The same figure is written to this form and
        ' to M_Frm_As_Pardakht_Hogog1A so the two stay in step.
        t7.Text = sum_kol
        M_Frm_As_Pardakht_Hogog1A.t8.Text = sum_kol
        ' clik is cleared only after a full refresh. The early exit above leaves it unchanged.
        clik = False

    End Sub

End Class
