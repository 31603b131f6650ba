' Validates the form's code, name, start and end text, then either inserts a new sal_mali row for
' the current entity (the code_a to code_dy values) or updates an existing one. A new row is first
' prepared with seeding: four groh_vabaste groups, link rows in ertabat_groh_vabaste and
' moein_hasab flags, or the sabt_k* routines when the grid already holds rows, plus two pish_farz
' slots. After the insert, InsertCoding calls are chosen by the start year and
' set_narmafzar.NoeMali. All database work shares ClsFunction.setcon, and GetTable and RunCommand
' bind positional values to @p0, @p1 and so on; GetTable passes errors up, while RunCommand
' discards them. Each validation exit moves focus to the field at fault and shows no message.
Imports System.Data.SqlClient
Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save. Whether the trimmed code already exists in sal_mali for this entity
    ''' chooses the branch: an absent code means an insert with seeding, and an existing code means
    ''' an update. Every validation failure returns after focusing a control, so nothing is written
    ''' until all checks before the branch pass.
    ''' </summary>
    Sub sabt()
        ' Code and name must be non-blank after trimming, so text made only of spaces counts as
        ' empty.
        If Trim(TextBoxX1.Text) = "" Then
            TextBoxX1.Focus()
            Exit Sub
        End If

        If Trim(TextBoxX2.Text) = "" Then
            TextBoxX2.Focus()
            Exit Sub
        End If
        ' The start text must convert through shamsi_to_miliadi.tabdil into a value that IsDate
        ' accepts. The converted value is used only for this check and for the DateDiff at the
        ' end; the raw text is what gets stored.
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX3.Text))) Then
            TextBoxX3.Focus()
            Exit Sub
        End If
        ' The end text gets the same conversion check, and both checks must pass before the two
        ' texts are compared.
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX4.Text))) Then
            TextBoxX4.Focus()
            Exit Sub
        End If
        ' This compares strings character by character. For same-width text such as 1402/01/01 and
        ' 1402/12/29, the order follows year, then month, then day. An end that sorts before the
        ' start sends focus back to the start field.
        If Trim(TextBoxX4.Text) < Trim(TextBoxX3.Text) Then
            TextBoxX3.Focus()
            Exit Sub
        End If

        Dim dtek As New DataTable
        ' Lists the names of this entity's years whose payan is before the new start text, which
        ' is bound as @p0, ordered by code. The entity codes are spliced into the SQL text rather
        ' than bound.
        dtek = GetTable("SELECT name,code from sal_mali   where payan  < @p0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code", Trim(TextBoxX3.Text))
        ComboBox1.Items.Clear()
        If dtek.Rows.Count > 0 Then
            ' Each name is trimmed before it is added. ComboBox1 is cleared first, so repeated
            ' saves do not pile up entries.
            For i As Integer = 0 To dtek.Rows.Count - 1
                ComboBox1.Items.Add(Trim(dtek.Rows(i).Item(0).ToString))
            Next
            ' Setting SelectedIndex to Count - 1 selects the last name. Because of the ORDER BY,
            ' that is the year with the highest code among those ending before the new start.
            ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1
        End If

        ' Whenever the entity has any year at all, the combo text is then overwritten with the
        ' name of its highest-code year, whatever its dates. This text is saved as name_sal_gabl.
        ' Example: with years coded 1 and 2, ComboBox1 shows year 2's name even if the
        ' date-filtered list above came back empty.
        dtek = objDbfunctions.FunQry("SELECT *  from sal_mali   where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtek.Rows.Count > 0 Then
            ' The inner query finds the entity's highest code, and the outer query reads that
            ' row's name. Both queries repeat the same entity filter.
            dtek = objDbfunctions.FunQry("SELECT name from sal_mali where code in (select  max(code)  from sal_mali    where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If dtek.Rows.Count > 0 Then
                ComboBox1.Text = Trim(dtek.Rows(0).Item(0).ToString)
            End If
        End If
        ' Rejects a name that a different code of the same entity already uses. Saving a year
        ' under its own current name passes, because @p0 excludes its own code.
        dtek = GetTable("SELECT name from sal_mali  where code <>@p0 and name=@p1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text), Trim(TextBoxX2.Text))
        If dtek.Rows.Count > 0 Then
            TextBoxX2.Focus()
            Exit Sub
        End If

        ' This lookup decides the path: no row means a new year, and an existing row means an
        ' edit. sqlCmdefter is prepared here but used only on the edit path.
        dtek = GetTable("SELECT code from sal_mali  where code =@p0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX1.Text))
        Dim sqlCmdefter As New SqlCommand

        sqlCmdefter.Connection = ClsFunction.setcon
        Dim dtek1 As New DataTable
        If dtek.Rows.Count < 1 Then

            ' Any other year of the entity ending on or after the new start blocks the insert, so
            ' a new year must start after every existing year's payan. Example: an existing year
            ' ending 1402/12/29 rejects a start of 1402/12/29 but allows 1403/01/01.
            dtek1 = GetTable("SELECT payan from sal_mali   where payan >=@p0 and code <> @p1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", Trim(TextBoxX3.Text), Trim(TextBoxX1.Text))
            If dtek1.Rows.Count > 0 Then
                TextBoxX3.Focus()
                Exit Sub
            End If
            ' An empty grid selects the first-time seeding below: sabt_khaliDeh or sabt_khaliSh,
            ' then the fixed groups and links. A grid with rows selects sabt_kDeh or sabt_kSh
            ' instead. NoeMali 3 picks the Deh routine in both cases.
            If DataGridView1.Rows.Count < 1 Then
                If set_narmafzar.NoeMali = 3 Then
                    sabt_khaliDeh()
                Else
                    sabt_khaliSh()
                End If

                ' Four groh_vabaste rows follow, with code_m 1 to 4 and fixed names. All are tied
                ' to the new code and have gofl set to False. Each insert has its own empty Catch,
                ' so a failing one is skipped and the rest still run.
                Dim sqlCmd1 As New SqlCommand

                sqlCmd1.Connection = ClsFunction.setcon
                sqlCmd1.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                sqlCmd1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                sqlCmd1.Parameters.AddWithValue("@code_m", 1)
                sqlCmd1.Parameters.AddWithValue("@name_m", Trim("اشخاص حقیقی"))
                sqlCmd1.Parameters.AddWithValue("@sharh", "")
                sqlCmd1.Parameters.AddWithValue("@gofl", False)
                ' These rows take their entity codes from set_data, while the lookups above filter
                ' on the form's own code_a to code_dy values.
                sqlCmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
                sqlCmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                sqlCmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
                sqlCmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
                sqlCmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Try
                    sqlCmd1.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                Dim sqlCmd2 As New SqlCommand

                sqlCmd2.Connection = ClsFunction.setcon
                sqlCmd2.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                sqlCmd2.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                sqlCmd2.Parameters.AddWithValue("@code_m", 2)
                sqlCmd2.Parameters.AddWithValue("@name_m", Trim("اشخاص حقوقی"))
                sqlCmd2.Parameters.AddWithValue("@sharh", "")
                sqlCmd2.Parameters.AddWithValue("@gofl", False)
                sqlCmd2.Parameters.AddWithValue("@code_a", set_data.code_a)
                sqlCmd2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                sqlCmd2.Parameters.AddWithValue("@code_b", set_data.code_b)
                sqlCmd2.Parameters.AddWithValue("@code_da", set_data.code_da)
                sqlCmd2.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Try
                    sqlCmd2.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                Dim sqlCmd3 As New SqlCommand

                sqlCmd3.Connection = ClsFunction.setcon
                sqlCmd3.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                sqlCmd3.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                sqlCmd3.Parameters.AddWithValue("@code_m", 3)
                sqlCmd3.Parameters.AddWithValue("@name_m", Trim("ادارات و سازمانها"))
                sqlCmd3.Parameters.AddWithValue("@sharh", "")
                sqlCmd3.Parameters.AddWithValue("@gofl", False)
                sqlCmd3.Parameters.AddWithValue("@code_a", set_data.code_a)
                sqlCmd3.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                sqlCmd3.Parameters.AddWithValue("@code_b", set_data.code_b)
                sqlCmd3.Parameters.AddWithValue("@code_da", set_data.code_da)
                sqlCmd3.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Try
                    sqlCmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try


                Dim sqlCmd4 As New SqlCommand

                sqlCmd4.Connection = ClsFunction.setcon
                sqlCmd4.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                sqlCmd4.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                sqlCmd4.Parameters.AddWithValue("@code_m", 4)
                sqlCmd4.Parameters.AddWithValue("@name_m", Trim("کارکنان"))
                sqlCmd4.Parameters.AddWithValue("@sharh", "")
                sqlCmd4.Parameters.AddWithValue("@gofl", False)
                sqlCmd4.Parameters.AddWithValue("@code_a", set_data.code_a)
                sqlCmd4.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                sqlCmd4.Parameters.AddWithValue("@code_b", set_data.code_b)
                sqlCmd4.Parameters.AddWithValue("@code_da", set_data.code_da)
                sqlCmd4.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Try
                    sqlCmd4.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ' For NoeMali 3, each of the four groups is linked to three accounts under code_g
                ' 8 and code_k 15, giving twelve rows. code_h joins code_g, code_k and a
                ' three-digit code_m: 8, 15 and 1 give 815001. Only @p0, the year code, is bound;
                ' the set_data codes are spliced into the text.
                If set_narmafzar.NoeMali = 3 Then
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'1','8','15','1','0','0','1','815001','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'1','8','15','2','0','0','1','815002','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'1','8','15','3','0','0','1','815003','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))
                    ' From here the same three accounts repeat for group 2, and then for groups 3
                    ' and 4. Only code_groh changes between blocks of three.
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'2','8','15','1','0','0','1','815001','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'2','8','15','2','0','0','1','815002','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'2','8','15','3','0','0','1','815003','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'3','8','15','1','0','0','1','815001','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'3','8','15','2','0','0','1','815002','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'3','8','15','3','0','0','1','815003','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'4','8','15','1','0','0','1','815001','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'4','8','15','2','0','0','1','815002','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'4','8','15','3','0','0','1','815003','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", Trim(TextBoxX1.Text))


                    ' GetTable is used here only to run the update; the table it fills has no rows
                    ' and is dropped. Unlike a RunCommand failure, an error here propagates out of
                    ' sabt, after the groups and links above have been inserted.
                    GetTable(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='8' and code_m='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=@p0", Trim(TextBoxX1.Text))
                    GetTable(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='8'and code_m='2' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=@p0 ", Trim(TextBoxX1.Text))
                    GetTable(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='8'and code_m='3'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=@p0", Trim(TextBoxX1.Text))

                ElseIf set_narmafzar.NoeMali <> 4 Then
                    ' Any NoeMali other than 3 and 4 gets the same twelve links under code_g 9, so
                    ' 9, 15 and 2 give 915002. These rows carry '0' for every entity code instead
                    ' of the set_data codes. NoeMali 4 gets neither set of links nor the flag
                    ' updates.
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'1','9','15','1','0','0','1','915001','0','0','0','0','0')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'1','9','15','2','0','0','1','915002','0','0','0','0','0')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'1','9','15','3','0','0','1','915003','0','0','0','0','0')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'2','9','15','1','0','0','1','915001','0','0','0','0','0')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'2','9','15','2','0','0','1','915002','0','0','0','0','0')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'2','9','15','3','0','0','1','915003','0','0','0','0','0')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'3','9','15','1','0','0','1','915001','0','0','0','0','0')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'3','9','15','2','0','0','1','915002','0','0','0','0','0')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'3','9','15','3','0','0','1','915003','0','0','0','0','0')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'4','9','15','1','0','0','1','915001','0','0','0','0','0')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'4','9','15','2','0','0','1','915002','0','0','0','0','0')", Trim(TextBoxX1.Text))
                    RunCommand(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@p0,'4','9','15','3','0','0','1','915003','0','0','0','0','0')", Trim(TextBoxX1.Text))

                    ' Flags the three code_m rows under code_g 9 and code_k 15 for this year,
                    ' matching the links just inserted. These filters use the set_data entity
                    ' codes, while the links above were written with zeros.
                    GetTable(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='9' and code_m='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=@p0", Trim(TextBoxX1.Text))
                    GetTable(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='9'and code_m='2' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=@p0 ", Trim(TextBoxX1.Text))
                    GetTable(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='9'and code_m='3'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=@p0", Trim(TextBoxX1.Text))
                End If

            Else
                ' When the grid has rows, seeding goes to sabt_kDeh or sabt_kSh. Any exception
                ' from them is discarded, so the save still goes on to the slots and the sal_mali
                ' insert.
                Try

                    If set_narmafzar.NoeMali = 3 Then
                        sabt_kDeh()
                    Else
                        sabt_kSh()
                    End If
                Catch ex As Exception

                End Try
            End If
            ' Runs on both seeding paths, before the sal_mali row for this code exists.
            AddLegalSlots(Trim(TextBoxX1.Text))
            Dim sqlCmd As New SqlCommand

            sqlCmd.Connection = ClsFunction.setcon
            ' This insert runs after the seeding, outside any transaction. If it fails, the groups
            ' and links above remain; the failure is shown and the save stops.
            sqlCmd.CommandText = "insert into sal_mali(code,name,shoro,payan,name_sal_gabl,code_a,code_sh,code_b,code_da,code_dy)values(@code,@name,@shoro,@payan,@name_sal_gabl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            ' The stored values are the trimmed texts, with dates kept exactly as typed rather
            ' than converted. name_sal_gabl takes the combo text set during validation.
            sqlCmd.Parameters.AddWithValue("@code", Trim(TextBoxX1.Text))
            sqlCmd.Parameters.AddWithValue("@name", Trim(TextBoxX2.Text))
            sqlCmd.Parameters.AddWithValue("@shoro", Trim(TextBoxX3.Text))
            sqlCmd.Parameters.AddWithValue("@payan", Trim(TextBoxX4.Text))
            sqlCmd.Parameters.AddWithValue("@name_sal_gabl", Trim(ComboBox1.Text))
            sqlCmd.Parameters.AddWithValue("@code_a", code_a)
            sqlCmd.Parameters.AddWithValue("@code_sh", code_sh)
            sqlCmd.Parameters.AddWithValue("@code_b", code_b)
            sqlCmd.Parameters.AddWithValue("@code_da", code_da)
            sqlCmd.Parameters.AddWithValue("@code_dy", code_dy)

            Try
                sqlCmd.ExecuteNonQuery()
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
                Exit Sub
            End Try

            ' The start text's first four characters choose the coding set, so 1402/01/01 gives
            ' 1402. For NoeMali 3, the years 1393 to 1395 are handled in this block. A start of
            ' 1392, or any year outside these lists, gets no InsertCoding call.
            If set_narmafzar.NoeMali = 3 Then
                If Mid(TextBoxX3.Text, 1, 4) = "1392" Then

                End If

                If Mid(TextBoxX3.Text, 1, 4) = "1393" Then
                    InsertCoding("1393")

                End If

                If Mid(TextBoxX3.Text, 1, 4) = "1394" Then

                    InsertCoding("1394")
                End If
                If Mid(TextBoxX3.Text, 1, 4) = "1395" Then

                    InsertCoding("1395")
                End If

            End If
            ' From 1396 to 1398, NoeMali 3 gets the plain year key, 1 and 5 get the Sha key, 5
            ' also gets Sho, and 2 gets nothing. From 1399 on, 1 and 2 get Sha and 5 gets only
            ' Sho. Example: NoeMali 5 with start 1397/01/01 calls InsertCoding("Sha1397") and then
            ' InsertCoding("Sho1397").
            If set_narmafzar.NoeMali = 3 Or set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 5 Or set_narmafzar.NoeMali = 2 Then

                If Mid(TextBoxX3.Text, 1, 4) = "1396" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1396")
                    End If
                    If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 5 Then
                        InsertCoding("Sha1396")
                    End If
                    If set_narmafzar.NoeMali = 5 Then
                        InsertCoding("Sho1396")

                    End If
                End If


                If Mid(TextBoxX3.Text, 1, 4) = "1397" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1397")
                    End If

                    If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 5 Then
                        InsertCoding("Sha1397")

                    End If
                    If set_narmafzar.NoeMali = 5 Then

                        InsertCoding("Sho1397")
                    End If
                End If
                If Mid(TextBoxX3.Text, 1, 4) = "1398" Then


                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1398")


                    End If
                    If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 5 Then
                        InsertCoding("Sha1398")


                    End If
                    If set_narmafzar.NoeMali = 5 Then

                        InsertCoding("Sho1398")
                    End If
                End If
                ' From 1399, NoeMali 2 joins 1 for the Sha key, and NoeMali 5 no longer receives
                ' it.
                If Mid(TextBoxX3.Text, 1, 4) = "1399" Then

                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1399")

                    End If

                    If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 2 Then

                        InsertCoding("Sha1399")
                    End If
                    If set_narmafzar.NoeMali = 5 Then

                        InsertCoding("Sho1399")
                    End If

                End If
                If Mid(TextBoxX3.Text, 1, 4) = "1400" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1400")

                    End If

                    If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 2 Then

                        InsertCoding("Sha1400")
                    End If
                    If set_narmafzar.NoeMali = 5 Then

                        InsertCoding("Sho1400")
                    End If
                End If
                If Mid(TextBoxX3.Text, 1, 4) = "1401" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1401")

                    End If

                    If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 2 Then

                        InsertCoding("Sha1401")
                    End If
                    If set_narmafzar.NoeMali = 5 Then

                        InsertCoding("Sho1401")
                    End If
                End If
                If Mid(TextBoxX3.Text, 1, 4) = "1402" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1402")

                    End If

                    If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 2 Then

                        InsertCoding("Sha1402")
                    End If
                    ' For NoeMali 5 in 1402 and 1403, the key depends on Fensaro.set_data.shorab:
                    ' "0" gives Sho1402, "1" gives ShoB1402, and any other value gives no coding
                    ' for that type.
                    If set_narmafzar.NoeMali = 5 And Fensaro.set_data.shorab = "0" Then

                        InsertCoding("Sho1402")
                    End If
                    If set_narmafzar.NoeMali = 5 And Fensaro.set_data.shorab = "1" Then

                        InsertCoding("ShoB1402")
                    End If

                End If
                If Mid(TextBoxX3.Text, 1, 4) = "1403" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1403")

                    End If

                    If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 2 Then

                        InsertCoding("Sha1403")
                    End If
                    If set_narmafzar.NoeMali = 5 And Fensaro.set_data.shorab = "0" Then

                        InsertCoding("Sho1403")
                    End If
                    If set_narmafzar.NoeMali = 5 And Fensaro.set_data.shorab = "1" Then

                        InsertCoding("ShoB1403")
                    End If

                End If

            End If


            ' db_show and new1 run only after the sal_mali insert succeeds. An insert error exits
            ' before them, leaving the entered values on the form.
            db_show()
            new1()
        Else


            Dim dtek9 As New DataTable
            ' Edit path. It looks for sanad1 rows of this entity whose salmali equals the numeric
            ' value of the code text, which Val gives; for example, "5" becomes 5.
            dtek9 = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Val(TextBoxX1.Text) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            ' With no sanad1 rows, the name and both dates may change. Once any sanad1 row exists,
            ' only the name changes, so the stored dates of that year stay as they were.
            If dtek9.Rows.Count < 1 Then

                With sqlCmdefter
                    .CommandText = " update sal_mali set name=@name ,shoro=@shoro,payan=@payan where code=@code and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    .CommandType = CommandType.Text

                    ' Values are bound by name after the text is set, while the entity codes stay
                    ' spliced into the WHERE clause.
                    sqlCmdefter.Parameters.AddWithValue("@name", TextBoxX2.Text)
                    sqlCmdefter.Parameters.AddWithValue("@shoro", TextBoxX3.Text)
                    sqlCmdefter.Parameters.AddWithValue("@payan", TextBoxX4.Text)
                    sqlCmdefter.Parameters.AddWithValue("@code", TextBoxX1.Text)

                End With
                Try
                    ' A failed update shows the database message and returns before db_show and
                    ' new1.
                    sqlCmdefter.ExecuteNonQuery()
                Catch ex1 As Exception
                    System.Windows.Forms.MessageBox.Show(ex1.Message)
                    Exit Sub
                End Try
            Else
                With sqlCmdefter
                    ' The name-only update uses the same code and entity filter, so exactly the
                    ' rows the existence check found are renamed.
                    .CommandText = " update sal_mali set name=@name  where code=@code and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    .CommandType = CommandType.Text

                    sqlCmdefter.Parameters.AddWithValue("@name", TextBoxX2.Text)
                    sqlCmdefter.Parameters.AddWithValue("@code", TextBoxX1.Text)

                End With
                Try
                    sqlCmdefter.ExecuteNonQuery()

                Catch ex As Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                    Exit Sub
                End Try

            End If
            ' Both successful edit outcomes end with the same db_show and new1 calls as the insert
            ' path.
            db_show()
            new1()
        End If
        Try
            If DateDiff("d", shamsi_to_miliadi.tabdil(Trim(TextBoxX3.Text)), shamsi_to_miliadi.tabdil(Trim(TextBoxX4.Text))) < 364 Then

            End If
            If DateDiff("d", shamsi_to_miliadi.tabdil(Trim(TextBoxX3.Text)), shamsi_to_miliadi.tabdil(Trim(TextBoxX4.Text))) > 364 Then

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon)
        ' A call with no extra values binds nothing, because the range 0 to -1 is empty.
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Dim dt As New DataTable
        Try
            ' SqlDataAdapter.Fill opens the connection if it is closed and restores its previous
            ' state. For an UPDATE, Fill executes the statement and leaves dt with no rows.
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        Catch ex As Exception
            ' Errors are rethrown unchanged, so callers such as sabt receive them; no message is
            ' shown here.
            Throw
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' The year's legal-action pair of slots (r 13 and 14), beside the returned-cheques pair (r 7 and
    ''' 8), which the accounting's returned-cheques voucher reads by name. Every year the window makes
    ''' gets them, in the group of the year's cheque slots (8 for a village, 9 otherwise).
    ''' </summary>
    Private Sub AddLegalSlots(ByVal salmali As Object)
        ' The group is 8 for NoeMali 3 and 9 otherwise. Each slot's code_h joins the group, code_k
        ' and 004. Example: NoeMali 3 gives r 13 with code_k 15 and code_h 815004, and r 14 with
        ' code_k 16 and code_h 816004.
        Dim g As Integer = If(set_narmafzar.NoeMali = 3, 8, 9)
        For Each h As String() In {New String() {"13", "15", "اسناد حقوقی"}, New String() {"14", "16", "طرف اسناد حقوقی"}}
            ' Eleven values bind @p0 to @p10 in order, while code_m 4 and code_t 0 are literals in
            ' the text. Entity codes come from the form's code_a to code_dy. Because RunCommand
            ' discards errors, a failed slot insert does not stop the save.
            RunCommand("insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@p0,@p1,@p2,@p3,@p4,@p5,4,0,@p6,@p7,@p8,@p9,@p10)", salmali, CInt(h(0)), g & h(1) & "004", h(2), g, CInt(h(1)), code_a, code_sh, code_b, code_da, code_dy)
        Next
    End Sub

    ''' <summary>
    ''' Binds values the same way as GetTable, but for statements that return no rows. Every
    ''' exception from ExecuteNonQuery is swallowed, so the caller cannot tell whether anything was
    ''' written.
    ''' </summary>
    Private Sub RunCommand(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

End Class
