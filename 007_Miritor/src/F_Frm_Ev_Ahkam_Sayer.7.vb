' Keeps checkbox c2 mutually exclusive with c3 and c4, and resets the text boxes that belong to
' the other choice. Each choice has a pair of handlers with the same body, one reacting to the
' Space key and one to the mouse, so both paths give the same result. Checking c2 clears t10 to
' t15 and looks up active workshops matching the codes held in set_data. When exactly one workshop
' matches, its code goes into code_kargah and its number and name fill t7 and t8. Checking c3 or
' c4 instead clears t7, t8 and t9.
Partial Public Class F_Frm_Ev_Ahkam_Sayer
    Inherits System.Windows.Forms.Form

    Private Sub c2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyUp

        If e.KeyCode = Keys.Space Then

            If c2.Checked = True Then
                c3.Checked = False
                c4.Checked = False

                t12.Clear()
                t10.Clear()
                t11.Clear()
                t13.Clear()

                t14.Clear()
                t15.Clear()

                ' Apostrophes in each set_data code are doubled so they stay inside the SQL string
                ' literals; only rows with geyre_faal '0' are returned.
                dt = objDbfunctions.FunQry("SELECT code_kargah,name_kargah,shomare_shobe,name_shobe,shomare_kargah from p_kargah_show where  geyre_faal='0'  and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   order by code_kargah", ClsFunction.DataType.DataTable)

                ' With zero or several matches nothing is filled in, so code_kargah, t7 and t8
                ' keep whatever values they held before.
                If dt.Rows.Count = 1 Then
                    code_kargah = Trim(dt.Rows(0).Item(0).ToString)
                    ' Column 4 is shomare_kargah and column 1 is name_kargah, following the SELECT
                    ' order.
                    t7.Text = Trim(dt.Rows(0).Item(4).ToString)
                    t8.Text = Trim(dt.Rows(0).Item(1).ToString)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as c2_KeyUp, reached by mouse instead of the Space key.
    ''' </summary>
    Private Sub c2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c2.MouseUp
        If c2.Checked = True Then
            c3.Checked = False
            c4.Checked = False

            t12.Clear()
            t10.Clear()
            t11.Clear()
            t13.Clear()

            t14.Clear()
            t15.Clear()

            dt = objDbfunctions.FunQry("SELECT code_kargah,name_kargah,shomare_shobe,name_shobe,shomare_kargah from p_kargah_show where  geyre_faal='0'  and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   order by code_kargah", ClsFunction.DataType.DataTable)

            If dt.Rows.Count = 1 Then
                code_kargah = Trim(dt.Rows(0).Item(0).ToString)
                t7.Text = Trim(dt.Rows(0).Item(4).ToString)
                t8.Text = Trim(dt.Rows(0).Item(1).ToString)
            End If

        End If
    End Sub

    ''' <summary>
    ''' One handler serves both c3 and c4; it never unchecks the other box of that pair.
    ''' </summary>
    Private Sub c3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c3.KeyUp, c4.KeyUp

        If e.KeyCode = Keys.Space Then
            If c3.Checked = True Or c4.Checked = True Then
                c2.Checked = False
                t7.Clear()
                t8.Clear()
                t9.Clear()
            End If
        End If
    End Sub

    Private Sub c3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c3.MouseUp, c4.MouseUp
        If c3.Checked = True Or c4.Checked = True Then
            c2.Checked = False
            t7.Clear()
            t8.Clear()
            t9.Clear()
        End If

    End Sub

End Class
