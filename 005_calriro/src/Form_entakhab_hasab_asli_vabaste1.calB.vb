Option Compare Text

Partial Public Class Form_entakhab_hasab_asli_vabaste1

    ''' <summary>
    ''' Hands the picked account back through the shared selection (set_data.code_h, name_h,
    ''' code_g ... code_t2, code_v1/code_v2 and code_m1 to code_m3), as its twin
    ''' Form_entakhab_hasab_asli_vabaste12 does, then closes. On TabItem12 the pick is the row of
    ''' DataGridView3 (account and linked sub-group in one row); otherwise the account is the row of
    ''' DataGridView1 and, when it has linked sub-groups, the sub-group is the row of DataGridView2.
    ''' Any failure (no current row) leaves the selection as it was and the window open.
    ''' </summary>
    Private Sub entakab()
        Try
            If TabControl1.SelectedTab.Name = "TabItem12" Then
                Dim r As DataGridViewRow = DataGridView3.CurrentRow
                set_data.code_h = Trim(r.Cells(0).Value & "")
                set_data.name_h = Trim(r.Cells(1).Value & "")
                set_data.code_v = Trim(r.Cells(2).Value & "")
                set_data.name_v = Trim(r.Cells(3).Value & "")
                set_data.code_v1 = Val(r.Cells(4).Value & "")
                set_data.code_v2 = Val(r.Cells(2).Value & "")
                set_data.code_m1 = 0 : set_data.code_m2 = 0 : set_data.code_m3 = 0
                set_data.code_g = Val(r.Cells(14).Value & "")
                set_data.code_k = Val(r.Cells(12).Value & "")
                set_data.code_m = Val(r.Cells(10).Value & "")
                set_data.code_t1 = Val(r.Cells(8).Value & "")
                set_data.code_t2 = Val(r.Cells(6).Value & "")
            Else
                Dim r As DataGridViewRow = DataGridView1.CurrentRow
                set_data.code_g = Val(r.Cells(6).Value & "")
                set_data.code_k = Val(r.Cells(7).Value & "")
                set_data.code_m = Val(r.Cells(8).Value & "")
                set_data.code_t1 = Val(r.Cells(9).Value & "")
                set_data.code_t2 = Val(r.Cells(10).Value & "")
                If DataGridView2.Rows.Count > 0 AndAlso DataGridView2.CurrentRow IsNot Nothing Then
                    Dim v As DataGridViewRow = DataGridView2.CurrentRow
                    set_data.code_h = Trim(r.Cells(0).Value & "") & Trim(v.Cells(0).Value & "")
                    set_data.name_h = Trim(r.Cells(1).Value & "") & " - " & Trim(v.Cells(1).Value & "")
                    set_data.code_v = Trim(v.Cells(0).Value & "")
                    set_data.name_v = Trim(v.Cells(1).Value & "")
                    set_data.code_v1 = Val(v.Cells(4).Value & "")
                    set_data.code_v2 = Val(v.Cells(5).Value & "")
                    set_data.code_m1 = Val(v.Cells(6).Value & "")
                    set_data.code_m2 = Val(v.Cells(7).Value & "")
                    set_data.code_m3 = Val(v.Cells(8).Value & "")
                Else
                    set_data.code_h = Trim(r.Cells(0).Value & "")
                    set_data.name_h = Trim(r.Cells(1).Value & "")
                    set_data.code_v = "" : set_data.name_v = ""
                    set_data.code_v1 = 0 : set_data.code_v2 = 0
                    set_data.code_m1 = 0 : set_data.code_m2 = 0 : set_data.code_m3 = 0
                End If
            End If
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

End Class
