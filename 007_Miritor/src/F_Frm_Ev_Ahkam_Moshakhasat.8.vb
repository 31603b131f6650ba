' Copies one set of payroll and insurance fields into p_Ev_Ahkam_Sayer for the sh_hokm in t5 and
' the code_p in t1, scoped by the five codes in set_data. It first checks whether that sh_hokm
' already has a row in scope. It then looks for a source row: the person's existing
' p_Ev_Ahkam_Sayer row linked to their highest-olaviat p_Ev_Ahkam_Moshakhasat entry, or failing
' that the p_estekhdamShow row for the number in tt2. The insert runs only when no row exists yet
' and a source row was found, and an insert error is shown in a message box.
Imports System.Data.SqlClient
Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns silently, with no message, when the row already exists or no source row is found.
    ''' </summary>
    Private Sub SabtSayer()
        Dim tableOne As New DataTable
        Dim tableTwo As New DataTable
        Dim cmd As SqlCommand
        ' This existence check filters on sh_hokm and the scope codes but not on code_p, so any
        ' person's row with the same sh_hokm in scope blocks the insert.
        tableOne = objDbfunctions.FunQry("select   sh_hokm from p_Ev_Ahkam_Sayer where sh_hokm=N'" & Replace(Trim(t5.Text), "'", "''") & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        ' The command and its connection are set up before the lookups, so they exist even when
        ' the insert is later skipped.
        cmd = New SqlCommand()
        cmd.Connection = ClsFunction.setcon()
        ' The innermost query takes the highest olaviat among the person's p_Ev_Ahkam_Moshakhasat
        ' rows whose sh_hokm differs from t5. For example, with sh_hokm A, B and C at olaviat 1, 2
        ' and 3 and t5 = C, the maximum is 2, so rows for B come back. The outer filter does not
        ' exclude t5 itself, so a t5 row with olaviat 2 would also match. There is no ORDER BY, so
        ' when several rows match, the one read below as Rows(0) is not fixed.
        tableTwo = objDbfunctions.FunQry("select   * from p_Ev_Ahkam_Sayer where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'     and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'    and  sh_hokm in (select   sh_hokm from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'     and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   and olaviat in (select   max(olaviat) from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "' and sh_hokm<>N'" & Replace(Trim(t5.Text), "'", "''") & "'       and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ) )", ClsFunction.DataType.DataTable)
        If tableTwo.Rows.Count < 1 Then
            ' This fallback runs when the person has no earlier row to copy. Val reads only the
            ' leading number of tt2, for example "12ab" becomes 12 and non-numeric text becomes 0.
            ' The columns read below must therefore also exist in p_estekhdamShow.
            tableTwo = objDbfunctions.FunQry(" select * from p_estekhdamShow where code_estekhdam='" & Val(tt2.Text) & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable)
        End If
        If tableOne.Rows.Count < 1 And tableTwo.Rows.Count > 0 Then

            cmd.CommandText = "insert into p_Ev_Ahkam_Sayer( code_p,sh_hokm,shomare_parvande,code_gorohe_maliati,code_taminejtemai,shomare_bimetaminejtemai,code_bimedarmani,shomare_bimedarmani,code_bimebazneshastagi, shomare_bimebazneshastagi,code_bimedana,shomare_bimedana,code_bimealborz,shomare_bimealborz,sabt,flag,chek_taminejtemai,chek_bimedarmani,chek_bimebazneshastagi,chek_darayi,chek_takmili,chek_omr,mafiattakmili,mafiatomr ,  code_a, code_sh, code_b, code_da, code_dy,Pasandaz)values(@code_p,@sh_hokm,@shomare_parvande,@code_gorohe_maliati,@code_taminejtemai,@shomare_bimetaminejtemai,@code_bimedarmani,@shomare_bimedarmani,@code_bimebazneshastagi, @shomare_bimebazneshastagi,@code_bimedana,@shomare_bimedana,@code_bimealborz,@shomare_bimealborz,@sabt,@flag,@chek_taminejtemai,@chek_bimedarmani,@chek_bimebazneshastagi,@chek_darayi,@chek_takmili,@chek_omr,@mafiattakmili,@mafiatomr,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@Pasandaz)"
            cmd.Parameters.AddWithValue("@code_p", Trim(t1.Text))
            cmd.Parameters.AddWithValue("@sh_hokm", Trim(t5.Text))
            ' Every copied value goes through ToString and Trim, so a DBNull in the source becomes
            ' an empty string, and each parameter is sent as a string.
            cmd.Parameters.AddWithValue("@shomare_parvande", Trim(tableTwo.Rows(0)("shomare_parvande").ToString))
            cmd.Parameters.AddWithValue("@code_gorohe_maliati", Trim(tableTwo.Rows(0)("code_gorohe_maliati").ToString))
            cmd.Parameters.AddWithValue("@code_taminejtemai", Trim(tableTwo.Rows(0)("code_taminejtemai").ToString))
            cmd.Parameters.AddWithValue("@shomare_bimetaminejtemai", Trim(tableTwo.Rows(0)("shomare_bimetaminejtemai").ToString))
            cmd.Parameters.AddWithValue("@code_bimedarmani", Trim(tableTwo.Rows(0)("code_bimedarmani").ToString))
            cmd.Parameters.AddWithValue("@shomare_bimedarmani", Trim(tableTwo.Rows(0)("shomare_bimedarmani").ToString))
            cmd.Parameters.AddWithValue("@code_bimebazneshastagi", Trim(tableTwo.Rows(0)("code_bimebazneshastagi").ToString))
            cmd.Parameters.AddWithValue("@shomare_bimebazneshastagi", Trim(tableTwo.Rows(0)("shomare_bimebazneshastagi").ToString))
            cmd.Parameters.AddWithValue("@code_bimedana", Trim(tableTwo.Rows(0)("code_bimedana").ToString))
            cmd.Parameters.AddWithValue("@shomare_bimedana", Trim(tableTwo.Rows(0)("shomare_bimedana").ToString))
            cmd.Parameters.AddWithValue("@code_bimealborz", Trim(tableTwo.Rows(0)("code_bimealborz").ToString))
            cmd.Parameters.AddWithValue("@shomare_bimealborz", Trim(tableTwo.Rows(0)("shomare_bimealborz").ToString))
            ' The sabt and flag columns, like Pasandaz further down, always start at 0 on a new
            ' row rather than being copied from the source.
            cmd.Parameters.AddWithValue("@sabt", 0)
            cmd.Parameters.AddWithValue("@flag", 0)

            cmd.Parameters.AddWithValue("@chek_taminejtemai", Trim(tableTwo.Rows(0)("chek_taminejtemai").ToString))
            cmd.Parameters.AddWithValue("@chek_bimedarmani", Trim(tableTwo.Rows(0)("chek_bimedarmani").ToString))
            cmd.Parameters.AddWithValue("@chek_bimebazneshastagi", Trim(tableTwo.Rows(0)("chek_bimebazneshastagi").ToString))
            cmd.Parameters.AddWithValue("@chek_darayi", Trim(tableTwo.Rows(0)("chek_darayi").ToString))
            cmd.Parameters.AddWithValue("@chek_takmili", Trim(tableTwo.Rows(0)("chek_takmili").ToString))
            cmd.Parameters.AddWithValue("@chek_omr", Trim(tableTwo.Rows(0)("chek_omr").ToString))
            cmd.Parameters.AddWithValue("@mafiattakmili", Trim(tableTwo.Rows(0)("mafiattakmili").ToString))
            cmd.Parameters.AddWithValue("@mafiatomr", Trim(tableTwo.Rows(0)("mafiatomr").ToString))
            ' The scope codes are passed untrimmed, matching how they were compared in the lookup
            ' queries above.
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd.Parameters.AddWithValue("@Pasandaz", 0)
            Try
                ' On failure the exception message is shown and the method returns normally, so
                ' the caller cannot tell whether the row was written.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
