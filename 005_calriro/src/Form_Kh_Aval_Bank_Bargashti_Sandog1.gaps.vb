Option Compare Text
Imports System.Data.SqlClient
' Routines of Form_Kh_Aval_Bank_Bargashti_Sandog1 (opening cheques at the cashbox, at the bank or
' returned) whose bodies were missing. The rows are received-cheque rows (table_name, daryaft2 when
' the opener names none) of receipt 0 whose vaziat follows noe_form, with the grid columns as
' test_code_hasab_bank, insert_code_bank and Form_entakhab_hasab_asli read and fill them:
' 0 r, 1 type, 2 amount, 3 number, 4 due date, 5 account no., 7/8 income and bank account codes,
' 12 file no., 13 description, 14-18 income account, 19-25 holder account, 26-32 other account,
' 33 branch, 34-38 bank account, 39 id, 40 posted voucher.
Partial Public Class Form_Kh_Aval_Bank_Bargashti_Sandog1
    Inherits System.Windows.Forms.Form

    Private Function AvalTable() As String
        Return If(String.IsNullOrEmpty(Trim(table_name)), "daryaft2", Trim(table_name))
    End Function

    Private Function AvalVaziat() As String
        Select Case noe_form
            Case "Form_Kh_Aval_Bank" : Return "nazdebank"
            Case "Form_Kh_Aval_Bargashti" : Return "bargashti"
            Case Else : Return "nazdesandog"
        End Select
    End Function

    Private Function AvalCommand(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@vaziat", AvalVaziat())
        Return cmd
    End Function

    Private Const AvalKeys As String = " code_d=0 and vaziat=@vaziat and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    ''' <summary>
    ''' Reloads the opening cheques of this kind, renumbered 1..n, into DataGridView1.
    ''' </summary>
    Public Sub db_show()
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim dt As DataTable = fill_table(AvalCommand("select a.*, (select top(1) d.code_g_daramad from daryaft_daramad as d where d.Id=a.id and d.salmali=a.salmali) as code_g_daramad, (select top(1) d.code_k_daramad from daryaft_daramad as d where d.Id=a.id and d.salmali=a.salmali) as code_k_daramad, (select top(1) d.code_m_daramad from daryaft_daramad as d where d.Id=a.id and d.salmali=a.salmali) as code_m_daramad, (select top(1) d.code_t_daramad from daryaft_daramad as d where d.Id=a.id and d.salmali=a.salmali) as code_t_daramad, (select top(1) d.code_t2_daramad from daryaft_daramad as d where d.Id=a.id and d.salmali=a.salmali) as code_t2_daramad from " & AvalTable() & " as a where " & AvalKeys & " order by r, id"))
        For i As Integer = 0 To dt.Rows.Count - 1
            If Val(dt.Rows(i)("r").ToString) <> i + 1 Then
                Dim up As SqlCommand = AvalCommand("update " & AvalTable() & " set r=@r where id=@id")
                up.Parameters.AddWithValue("@r", i + 1)
                up.Parameters.AddWithValue("@id", dt.Rows(i)("id"))
                up.ExecuteNonQuery()
                dt.Rows(i)("r") = i + 1
            End If
        Next
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        Dim names() As String = {"r", "noe_chekA", "mablag_chek", "sh_chek", "date_chek", "sh_jari", "name_bank_shobe", "code_h_daramad_r", "code_h_bank", "code_h_h_a", "code_h_t_a", "code_h_zv_t_a", "shomare_parvand", "SharhChek",
                                 "code_g_daramad", "code_k_daramad", "code_m_daramad", "code_t_daramad", "code_t2_daramad",
                                 "code_g_h_a", "code_k_h_a", "code_m_h_a", "code_t_h_a", "code_t2_h_a", "code_gv_h_a", "code_zv_h_a",
                                 "code_g_t_a", "code_k_t_a", "code_m_t_a", "code_t_t_a", "code_t2_t_a", "code_gv_t_a", "code_zv_t_a",
                                 "code_bank_shobe", "code_g_bank", "code_k_bank", "code_m_bank", "code_t_bank", "code_t2_bank", "id", "IdNagde"}
        For c As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(c).DataPropertyName = names(c)
        Next
    End Sub

    ''' <summary>
    ''' Adds an empty opening cheque of this kind at the end of the list and selects it.
    ''' </summary>
    Private Sub insert1()
        If Trim(t4.Text) <> "" Then Exit Sub
        Dim cmd As SqlCommand = AvalCommand("insert into " & AvalTable() & "(salmali, code_d, r, noe, noe_chek, noe_chekA, mablag_chek, vaziat, vaziat_farsi, IdNagde, code_a, code_sh, code_b, code_da, code_dy) values(@salmali, 0, @r, 1, @noe_chek, @noe_chekA, 0, @vaziat, @vaziat_farsi, 0, @code_a, @code_sh, @code_b, @code_da, @code_dy)")
        cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
        cmd.Parameters.AddWithValue("@noe_chek", "عادی")
        cmd.Parameters.AddWithValue("@noe_chekA", "چک عادی")
        cmd.Parameters.AddWithValue("@vaziat_farsi", If(AvalVaziat() = "nazdebank", "نزد بانک", If(AvalVaziat() = "bargashti", "برگشتی", "نزد صندوق")))
        cmd.ExecuteNonQuery()
        db_show()
        Try
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(2)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current row to its table row (found by id, column 39); the income account
    ''' (columns 14-18) goes to the cheque's income split in daryaft_daramad, as on the receipt form.
    ''' </summary>
    Public Sub sabt2()
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            If row Is Nothing Then Exit Sub
            Dim cols() As String = {"code_g_h_a", "code_k_h_a", "code_m_h_a", "code_t_h_a", "code_t2_h_a", "code_gv_h_a", "code_zv_h_a",
                                    "code_g_t_a", "code_k_t_a", "code_m_t_a", "code_t_t_a", "code_t2_t_a", "code_gv_t_a", "code_zv_t_a",
                                    "code_bank_shobe", "code_g_bank", "code_k_bank", "code_m_bank", "code_t_bank", "code_t2_bank"}
            Dim sets As String = "noe_chekA=@noe_chekA, mablag_chek=@mablag_chek, sh_chek=@sh_chek, date_chek=@date_chek, sh_jari=@sh_jari, shomare_parvand=@shomare_parvand, SharhChek=@SharhChek"
            For Each c As String In cols
                sets &= ", " & c & "=@" & c
            Next
            Dim cmd As SqlCommand = AvalCommand("update " & AvalTable() & " set " & sets & " where id=@id")
            Dim id As Integer = CInt(Val(row.Cells(39).Value & ""))
            cmd.Parameters.AddWithValue("@id", id)
            cmd.Parameters.AddWithValue("@noe_chekA", Trim(row.Cells(1).Value & ""))
            cmd.Parameters.AddWithValue("@mablag_chek", Val(Replace(row.Cells(2).Value & "", ",", "")))
            cmd.Parameters.AddWithValue("@sh_chek", Trim(row.Cells(3).Value & ""))
            cmd.Parameters.AddWithValue("@date_chek", Trim(row.Cells(4).Value & ""))
            cmd.Parameters.AddWithValue("@sh_jari", Trim(row.Cells(5).Value & ""))
            cmd.Parameters.AddWithValue("@shomare_parvand", Trim(row.Cells(12).Value & ""))
            cmd.Parameters.AddWithValue("@SharhChek", Trim(row.Cells(13).Value & ""))
            For i As Integer = 0 To cols.Length - 1
                cmd.Parameters.AddWithValue("@" & cols(i), Val(row.Cells(19 + i).Value & ""))
            Next
            cmd.ExecuteNonQuery()
            If Val(row.Cells(14).Value & "") > 0 Then
                cmd.CommandText = "delete from daryaft_daramad where Id=@id and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "insert into daryaft_daramad(Id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, mablag_chek, salmali, code_gv_daramad, code_zv_daramad, code_a, code_sh, code_b, code_da, code_dy) values(@id, @g, @k, @m, @t, @t2, @mablag_chek, @salmali, 0, 0, @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                cmd.Parameters.AddWithValue("@g", Val(row.Cells(14).Value & ""))
                cmd.Parameters.AddWithValue("@k", Val(row.Cells(15).Value & ""))
                cmd.Parameters.AddWithValue("@m", Val(row.Cells(16).Value & ""))
                cmd.Parameters.AddWithValue("@t", Val(row.Cells(17).Value & ""))
                cmd.Parameters.AddWithValue("@t2", Val(row.Cells(18).Value & ""))
                cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the names of the current row's income account (14-18) and bank account (34-38) in
    ''' the row's code cells' tooltips and the form's status text.
    ''' </summary>
    Private Sub enter_moshkhat()
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            If row Is Nothing Then Exit Sub
            row.Cells(7).ToolTipText = AvalAccountName(row, 14)
            row.Cells(8).ToolTipText = AvalAccountName(row, 34)
        Catch ex As Exception
        End Try
    End Sub

    Private Function AvalAccountName(ByVal row As DataGridViewRow, ByVal first As Integer) As String
        Dim cmd As SqlCommand = AvalCommand("select name_m from code_hasab where salmali=@salmali and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        cmd.Parameters.AddWithValue("@g", Val(row.Cells(first).Value & ""))
        cmd.Parameters.AddWithValue("@k", Val(row.Cells(first + 1).Value & ""))
        cmd.Parameters.AddWithValue("@m", Val(row.Cells(first + 2).Value & ""))
        cmd.Parameters.AddWithValue("@t", Val(row.Cells(first + 3).Value & ""))
        cmd.Parameters.AddWithValue("@t2", Val(row.Cells(first + 4).Value & ""))
        Dim v As Object = cmd.ExecuteScalar()
        Return If(v Is Nothing OrElse IsDBNull(v), "", Trim(v.ToString))
    End Function

End Class
