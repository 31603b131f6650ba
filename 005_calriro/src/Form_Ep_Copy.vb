Option Compare Text

Partial Public Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

    Friend WithEvents r4 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Target codes for the row being written. Each branch sets the ones it needs before calling
    ''' the helper. As form fields, they keep values from earlier runs when a branch does not set
    ''' them.
    ''' </summary>
    Dim code_insert_k, code_insert_m, code_insert_t1, code_insert_t2, code_insert_v2 As Integer
    Dim number_halat As String

    ''' <summary>
    ''' Source path (suffix 1) and target path (suffix 2). The E cases read g1 to t2_1 as the source
    ''' path. The F cases read v1_1 and v2_1 as the source group and subgroup.
    ''' </summary>
    Dim g1, k1, m1, t1_1, t2_1, v1_1, v2_1 As Integer
    Dim g2, k2, m2, t1_2, t2_2, v1_2 As Integer
    ''' <summary>
    ''' Source rows are reloaded on every copy call.
    ''' </summary>
    Dim dtab1, dtab2 As DataTable

#Region "Copy_Form"


    ''' <summary>
    ''' Copies a single detail account from tafsili_hasab2 to the target level chosen by
    ''' number_halat. Only the first source row is used, so the row index passed on is always 0.
    ''' </summary>
    Private Sub E_copy()


        Dim dt As New DataTable

        ' Every query here is also filtered by the current fiscal year and the company keys in
        ' set_data, so rows from other years or companies are never read or matched.
        dtab1 = objDbfunctions.FunQry("SELECT * from tafsili_hasab2   where  code_g='" & g1 & "' and code_k='" & k1 & "' and code_m='" & m1 & "' and code_t='" & t1_1 & "' and code_t2='" & t2_1 & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' An empty source copies nothing and shows no message.
        If dtab1.Rows.Count > 0 Then
            ' Option Compare Text makes this match case-insensitive, so "e_3" selects the same
            ' branch as "E_3". A value with no matching case copies nothing.
            Select Case number_halat
                Case "E_3"
                    '//////////////// insert in kol_hasab
                    dt = objDbfunctions.FunQry(" SELECT * from kol_hasab   where  code_g='" & g2 & "' and code_k='" & Val(dtab1.Rows(0)("code_t2").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    ' Update runs only when r4 is checked and the lookup returns two or more rows.
                    ' In every other case, including an empty lookup, a new row is inserted.
                    If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                        ' The source code_t2 becomes the new code_k under g2. Val turns a blank or
                        ' non-numeric code into 0.
                        insert_kol(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    Else
                        code_insert_k = Val(dtab1.Rows(0)("code_t2").ToString)
                        update_kol(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    End If

                Case "E_5"
                    ' The source code becomes code_m under the target g2 and k2.
                    code_insert_k = k2 ''//////////////// insert in moein_hasab
                    dt = objDbfunctions.FunQry(" SELECT * from moein_hasab   where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & Val(dtab1.Rows(0)("code_t2").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                        insert_moein(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    Else
                        code_insert_m = Val(dtab1.Rows(0)("code_t2").ToString)
                        update_moein(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    End If

                Case "E_7"

                    ' The source code becomes code_t under g2, k2 and m2.
                    code_insert_k = k2 ''//////////////// insert in tafsili_hasab
                    code_insert_m = m2
                    dt = objDbfunctions.FunQry(" SELECT * from tafsili_hasab   where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & m2 & "' and code_t='" & Val(dtab1.Rows(0)("code_t2").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                        insert_t1(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    Else
                        code_insert_t1 = Val(dtab1.Rows(0)("code_t2").ToString)
                        update_t1(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    End If
                Case "E_9"
                    ' The source code becomes code_t2 under g2, k2, m2 and t1_2.
                    code_insert_k = k2 ''//////////////// insert in tafsili_hasab2
                    code_insert_m = m2
                    code_insert_t1 = t1_2
                    dt = objDbfunctions.FunQry(" SELECT * from tafsili_hasab2   where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & m2 & "'  and code_t='" & t1_2 & "' and code_t2='" & Val(dtab1.Rows(0)("code_t2").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                        insert_t2(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    Else
                        code_insert_t1 = Val(dtab1.Rows(0)("code_t2").ToString)
                        update_t2(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    End If
                Case "E_13"
                    code_insert_k = k2
                    code_insert_m = m2
                    code_insert_t1 = t1_2
                    code_insert_t1 = t2_2
                    ' The existing-row check is keyed only by the target group v1_2 and the source
                    ' code, not by the g to t path.
                    dt = objDbfunctions.FunQry("SELECT *  from zirgroh_vabaste   where  code_groh='" & v1_2 & "'  and code_m='" & Val(dtab1.Rows(0)("code_t2").ToString) & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                        insert_v2(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    Else
                        code_insert_t2 = Val(dtab1.Rows(0)("code_t2").ToString)
                        update_v2(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    End If


            End Select
        End If
    End Sub
    ''' <summary>
    ''' Copies linked subgroup entries from zirgroh_vabaste to the target level chosen by
    ''' number_halat, one insert or update per subgroup row.
    ''' </summary>
    Private Sub F_copy()


        Dim dt As New DataTable
        ' dtab1 is the linked group with code v1_1. Only its first row is read, and it is used as
        ' a parent code in F_4, F_6 and F_8.
        dtab1 = objDbfunctions.FunQry("SELECT * from groh_vabaste   where  code_m='" & v1_1 & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' dtab2 holds the subgroups of group v1_1 whose code is v2_1. Each returned row is copied.
        dtab2 = objDbfunctions.FunQry("SELECT * from zirgroh_vabaste   where  code_groh='" & v1_1 & "' and code_m='" & v2_1 & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        ' Both lookups must return rows. If the group row is missing, nothing is copied even when
        ' subgroups exist.
        If dtab1.Rows.Count > 0 Then
            Select Case number_halat
                Case "F_2"
                    '//////////////// insert in kol_hasab
                    If dtab2.Rows.Count < 1 Then
                        Exit Sub
                    End If
                    ' The loop index is passed on as the source row index for each insert or
                    ' update.
                    For mk As Integer = 0 To dtab2.Rows.Count - 1
                        dt = objDbfunctions.FunQry(" SELECT * from kol_hasab   where  code_g='" & g2 & "' and code_k='" & Val(dtab2.Rows(mk)("code_m").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                            insert_kol(mk, Trim(dtab2.Rows(mk)("name_m").ToString))
                        Else
                            code_insert_k = Val(dtab2.Rows(mk)("code_m").ToString)
                            update_kol(mk, Trim(dtab2.Rows(mk)("name_m").ToString))
                        End If

                    Next
                Case "F_4"


                    ''//////////////// insert in moein_hasab
                    If dtab2.Rows.Count < 1 Then
                        Exit Sub
                    End If
                    code_insert_k = k2
                    For mi As Integer = 0 To dtab2.Rows.Count - 1
                        ' The lookup takes code_k from the group's own code in dtab1, not from k2.
                        dt = objDbfunctions.FunQry(" SELECT * from moein_hasab   where  code_g='" & g2 & "' and code_k='" & Val(dtab1.Rows(0)("code_m").ToString) & "' and code_m='" & Val(dtab2.Rows(mi)("code_m").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                            insert_moein(mi, Trim(dtab2.Rows(mi)("name_m").ToString))
                        Else
                            code_insert_k = Val(dtab2.Rows(mi)("code_m").ToString)
                            update_moein(mi, Trim(dtab2.Rows(mi)("name_m").ToString))
                        End If

                    Next
                Case "F_6"

                    If dtab2.Rows.Count < 1 Then
                        Exit Sub
                    End If
                    code_insert_k = k2 ''//////////////// insert in tafsili_hasab
                    code_insert_m = m2

                    For mt1 As Integer = 0 To dtab2.Rows.Count - 1
                        ' code_m comes from the group's code and code_t from the subgroup code.
                        dt = objDbfunctions.FunQry(" SELECT * from tafsili_hasab   where code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & Val(dtab1.Rows(0)("code_m").ToString) & "' and code_t='" & Val(dtab2.Rows(mt1)("code_m").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                            insert_t1(mt1, Trim(dtab2.Rows(mt1)("name_m").ToString))
                        Else
                            code_insert_t1 = Val(dtab2.Rows(mt1)("code_m").ToString)
                            update_t1(mt1, Trim(dtab2.Rows(mt1)("name_m").ToString))
                        End If
                    Next
                Case "F_8"
                    If dtab2.Rows.Count < 1 Then
                        Exit Sub
                    End If
                    code_insert_k = k2 ''//////////////// insert in tafsili_hasab2
                    code_insert_m = m2
                    code_insert_t1 = t1_2

                    For k As Integer = 0 To dtab2.Rows.Count - 1
                        ' code_t comes from the group's code and code_t2 from the subgroup code.
                        dt = objDbfunctions.FunQry(" SELECT * from tafsili_hasab2   where code_g='" & g2 & "'and code_k='" & k2 & "' and code_m='" & m2 & "' and code_t='" & Val(dtab1.Rows(0)("code_m").ToString) & "' and code_t2='" & Val(dtab2.Rows(k)("code_m").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                            insert_t2(k, Trim(dtab2.Rows(k)("name_m").ToString))
                        Else
                            code_insert_t2 = Val(dtab2.Rows(k)("code_m").ToString)
                            update_t2(k, Trim(dtab2.Rows(k)("name_m").ToString))
                        End If
                    Next
                Case "F_12"
                    If dtab2.Rows.Count < 1 Then
                        Exit Sub
                    End If
                    ' All target codes are set once before the loop and are shared by every
                    ' subgroup row.
                    code_insert_k = k2
                    code_insert_m = m2
                    code_insert_t1 = t1_2
                    code_insert_t2 = t2_2

                    For kv2 As Integer = 0 To dtab2.Rows.Count - 1
                        ' The existing-row check is keyed by the target group v1_2 and each
                        ' subgroup's code.
                        dt = objDbfunctions.FunQry("SELECT *  from zirgroh_vabaste   where  code_groh='" & v1_2 & "'  and code_m='" & Val(dtab2.Rows(kv2)("code_m").ToString) & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                            insert_v2(kv2, Trim(dtab2.Rows(kv2)("name_m").ToString))
                        Else
                            code_insert_v2 = Val(dtab2.Rows(kv2)("code_m").ToString)
                            update_v2(kv2, Trim(dtab2.Rows(kv2)("name_m").ToString))
                        End If
                    Next


            End Select
        End If
    End Sub

#End Region

End Class
