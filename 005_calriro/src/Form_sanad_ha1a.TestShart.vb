Partial Class Form_sanad_ha1a
    ' from Form_sanad_ha1Del.11.vb (twin form)
    Public Function TestShartBank() As Boolean
        If modPublic.code_m_bank = 0 Then
            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = modPublic.code_k_bank Then
                Return True
            Else
                Return False
            End If
        Else
            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = modPublic.code_k_bank And
                Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = modPublic.code_m_bank Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ' from Form_sanad_ha1Del.11.vb (twin form)
    Public Function TestShartBankR(ByVal R As Integer) As Boolean
        If modPublic.code_m_bank = 0 Then
            If Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = modPublic.code_k_bank Then
                Return True
            Else
                Return False
            End If
        Else
            If Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = modPublic.code_k_bank And
                Val(DataGridView1.Rows(R).Cells(9).Value.ToString) = modPublic.code_m_bank Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ' from Form_sanad_ha1Del.11.vb (twin form)
    Public Function TestShartTankhah(ByVal R As Integer) As Boolean
        Dim natije As Boolean
        If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 5 Or set_narmafzar.NoeMali = 2 Then
            If (Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = modPublic.code_g_bank And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = modPublic.code_k_bank And
                Val(DataGridView1.Rows(R).Cells(9).Value.ToString) = modPublic.code_m_bank) Or
               (Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = 31 And
                Val(DataGridView1.Rows(R).Cells(9).Value.ToString) = 3) Then
                natije = True
            Else
                natije = False
            End If
        ElseIf set_narmafzar.NoeMali = 3 Then
            If Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = modPublic.code_g_bank And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = modPublic.code_k_bank Then
                natije = True
            Else
                natije = False
            End If
        ElseIf set_narmafzar.NoeMali = 4 Then
            If Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = modPublic.code_g_bank And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = modPublic.code_k_bank Then
                natije = True
            Else
                natije = False
            End If
        End If
        Return natije
    End Function

    ' from Form_sanad_ha1Del.11.vb (twin form)
    Public Function TestShartPhishPardakht(ByVal R As Integer) As Boolean
        Dim natije As Boolean
        If set_narmafzar.NoeMali <> 3 Then
            natije = False
        ElseIf set_narmafzar.NoeMali = 3 Then
            If Val(DataGridView1.Rows(R).Cells(7).Value.ToString) = 1 And
                Val(DataGridView1.Rows(R).Cells(8).Value.ToString) = 15 Then
                natije = True
            Else
                natije = False
            End If
        End If
        Return natije
    End Function

    ' from Form_sanad_ha1Del.11.vb (twin form)
    Private Function control_sh_fish_koli() As Boolean
        Dim natije As Boolean = True
        Dim kontrolShFish, i As Integer
        If DataGridView1.Rows.Count > 0 Then
            ' Any exception ends the scan and returns the result reached so far, which is True
            ' unless a row has already failed.
            Try
                kontrolShFish = CInt(Val(modPublic.objDbfunctions.FunQry("select kotrol_sh_fish from samat  where code_a='" & Replace(set_data.code_a, "'", "''") &
                                                                          "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") &
                                                                          "' and code_b='" & Replace(set_data.code_b, "'", "''") &
                                                                          "' and code_da='" & Replace(set_data.code_da, "'", "''") &
                                                                          "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.Int16).ToString))
                i = 0
                For i = 0 To DataGridView1.Rows.Count - 1
                    If TestShartBankR(i) And
                        Val(DataGridView1.Rows(i).Cells(4).Value.ToString) > 0 And
                        (Trim(DataGridView1.Rows(i).Cells(6).Value.ToString) = "" Or Trim(DataGridView1.Rows(i).Cells(6).Value.ToString) = "0") And
                        Val(DataGridView1.Rows(i).Cells(10).Value.ToString) > 0 And
                        Val(DataGridView1.Rows(i).Cells(11).Value.ToString) = 0 Then
                        If kontrolShFish = 3 Then
                            Pmsgbox.ShowMessage(1, "شماره فیش وارد نشده است", "خطا",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error,
                                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign,
                                        MsgBoxStyle.OkOnly)
                            natije = False
                            Exit For
                        End If
                    End If
                Next
            Catch ex As Exception
            End Try
        End If
        Return natije
    End Function

End Class
