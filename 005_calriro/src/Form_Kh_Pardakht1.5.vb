' Picks and records cheque numbers for the selected payment row in DataGridView1, working on the
' moror_dasta_chek table. Rows are matched by five account codes, which are passed in or read from
' grid cells 11 to 15, together with the current set_data values. max_sh_chek reads a
' PishnahadChek mode from dasta_chek and chooses a free number (vazeat 0 or null) by that mode. It
' then releases the number held in grid cell 4 and, when sh is True, marks the chosen number with
' vazeat 3 and writes it back into cell 4. Sabt_sh_chek runs the same release-then-mark pair on
' the number already in cell 4, so the stored amount (cell 3) and date (cell 5) follow the grid.
' set_data.con is opened if closed before these updates run.
Option Compare Text

Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Fensaro
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    Public chek As Boolean
    ''' <summary>
    ''' Gate for the claiming update in max_sh_chek. When False, the chosen number is still
    ''' returned, but it is neither marked with vazeat 3 nor written into grid cell 4, even though
    ''' the release of the old number has already run.
    ''' </summary>
    Private sh As Boolean


    ''' <summary>
    ''' Returns the cheque number chosen for the account given by the five codes, or 0 when none is
    ''' found or the claim fails. Besides choosing, it changes data: the number in the current row's
    ''' cell 4 is released and the chosen one is claimed.
    ''' </summary>
    Public Function max_sh_chek(ByVal code_g As Integer, ByVal code_k As Integer, ByVal code_m As Integer, ByVal code_t As Integer, ByVal code_t2 As Integer) As Decimal
        If set_data.name_shercat <> "سازمان نمونه" Then
        End If

        ' Stays 0 when dasta_chek has no row for the account or its mode is not 0, 1 or 2. The
        ' release and claim below still run in that case, with the claim sent for sh_chek 0.
        Dim i As Decimal = 0
        Try
            Dim sql As String
            Dim chek_fensaro_q As New DataTable
            ' The mode lookup and every select below filter on the same five codes plus
            ' set_data.id_salmali and the other set_data codes, all concatenated into the SQL
            ' text.
            sql = "select PishnahadChek from dasta_chek  where  code_g ='" & code_g & "'  and  code_k ='" & code_k & "'and code_m ='" & code_m & "' and  code_t ='" & code_t & "'  and  code_t2 ='" & code_t2 & "'  and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            chek_fensaro_q = modPublic.objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
            If chek_fensaro_q.Rows.Count > 0 Then
                ' Mode 0 takes the smallest free number regardless of code_d. For example, free
                ' numbers 1003 in code_d 2 and 1001 in code_d 5 give 1001.
                If chek_fensaro_q.Rows(0).Item(0) = 0 Then
                    sql = " SELECT min(sh_chek)  FROM moror_dasta_chek where  code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "' and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "'  and  code_t2b ='" & code_t2 & "'  and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (vazeat=0 or vazeat is null)"
                    i = Val(modPublic.objDbfunctions.FunQry(sql, ClsFunction.DataType.Int64).ToString)
                End If
                ' Mode 1 takes the smallest free number within the lowest code_d that still has a
                ' free number. With the same data as above this gives 1003, because code_d 2 is
                ' considered first.
                If chek_fensaro_q.Rows(0).Item(0) = 1 Then

                    sql = " SELECT min(sh_chek)  FROM moror_dasta_chek where  code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "' and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "'  and  code_t2b ='" & code_t2 & "'  and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (vazeat=0 or vazeat is null) and code_d=(SELECT MIN(code_d) FROM moror_dasta_chek where code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "' and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "'  and  code_t2b ='" & code_t2 & "'  and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (vazeat=0 or vazeat is null))"
                    i = Val(modPublic.objDbfunctions.FunQry(sql, ClsFunction.DataType.Int64).ToString)
                End If
                ' Mode 2 continues after the last cheque used in sanad2. The newest sanad2 row
                ' with chek='1' gives the last used number, its code_d is looked up, and the first
                ' free number after it in (code_d, sh_chek) order is taken.
                If chek_fensaro_q.Rows(0).Item(0) = 2 Then
                    Try

                        Dim table_sanad As New DataTable
                        Dim table_saasan_az As New DataTable
                        Dim table_z_az As New DataTable
                        ' Ordering by code_s and then r, both descending, puts the newest
                        ' cheque-bearing row first. The shomare > 0 filter excludes rows with no
                        ' positive number.
                        table_sanad = modPublic.objDbfunctions.FunQry("select shomare ,code_s , r from sanad2  where shomare >0 and code_g ='" & code_g & "'  and  code_k ='" & code_k & "' and code_m ='" & code_m & "' and  code_t ='" & code_t & "'  and  code_t2 ='" & code_t2 & "' and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and chek='1' order by code_s DESC ,r DESC ", ClsFunction.DataType.DataTable)

                        ' Rows(0) throws when sanad2 has no matching row, which sends control to
                        ' the fallback in the Catch.
                        table_saasan_az = modPublic.objDbfunctions.FunQry("select code_d from  moror_dasta_chek where sh_chek = '" & table_sanad.Rows(0).Item(0).ToString & "'  and code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "' and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "'  and  code_t2b ='" & code_t2 & "'  and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        ' If the last used number is 1010 in code_d 7, a free 1012 in code_d 7 is
                        ' taken before a free 1001 in code_d 8. Free numbers below 1010 in code_d
                        ' 7 are skipped.
                        table_z_az = modPublic.objDbfunctions.FunQry("select sh_chek from moror_dasta_chek where (code_d > '" & table_saasan_az.Rows(0).Item(0).ToString & "'  or( code_d = '" & table_saasan_az.Rows(0).Item(0).ToString & "' and  sh_chek > '" & table_sanad.Rows(0).Item(0).ToString & "')) and code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "' and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "'  and  code_t2b ='" & code_t2 & "'  and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and ( vazeat =0 or vazeat is null) order by  code_d, sh_chek  ", ClsFunction.DataType.DataTable)
                        ' An empty result, meaning no free number lies after the last used one,
                        ' throws here and falls back as well.
                        i = CDec(table_z_az.Rows(0).Item(0).ToString)
                    Catch ex As Exception
                        ' Fallback when a mode 2 lookup fails: the free numbers are queried in
                        ' (code_d, sh_chek) order, and FunQry's Int64 result is passed through
                        ' Val, so a non-numeric result becomes 0.
                        i = Val(modPublic.objDbfunctions.FunQry(" SELECT (sh_chek) FROM moror_dasta_chek where  code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "' and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "'  and  code_t2b ='" & code_t2 & "'  and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (vazeat=0 or vazeat is null) order by  code_d,sh_chek  ", ClsFunction.DataType.Int64).ToString)
                    End Try
                End If
            End If
            Try
                ' Release step: puts the number currently in cell 4 of the selected row back to
                ' vazeat 0 and clears its amount, date and recipient fields. This returns the
                ' row's old cheque to the free pool before the new one is claimed.
                Dim command As New SqlCommand ' command Class
                command.Connection = ClsFunction.setcon()
                command.CommandText = " update moror_dasta_chek set vazeat=@vazeat,mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,code_t2_dar=@code_t2_dar,code_a=@code_a,code_sh=@code_sh,code_b=@code_b,code_da=@code_da,code_dy=@code_dy   where code_gb =@code_gb  and  code_kb =@code_kb and code_mb =@code_mb and  code_tb =@code_tb and  code_t2b =@code_t2b   and sh_chek=@sh_chek and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                command.CommandType = CommandType.Text
                command.Parameters.AddWithValue("@vazeat", "0")
                command.Parameters.AddWithValue("@mablag", 0)
                command.Parameters.AddWithValue("@date_ch", 0)
                command.Parameters.AddWithValue("@code_dar", 0)
                command.Parameters.AddWithValue("@name_dar", 0)
                command.Parameters.AddWithValue("@code_g_dar", 0)
                command.Parameters.AddWithValue("@code_k_dar", 0)
                command.Parameters.AddWithValue("@code_m_dar", 0)
                command.Parameters.AddWithValue("@code_t_dar", 0)
                command.Parameters.AddWithValue("@code_t2_dar", 0)
                command.Parameters.AddWithValue("@code_a", set_data.code_a)
                command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                command.Parameters.AddWithValue("@code_b", set_data.code_b)
                command.Parameters.AddWithValue("@code_da", set_data.code_da)
                command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                command.Parameters.AddWithValue("@code_gb", CStr(code_g))
                command.Parameters.AddWithValue("@code_kb", CStr(code_k))
                command.Parameters.AddWithValue("@code_mb", CStr(code_m))
                command.Parameters.AddWithValue("@code_tb", CStr(code_t))
                command.Parameters.AddWithValue("@code_t2b", CStr(code_t2))
                ' If no row is selected, reading CurrentRow throws here. The outer Catch swallows
                ' it, and the chosen number is returned without either update running.
                command.Parameters.AddWithValue("@sh_chek", CStr(Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)))

                Try
                    ' If this release throws, nothing is issued and 0 is returned.
                    If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
                    command.ExecuteNonQuery()
                Catch ex As Exception
                    Return 0
                End Try
                ' Claim step: marks the chosen number with vazeat 3, copies the amount from cell 3
                ' and the trimmed date from cell 5, and blanks the recipient fields. The number
                ' was chosen before the release ran, so the choice reflects the free numbers as
                ' they stood before this call.
                Dim comand As New SqlCommand ' command Class
                comand.Connection = ClsFunction.setcon()
                comand.CommandText = " update moror_dasta_chek set vazeat=@vazeat,mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,code_t2_dar=@code_t2_dar,code_a=@code_a,code_sh=@code_sh,code_b=@code_b,code_da=@code_da,code_dy=@code_dy   where code_gb =@code_gb  and  code_kb =@code_kb and code_mb =@code_mb and  code_tb =@code_tb and  code_t2b =@code_t2b   and sh_chek=@sh_chek and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

                comand.CommandType = CommandType.Text
                comand.Parameters.AddWithValue("@vazeat", "3")
                comand.Parameters.AddWithValue("@mablag", Val(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                comand.Parameters.AddWithValue("@date_ch", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                comand.Parameters.AddWithValue("@code_dar", "")
                comand.Parameters.AddWithValue("@name_dar", "")
                comand.Parameters.AddWithValue("@code_g_dar", 0)
                comand.Parameters.AddWithValue("@code_k_dar", 0)
                comand.Parameters.AddWithValue("@code_m_dar", 0)
                comand.Parameters.AddWithValue("@code_t_dar", 0)
                comand.Parameters.AddWithValue("@code_t2_dar", 0)
                comand.Parameters.AddWithValue("@code_a", set_data.code_a)
                comand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                comand.Parameters.AddWithValue("@code_b", set_data.code_b)
                comand.Parameters.AddWithValue("@code_da", set_data.code_da)
                comand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                comand.Parameters.AddWithValue("@code_gb", CStr(code_g))
                comand.Parameters.AddWithValue("@code_kb", CStr(code_k))
                comand.Parameters.AddWithValue("@code_mb", CStr(code_m))
                comand.Parameters.AddWithValue("@code_tb", CStr(code_t))
                comand.Parameters.AddWithValue("@code_t2b", CStr(code_t2))
                comand.Parameters.AddWithValue("@sh_chek", CStr(i))
                Try
                    If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
                    ' Only with sh True is the claim executed and the grid updated. The release
                    ' above has already run either way, so with sh False the old number is freed
                    ' and nothing takes its place.
                    If sh = True Then
                        comand.ExecuteNonQuery()

                        ' Writing i into cell 4 makes the next release, whether from this method
                        ' or Sabt_sh_chek, target the newly claimed number.
                        Me.DataGridView1.CurrentRow.Cells(4).Value = i

                    End If
                Catch ex As Exception
                    ' A failed claim makes the method return 0, although the release has already
                    ' taken effect.
                    i = 0
                End Try
            Catch EX As Exception

            End Try
        Catch ex As Exception

        End Try

        Return i
    End Function

    ''' <summary>
    ''' Re-records the current row's cheque. The number in cell 4, for the account in cells 11 to
    ''' 15, is first reset to vazeat 0 with cleared fields, then set to vazeat 3 with the amount
    ''' from cell 3 and the date from cell 5. There is no Return, so the result is 0 on every path,
    ''' and a failure of either update is swallowed without stopping the other.
    ''' </summary>
    Public Function Sabt_sh_chek() As Decimal
        Try

            Try
                Dim command As New SqlCommand ' command Class
                command.Connection = ClsFunction.setcon()
                command.CommandText = " update moror_dasta_chek set vazeat=@vazeat,mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,code_t2_dar=@code_t2_dar,code_a=@code_a,code_sh=@code_sh,code_b=@code_b,code_da=@code_da,code_dy=@code_dy  where code_gb =@code_gb  and  code_kb =@code_kb and code_mb =@code_mb and  code_tb =@code_tb and  code_t2b =@code_t2b   and sh_chek=@sh_chek and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                command.CommandType = CommandType.Text
                command.Parameters.AddWithValue("@vazeat", "0")
                command.Parameters.AddWithValue("@mablag", 0)
                command.Parameters.AddWithValue("@date_ch", 0)
                command.Parameters.AddWithValue("@code_dar", 0)
                command.Parameters.AddWithValue("@name_dar", 0)
                command.Parameters.AddWithValue("@code_g_dar", 0)
                command.Parameters.AddWithValue("@code_k_dar", 0)
                command.Parameters.AddWithValue("@code_m_dar", 0)
                command.Parameters.AddWithValue("@code_t_dar", 0)
                command.Parameters.AddWithValue("@code_t2_dar", 0)
                command.Parameters.AddWithValue("@code_a", set_data.code_a)
                command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                command.Parameters.AddWithValue("@code_b", set_data.code_b)
                command.Parameters.AddWithValue("@code_da", set_data.code_da)
                command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                ' Val turns non-numeric text into 0 and CStr sends the result as text, as
                ' max_sh_chek does with its codes, so a blank cell is sent as "0".
                command.Parameters.AddWithValue("@code_gb", CStr(Val(DataGridView1.CurrentRow.Cells(11).Value.ToString)))
                command.Parameters.AddWithValue("@code_kb", CStr(Val(DataGridView1.CurrentRow.Cells(12).Value.ToString)))
                command.Parameters.AddWithValue("@code_mb", CStr(Val(DataGridView1.CurrentRow.Cells(13).Value.ToString)))
                command.Parameters.AddWithValue("@code_tb", CStr(Val(DataGridView1.CurrentRow.Cells(14).Value.ToString)))
                command.Parameters.AddWithValue("@code_t2b", CStr(Val(DataGridView1.CurrentRow.Cells(15).Value.ToString)))
                command.Parameters.AddWithValue("@sh_chek", CStr(Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)))
                Try
                    If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
                    command.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                ' Claim step for the same number. Unlike max_sh_chek, it runs regardless of sh and
                ' leaves cell 4 untouched, since the number does not change.
                Dim comand As New SqlCommand ' command Class
                comand.Connection = ClsFunction.setcon()
                comand.CommandText = " update moror_dasta_chek set vazeat=@vazeat,mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,code_t2_dar=@code_t2_dar,code_a=@code_a,code_sh=@code_sh,code_b=@code_b,code_da=@code_da,code_dy=@code_dy   where code_gb =@code_gb  and  code_kb =@code_kb and code_mb =@code_mb and  code_tb =@code_tb and  code_t2b =@code_t2b   and sh_chek=@sh_chek and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

                comand.CommandType = CommandType.Text
                comand.Parameters.AddWithValue("@vazeat", "3")
                comand.Parameters.AddWithValue("@mablag", Val(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                comand.Parameters.AddWithValue("@date_ch", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                comand.Parameters.AddWithValue("@code_dar", "")
                comand.Parameters.AddWithValue("@name_dar", "")
                comand.Parameters.AddWithValue("@code_g_dar", 0)
                comand.Parameters.AddWithValue("@code_k_dar", 0)
                comand.Parameters.AddWithValue("@code_m_dar", 0)
                comand.Parameters.AddWithValue("@code_t_dar", 0)
                comand.Parameters.AddWithValue("@code_t2_dar", 0)
                comand.Parameters.AddWithValue("@code_a", set_data.code_a)
                comand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                comand.Parameters.AddWithValue("@code_b", set_data.code_b)
                comand.Parameters.AddWithValue("@code_da", set_data.code_da)
                comand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                comand.Parameters.AddWithValue("@code_gb", CStr(Val(DataGridView1.CurrentRow.Cells(11).Value.ToString)))
                comand.Parameters.AddWithValue("@code_kb", CStr(Val(DataGridView1.CurrentRow.Cells(12).Value.ToString)))
                comand.Parameters.AddWithValue("@code_mb", CStr(Val(DataGridView1.CurrentRow.Cells(13).Value.ToString)))
                comand.Parameters.AddWithValue("@code_tb", CStr(Val(DataGridView1.CurrentRow.Cells(14).Value.ToString)))
                comand.Parameters.AddWithValue("@code_t2b", CStr(Val(DataGridView1.CurrentRow.Cells(15).Value.ToString)))
                comand.Parameters.AddWithValue("@sh_chek", CStr(Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)))
                Try

                    comand.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Catch EX As Exception

            End Try
        Catch ex As Exception

        End Try


    End Function
End Class
