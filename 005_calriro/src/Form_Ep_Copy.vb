' Copies accounts from one level of a chart of accounts to another, stored in SQL tables and
' steered by the state string number_halat: its first letter picks the kind of source and its
' number picks the target level. Source keys are read from g1..v2_1 and target keys from g2..v1_2.
' E_copy and F_copy load the source rows into dtab1 and dtab2, then call the insert_ and update_
' wrappers, which read the shared code_insert_ fields through TargetParent and SourceCode and all
' end in WriteRow. A_copy to D_copy go through CopyChart and CopyTree instead, which also end in
' WriteRow. Every query is filtered by the same six set_data values, and the copy routines need
' number_halat and the key fields set before they are called.
Option Compare Text

Partial Public Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When checked, WriteRow renames an account that already has the copied code instead of giving
    ''' the copy the next free code.
    ''' </summary>
    Friend WithEvents r4 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Target codes that each case sets before it calls a wrapper: TargetParent reads the k, m and
    ''' t1 codes as the parent key, and the update_ wrappers pass these codes as the code to rename.
    ''' </summary>
    Dim code_insert_k, code_insert_m, code_insert_t1, code_insert_t2, code_insert_v2 As Integer
    ''' <summary>
    ''' Letter, underscore, number, for example "E_7". The letter selects the branch and
    ''' SourceCode's table; the number selects the target level.
    ''' </summary>
    Dim number_halat As String

    ''' <summary>
    ''' Source account key: group, ledger, sub-ledger, detail 1 and detail 2, plus the group and
    ''' sub-group for the F kind.
    ''' </summary>
    Dim g1, k1, m1, t1_1, t2_1, v1_1, v2_1 As Integer
    ''' <summary>
    ''' Target key under which copies are written; v1_2 is the group that level-5 rows are written
    ''' into.
    ''' </summary>
    Dim g2, k2, m2, t1_2, t2_2, v1_2 As Integer
    ''' <summary>
    ''' Shared with SourceCode, which reads the row whose index the wrappers receive, so these must
    ''' hold the current source rows while a copy runs.
    ''' </summary>
    Dim dtab1, dtab2 As DataTable

#Region "Copy_Form"


    ''' <summary>
    ''' Copies one detail-2 account (the source key g1..t2_1) to the target level chosen by
    ''' number_halat. Only row 0 of the lookup is used, and nothing happens when the source is not
    ''' found.
    ''' </summary>
    Private Sub E_copy()


        Dim dt As New DataTable

        ' Full five-part key plus the set_data filter, so dtab1 holds the source detail-2 row; its
        ' code_t2 and name_t2 become the new code and name.
        dtab1 = objDbfunctions.FunQry("SELECT * from tafsili_hasab2   where  code_g='" & g1 & "' and code_k='" & k1 & "' and code_m='" & m1 & "' and code_t='" & t1_1 & "' and code_t2='" & t2_1 & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab1.Rows.Count > 0 Then
            ' Each case sets the target parent codes that TargetParent needs for its level, then
            ' looks up the target row with the source's code.
            Select Case number_halat
                Case "E_3"
                    '//////////////// insert in kol_hasab
                    dt = objDbfunctions.FunQry(" SELECT * from kol_hasab   where  code_g='" & g2 & "' and code_k='" & Val(dtab1.Rows(0)("code_t2").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    ' The update path runs only when the lookup returns more than one row and r4
                    ' is checked. Otherwise the insert wrapper runs, and WriteRow still checks for
                    ' an existing code itself.
                    If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                        insert_kol(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    Else
                        ' update_kol renames the row whose code is code_insert_k, so it is set to
                        ' the source code first.
                        code_insert_k = Val(dtab1.Rows(0)("code_t2").ToString)
                        update_kol(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    End If

                Case "E_5"
                    ' A ledger parent is needed for a sub-ledger target; TargetParent reads
                    ' code_insert_k.
                    code_insert_k = k2 ''//////////////// insert in moein_hasab
                    dt = objDbfunctions.FunQry(" SELECT * from moein_hasab   where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & Val(dtab1.Rows(0)("code_t2").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                        insert_moein(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    Else
                        code_insert_m = Val(dtab1.Rows(0)("code_t2").ToString)
                        update_moein(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    End If

                Case "E_7"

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
                    code_insert_k = k2 ''//////////////// insert in tafsili_hasab2
                    code_insert_m = m2
                    code_insert_t1 = t1_2
                    dt = objDbfunctions.FunQry(" SELECT * from tafsili_hasab2   where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & m2 & "'  and code_t='" & t1_2 & "' and code_t2='" & Val(dtab1.Rows(0)("code_t2").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                        insert_t2(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    Else
                        code_insert_t2 = Val(dtab1.Rows(0)("code_t2").ToString)
                        update_t2(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    End If
                ' A level-5 target is keyed only by group v1_2 in WriteRow, so the k/m/t1/t2 codes
                ' set here do not narrow where it is written.
                Case "E_13"
                    code_insert_k = k2
                    code_insert_m = m2
                    code_insert_t1 = t1_2
                    code_insert_t2 = t2_2
                    dt = objDbfunctions.FunQry("SELECT *  from zirgroh_vabaste   where  code_groh='" & v1_2 & "'  and code_m='" & Val(dtab1.Rows(0)("code_t2").ToString) & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                        insert_v2(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    Else
                        ' code_insert_v2 is not set in this branch; update_v2 uses it when it is
                        ' above zero, otherwise it uses this code_insert_t2.
                        code_insert_t2 = Val(dtab1.Rows(0)("code_t2").ToString)
                        update_v2(0, Trim(dtab1.Rows(0)("name_t2").ToString))
                    End If


            End Select
        End If
    End Sub
    ''' <summary>
    ''' Copies the sub-group rows of group v1_1 with code v2_1 to the target level chosen by
    ''' number_halat, one write per row in dtab2.
    ''' </summary>
    Private Sub F_copy()


        Dim dt As New DataTable
        ' dtab1 holds the group row itself; F_4, F_6 and F_8 use its code_m in their target
        ' lookups.
        dtab1 = objDbfunctions.FunQry("SELECT * from groh_vabaste   where  code_m='" & v1_1 & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' dtab2 holds the sub-group rows that are copied. SourceCode reads their code_m, and their
        ' name_m becomes the new name.
        dtab2 = objDbfunctions.FunQry("SELECT * from zirgroh_vabaste   where  code_groh='" & v1_1 & "' and code_m='" & v2_1 & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        If dtab1.Rows.Count > 0 Then
            Select Case number_halat
                Case "F_2"
                    '//////////////// insert in kol_hasab
                    If dtab2.Rows.Count < 1 Then
                        Exit Sub
                    End If
                    ' The loop index is passed to the wrapper so that SourceCode reads the same
                    ' dtab2 row whose name is written.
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
                        ' This lookup puts the group code from dtab1 in code_k, while the write
                        ' itself goes under TargetParent.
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
                        dt = objDbfunctions.FunQry(" SELECT * from tafsili_hasab2   where code_g='" & g2 & "'and code_k='" & k2 & "' and code_m='" & m2 & "' and code_t='" & Val(dtab1.Rows(0)("code_m").ToString) & "' and code_t2='" & Val(dtab2.Rows(k)("code_m").ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Not (dt.Rows.Count > 1 And r4.Checked = True) Then
                            insert_t2(k, Trim(dtab2.Rows(k)("name_m").ToString))
                        Else
                            code_insert_t2 = Val(dtab2.Rows(k)("code_m").ToString)
                            update_t2(k, Trim(dtab2.Rows(k)("name_m").ToString))
                        End If
                    Next
                ' Sub-groups are copied into another group v1_2; the k/m/t1/t2 codes set below are
                ' not part of a level-5 key.
                Case "F_12"
                    If dtab2.Rows.Count < 1 Then
                        Exit Sub
                    End If
                    code_insert_k = k2
                    code_insert_m = m2
                    code_insert_t1 = t1_2
                    code_insert_t2 = t2_2

                    For kv2 As Integer = 0 To dtab2.Rows.Count - 1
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

#Region "copy rows"

    ''' <summary>
    ''' Runs sql on a new command from ClsFunction.setcon() and returns the result rows. It is also
    ''' used for update and insert statements, which just give an empty table.
    ''' </summary>
    Private Function QryTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim cmdq As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        ' values alternate name, value, name, value; an odd trailing item is skipped because the
        ' loop stops at Length - 2.
        For n As Integer = 0 To values.Length - 2 Step 2
            cmdq.Parameters.AddWithValue(CStr(values(n)), values(n + 1))
        Next
        Dim tb As New DataTable
        ' SqlDataAdapter.Fill opens a closed connection for the command and closes it again
        ' afterwards.
        Using da As New SqlClient.SqlDataAdapter(cmdq)
            da.Fill(tb)
        End Using
        Return tb
    End Function

    ''' <summary>Chart levels 1..4 (ledger, sub-ledger, detail 1, detail 2) and 5, a sub-group of a dependent group.</summary>
    Private ReadOnly LevelTable() As String = {"", "kol_hasab", "moein_hasab", "tafsili_hasab", "tafsili_hasab2", "zirgroh_vabaste"}
    ''' <summary>
    ''' Index 0 is the group column, which has no table of its own; entries 0..level-1 are the
    ''' parent key columns of a row at that level.
    ''' </summary>
    Private ReadOnly LevelCode() As String = {"code_g", "code_k", "code_m", "code_t", "code_t2", "code_m"}
    ''' <summary>
    ''' Name column per level, for example level 3 writes name_t.
    ''' </summary>
    Private ReadOnly LevelName() As String = {"", "name_k", "name_m", "name_t", "name_t2", "name_m"}

    ''' <summary>
    ''' The six set_data filters that every read and write in this region adds, filled in by
    ''' OrgValues.
    ''' </summary>
    Private Const OrgWhere As String = " salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    ''' <summary>
    ''' Puts the six filter parameter pairs first, then any extra pairs, in QryTable's name/value
    ''' layout.
    ''' </summary>
    Private Function OrgValues(ByVal ParamArray more() As Object) As Object()
        Dim l As New List(Of Object)(New Object() {"@salmali", set_data.id_salmali, "@code_a", set_data.code_a, "@code_sh", set_data.code_sh, "@code_b", set_data.code_b, "@code_da", set_data.code_da, "@code_dy", set_data.code_dy})
        l.AddRange(more)
        Return l.ToArray()
    End Function

    ''' <summary>WHERE text and values matching the parent key (g, k, m, t) of a row at level; level 5 matches the group v1_2.</summary>
    Private Function ParentWhere(ByVal level As Integer, ByVal parent() As Integer, ByVal values As List(Of Object)) As String
        ' A level-5 row has only the group as parent, so the parent array is ignored.
        If level = 5 Then
            values.AddRange(New Object() {"@p0", v1_2})
            Return " code_groh=@p0 "
        End If
        Dim w As String = ""
        ' For level 3 this builds "code_g=@p0 and code_k=@p1 and code_m=@p2 and " and adds
        ' parent(0..2) as @p0..@p2. Level must be at least 1.
        For n As Integer = 0 To level - 1
            w &= LevelCode(n) & "=@p" & n & " and "
            values.AddRange(New Object() {"@p" & n, parent(n)})
        Next
        ' Removes the last "and " (four characters), leaving a trailing space before the caller's
        ' " and ".
        Return w.Substring(0, w.Length - 4)
    End Function

    ''' <summary>
    ''' Writes account name under parent at level. An account of that code already there is renamed
    ''' when r4 (merge with existing accounts) is checked; otherwise the new account takes the next
    ''' free code. Returns the code written.
    ''' </summary>
    Private Function WriteRow(ByVal level As Integer, ByVal parent() As Integer, ByVal code As Integer, ByVal name As String, ByVal update As Boolean) As Integer
        ' The parameter list is built once and reused, so the @p parameters from ParentWhere and
        ' @code/@name serve the existence check, the update, the max query and the insert.
        Dim v As New List(Of Object)(OrgValues())
        Dim w As String = ParentWhere(level, parent, v) & " and " & OrgWhere
        Dim t As String = LevelTable(level)
        v.AddRange(New Object() {"@code", code, "@name", name})
        ' Looks for the code under the same parent and the same set_data filter only, so equal
        ' codes under other parents do not count.
        Dim exists As Boolean = QryTable("select " & LevelCode(level) & " from " & t & " where " & LevelCode(level) & "=@code and " & w, v.ToArray).Rows.Count > 0
        ' An existing account is renamed when update is requested or r4 is checked, and no new row
        ' is made.
        If exists And (update Or r4.Checked) Then
            QryTable("update " & t & " set " & LevelName(level) & "=@name where " & LevelCode(level) & "=@code and " & w, v.ToArray)
            Return code
        End If
        ' An update whose code is missing writes nothing and returns the code unchanged.
        If update Then Return code
        ' A taken code (with r4 unchecked) or a code of zero or less gets the next number under
        ' the parent. For example, if codes 1..4 exist and source code 3 is taken, the copy gets
        ' 5. With no rows, max is null, Val gives 0, and the code becomes 1.
        If exists Or code <= 0 Then
            code = CInt(Val(QryTable("select max(" & LevelCode(level) & ") from " & t & " where " & w, v.ToArray).Rows(0)(0).ToString)) + 1
            ' v ends with "@code", code, "@name", name, so Count - 3 is the value of @code, and
            ' the insert uses the new code.
            v(v.Count - 3) = code
        End If
        ' Sub-group rows have their own column set and no code_h, so they are inserted separately
        ' with @p0 as code_groh.
        If level = 5 Then
            QryTable("insert into zirgroh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt) values(@salmali,@code,@name,'',0,@code_a,@code_sh,@code_b,@code_da,@code_dy,@p0,@date)", _
                     v.Concat(New Object() {"@date", set_data.date_roze}).ToArray)
            Return code
        End If
        ' Five-part key with zeros below the written level; for level 2 it is {g, k, code, 0, 0},
        ' passed to code_hasab for code_h.
        Dim key(4) As Integer
        For n As Integer = 0 To level - 1
            key(n) = parent(n)
        Next
        key(level) = code
        Dim cols As String = "", vals As String = ""
        For n As Integer = 0 To level - 1
            ' Parent columns and their @p parameters line up in the same order as ParentWhere
            ' added them.
            cols &= LevelCode(n) & "," : vals &= "@p" & n & ","
        Next
        v.AddRange(New Object() {"@code_h", Form_tarif_hasab.code_hasab(key(0), key(1), key(2), key(3), key(4)), "@date", set_data.date_roze})
        QryTable("insert into " & t & "(salmali," & cols & LevelCode(level) & "," & LevelName(level) & ",code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt) values(@salmali," & vals & "@code,@name,@code_h,'',@code_a,@code_sh,@code_b,@code_da,@code_dy,@date)", v.ToArray)
        Return code
    End Function

    ''' <summary>The parent key of the target rows, from the target codes each case set (g2, code_insert_k/m/t1).</summary>
    Private Function TargetParent() As Integer()
        ' ParentWhere reads only the first level entries, so a ledger write uses just g2 and a
        ' detail-2 write uses all four.
        Return New Integer() {g2, code_insert_k, code_insert_m, code_insert_t1}
    End Function

    ''' <summary>Code of the i-th source row: E copies a detail-2 account (dtab1), F the sub-groups of a group (dtab2), G one sub-group (dtab1).</summary>
    Private Function SourceCode(ByVal i As Integer) As Integer
        ' The first letter of number_halat picks the table and column; G and any other letter read
        ' code_m from dtab1.
        Select Case Mid(number_halat, 1, 1)
            Case "E" : Return CInt(Val(dtab1.Rows(i)("code_t2").ToString))
            Case "F" : Return CInt(Val(dtab2.Rows(i)("code_m").ToString))
            Case Else : Return CInt(Val(dtab1.Rows(i)("code_m").ToString))
        End Select
    End Function

    Private Sub insert_kol(ByVal i As Integer, ByVal name As String)
        ' The source code is only a proposal; WriteRow may keep it, rename an existing row or
        ' choose the next free code.
        WriteRow(1, TargetParent(), SourceCode(i), name, False)
    End Sub
    Private Sub update_kol(ByVal i As Integer, ByVal name As String)
        ' update=True renames only an existing row with this code; it never inserts.
        WriteRow(1, TargetParent(), code_insert_k, name, True)
    End Sub
    Private Sub insert_moein(ByVal i As Integer, ByVal name As String)
        WriteRow(2, TargetParent(), SourceCode(i), name, False)
    End Sub
    Private Sub update_moein(ByVal i As Integer, ByVal name As String)
        WriteRow(2, TargetParent(), code_insert_m, name, True)
    End Sub
    Private Sub insert_t1(ByVal i As Integer, ByVal name As String)
        WriteRow(3, TargetParent(), SourceCode(i), name, False)
    End Sub
    Private Sub update_t1(ByVal i As Integer, ByVal name As String)
        WriteRow(3, TargetParent(), code_insert_t1, name, True)
    End Sub
    Private Sub insert_t2(ByVal i As Integer, ByVal name As String)
        WriteRow(4, TargetParent(), SourceCode(i), name, False)
    End Sub
    Private Sub update_t2(ByVal i As Integer, ByVal name As String)
        WriteRow(4, TargetParent(), code_insert_t2, name, True)
    End Sub
    Private Sub insert_v2(ByVal i As Integer, ByVal name As String)
        WriteRow(5, TargetParent(), SourceCode(i), name, False)
    End Sub
    Private Sub update_v2(ByVal i As Integer, ByVal name As String)
        ' Uses code_insert_v2 when it is above zero, otherwise code_insert_t2.
        WriteRow(5, TargetParent(), If(code_insert_v2 > 0, code_insert_v2, code_insert_t2), name, True)
    End Sub

    ''' <summary>
    ''' Copies the chart account srcKey (level = its length - 1) to level under parent, and with
    ''' its sub-accounts while the target has levels left below it.
    ''' </summary>
    Private Sub CopyTree(ByVal srcKey() As Integer, ByVal name As String, ByVal level As Integer, ByVal parent() As Integer, ByVal withChildren As Boolean)
        ' The written code can differ from the source code, so children are put under the returned
        ' code, not under srcKey's last entry.
        Dim code As Integer = WriteRow(level, parent, srcKey(srcKey.Length - 1), name, False)
        Dim srcLevel As Integer = srcKey.Length - 1
        ' Recursion stops at detail 2 on either side, since level 5 is a sub-group table rather
        ' than a child of detail 2.
        If Not withChildren Or level >= 4 Or srcLevel >= 4 Then Exit Sub
        Dim v As New List(Of Object)(OrgValues())
        ' srcKey has srcLevel+1 entries, exactly the parent columns of the next source level.
        Dim kids As DataTable = QryTable("select " & LevelCode(srcLevel + 1) & " as code, " & LevelName(srcLevel + 1) & " as name from " & LevelTable(srcLevel + 1) & " where " & ParentWhere(srcLevel + 1, srcKey, v) & " and " & OrgWhere, v.ToArray)
        ' Keeps the first level entries of parent and adds the new code, so parent needs at least
        ' level entries.
        Dim np(level) As Integer
        Array.Copy(parent, np, level)
        np(level) = code
        For Each r As DataRow In kids.Rows
            Dim ck As New List(Of Integer)(srcKey)
            ck.Add(CInt(Val(r("code").ToString)))
            ' Example: sub-ledger {g,k,m} written at level 2 under {g2,k2} as code c. Its detail-1
            ' rows go to level 3 under {g2,k2,c}, and their detail-2 rows go to level 4.
            CopyTree(ck.ToArray, r("name").ToString.Trim, level + 1, np, True)
        Next
    End Sub

    ''' <summary>
    ''' Copy of a chart account (A group g1, B ledger k1, C sub-ledger m1, D detail t1_1): the
    ''' state's number gives the target level (2/3 ledger, 4/5 sub-ledger, 6/7 detail 1, 8/9
    ''' detail 2, 12/13 sub-group of group t13). Odd states (r5, "account and its sub-accounts")
    ''' copy the account itself with its sub-accounts, even states copy its sub-accounts.
    ''' </summary>
    Private Sub CopyChart(ByVal kind As String, ByVal srcKey() As Integer)
        ' Ignores any state of another letter, so each of A_copy to D_copy can be called and only
        ' the matching one writes.
        If Mid(number_halat, 1, 2) <> kind & "_" Then Exit Sub
        Dim n As Integer = CInt(Val(Mid(number_halat, 3)))
        ' Worked values: 2/3→1, 4/5→2, 6/7→3, 8/9→4, and 12 or more→5. For example "C_7" gives
        ' (7-2)\2+1 = 3.
        Dim level As Integer = If(n >= 12, 5, (n - 2) \ 2 + 1)
        Dim parent() As Integer = {g2, k2, m2, t1_2}
        ' Keeps code_insert_ in line with the target parent for any wrapper called later.
        code_insert_k = k2 : code_insert_m = m2 : code_insert_t1 = t1_2
        Dim srcLevel As Integer = srcKey.Length - 1
        Dim v As New List(Of Object)(OrgValues())
        ' Odd numbers copy the account itself, so its own name is read first; a missing account
        ' ends the copy.
        If n Mod 2 = 1 Then
            Dim self As DataTable = QryTable("select " & LevelName(srcLevel) & " from " & LevelTable(srcLevel) & " where " & ParentWhere(srcLevel, srcKey, v) & " and " & LevelCode(srcLevel) & "=@me and " & OrgWhere, v.Concat(New Object() {"@me", srcKey(srcLevel)}).ToArray)
            If self.Rows.Count < 1 Then Exit Sub
            ' Sub-accounts are copied only for levels below 5, because a sub-group target has no
            ' children.
            CopyTree(srcKey, self.Rows(0)(0).ToString.Trim, level, parent, level < 5)
        Else
            ' Even numbers copy the direct children of the source, each one on its own at the
            ' target level without grandchildren.
            Dim kids As DataTable = QryTable("select " & LevelCode(srcLevel + 1) & " as code, " & LevelName(srcLevel + 1) & " as name from " & LevelTable(srcLevel + 1) & " where " & ParentWhere(srcLevel + 1, srcKey, v) & " and " & OrgWhere, v.ToArray)
            For Each r As DataRow In kids.Rows
                Dim ck As New List(Of Integer)(srcKey)
                ck.Add(CInt(Val(r("code").ToString)))
                CopyTree(ck.ToArray, r("name").ToString.Trim, level, parent, False)
            Next
        End If
    End Sub

    Private Sub A_copy()
        ' The source key length sets the source level: one code is a group, four codes are a
        ' detail-1 account.
        CopyChart("A", New Integer() {g1})
    End Sub
    Private Sub B_copy()
        CopyChart("B", New Integer() {g1, k1})
    End Sub
    Private Sub C_copy()
        CopyChart("C", New Integer() {g1, k1, m1})
    End Sub
    Private Sub D_copy()
        CopyChart("D", New Integer() {g1, k1, m1, t1_1})
    End Sub

#End Region

    ''' <summary>Empties the source and target accounts for the next copy.</summary>
    Private Sub reset()
        ' Clears the source and target text boxes t1..t14 and n1..n14 along with number_halat, so
        ' no state carries over into the next copy.
        For Each tb As Control In New Control() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, n1, n2, n3, n4, n5, n6, n7, n8, n9, n10, n11, n12, n13, n14}
            tb.Text = ""
        Next
        number_halat = ""
        t1.Focus()
    End Sub

End Class
