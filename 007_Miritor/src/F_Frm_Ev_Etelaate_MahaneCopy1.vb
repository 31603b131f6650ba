' Copies one column of monthly records for every data row of the main grid on
' F_Frm_Ev_Etelaate_Mahane2, from a source year and month picked on this form into the year and
' month shown on the main form. The column is whichever cell is current on the main grid: the
' first letter of its name and its Tag select the records, and each grid row supplies the code_p
' and code_a to code_dy keys. On load the form proposes the month just before the main form's
' month. The copy button reads each source record, then updates or inserts the target record, and
' finally reloads the main grid and closes this form. Every statement runs on its own against the
' connection from ClsFunction.setcon.
Imports System.Data.SqlClient
Imports fensaro
Public Class F_Frm_Ev_Etelaate_MahaneCopy1
    ''' <summary>
    ''' For each row four statements run in order: a select in the source period, an update of
    ''' magdar in the target period, a select in the target period to choose between insert and
    ''' update, and then that insert or update.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' If the user answers No, nothing is read or written.
        If pmsgbox.ShowMessage(1, "آیا می خواهید کپی انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        ' dt1 holds the target lookup for the current row only and is replaced on every pass.
        Dim dt1 As DataTable
        Dim i As Integer = 0


        dt1 = New DataTable
        Try

            ' Rows start at index 1, so grid row 0, the hidden row of item ids, is never copied.
            ' The upper bound, Count - 1, is the last index, so the last row is included.
            For i = 1 To F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows.Count - 1
                Dim dt As New DataTable
                Dim cmdSel As New SqlCommand
                With cmdSel
                    .CommandType = CommandType.Text
                    ' Source lookup: the year and month come from this form's t3 and c1, while
                    ' code_estakhdam, the row keys and the column's noe and name come from the
                    ' main form. magdar is the first selected column, and the later reads of
                    ' Item(0) depend on that order.
                    .CommandText = " SELECT magdar,moavage,code_p,substring(noe,1,1) as noe ,name,code_a,code_sh,code_b,code_da,code_dy,MohasebeMoavage  from p_Ev_Etelaate_Mahane where code_estakhdam=@code_estakhdam  and  code_p=@code_p   and sal_jari=@sal_jari and mah_jari=@mah_jari   and substring(noe,1,1)  =@noe and  name=@name  and  code_a=@code_a  and  code_sh=@code_sh and   code_b=@code_b and  code_da=@code_da and  code_dy=@code_dy  "
                    .Parameters.AddWithValue("@code_estakhdam", Val(F_Frm_Ev_Etelaate_Mahane2.t1.Text))
                    ' Cell 9 gives code_p and cells 3 to 7 give code_a, code_sh, code_b, code_da
                    ' and code_dy. Every statement below uses the same indexes, so moving grid
                    ' columns means changing all of them together. A cell whose Value is Nothing
                    ' throws here, which ends the loop through the Catch.
                    .Parameters.AddWithValue("@code_p", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(9).Value.ToString))
                    .Parameters.AddWithValue("@sal_jari", Val(t3.Text))
                    ' Combo index 0 to 11 becomes month 1 to 12. For example, index 2 gives month
                    ' 3.
                    .Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
                    ' Only the first character of the current column's name is compared with the
                    ' first character of the stored noe. A column named "Kabc" matches any stored
                    ' noe that starts with K.
                    .Parameters.AddWithValue("@noe", Trim(Mid(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).Name.ToString, 1, 1)))
                    .Parameters.AddWithValue("@name", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).Tag))
                    .Parameters.AddWithValue("@code_a", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(3).Value.ToString))
                    .Parameters.AddWithValue("@code_sh", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(4).Value.ToString))
                    .Parameters.AddWithValue("@code_b", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(5).Value.ToString))
                    .Parameters.AddWithValue("@code_da", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(6).Value.ToString))
                    .Parameters.AddWithValue("@code_dy", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(7).Value.ToString))
                End With
                ' Only the first returned row is read from dt.
                dt = FillTable(cmdSel)
                ' If the source period has no matching record, the row is skipped entirely and any
                ' existing target value stays as it was.
                If dt.Rows.Count > 0 Then
                    Dim cmdUpd As New SqlCommand
                    With cmdUpd
                        .CommandType = CommandType.Text
                        ' Target update: the keys are the same, but the year and month now come
                        ' from the main form's t3 and c1. If the target record exists, its magdar
                        ' takes the source value here. If it does not, no row is affected and the
                        ' insert below creates it.
                        .CommandText = " update  p_Ev_Etelaate_Mahane set magdar =@magdar where code_estakhdam=@code_estakhdam  and  code_p=@code_p   and sal_jari=@sal_jari and mah_jari=@mah_jari   and substring(noe,1,1)  =@noe and  name=@name  and  code_a=@code_a  and  code_sh=@code_sh and   code_b=@code_b and  code_da=@code_da and  code_dy=@code_dy  "
                        .Parameters.AddWithValue("@magdar", Val(dt.Rows(0).Item(0).ToString))
                        .Parameters.AddWithValue("@code_estakhdam", Val(F_Frm_Ev_Etelaate_Mahane2.t1.Text))
                        .Parameters.AddWithValue("@code_p", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(9).Value.ToString))
                        .Parameters.AddWithValue("@sal_jari", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                        .Parameters.AddWithValue("@mah_jari", Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex) + 1)
                        .Parameters.AddWithValue("@noe", Trim(Mid(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).Name.ToString, 1, 1)))
                        .Parameters.AddWithValue("@name", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).Tag))
                        .Parameters.AddWithValue("@code_a", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(3).Value.ToString))
                        .Parameters.AddWithValue("@code_sh", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(4).Value.ToString))
                        .Parameters.AddWithValue("@code_b", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(5).Value.ToString))
                        .Parameters.AddWithValue("@code_da", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(6).Value.ToString))
                        .Parameters.AddWithValue("@code_dy", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(7).Value.ToString))
                    End With
                    ' FillTable runs this UPDATE through a data adapter, and the returned table is
                    ' discarded.
                    FillTable(cmdUpd)
                    Dim cmdChk As New SqlCommand
                    With cmdChk
                        .CommandType = CommandType.Text
                        ' Reads the target record again with the same keys to decide whether cmd1
                        ' inserts or updates.
                        .CommandText = " SELECT magdar from p_Ev_Etelaate_Mahane where code_estakhdam=@code_estakhdam and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and substring(noe,1,1)  =@noe and  name=@name"
                        .Parameters.AddWithValue("@code_estakhdam", Val(F_Frm_Ev_Etelaate_Mahane2.t1.Text))
                        .Parameters.AddWithValue("@code_a", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(3).Value.ToString))
                        .Parameters.AddWithValue("@code_sh", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(4).Value.ToString))
                        .Parameters.AddWithValue("@code_b", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(5).Value.ToString))
                        .Parameters.AddWithValue("@code_da", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(6).Value.ToString))
                        .Parameters.AddWithValue("@code_dy", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(7).Value.ToString))
                        .Parameters.AddWithValue("@sal_jari", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                        .Parameters.AddWithValue("@mah_jari", Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex) + 1)
                        .Parameters.AddWithValue("@code_p", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(9).Value.ToString))
                        .Parameters.AddWithValue("@noe", Trim(Mid(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).Name.ToString, 1, 1)))
                        .Parameters.AddWithValue("@name", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).Tag))
                    End With
                    dt1 = FillTable(cmdChk)
                    Dim cmd1 As New SqlCommand
                    With cmd1
                        ' cmd1 runs through ExecuteNonQuery on the connection from
                        ' ClsFunction.setcon, unlike the other commands, which go through
                        ' FillTable.
                        .Connection = ClsFunction.setcon




                        .CommandType = CommandType.Text
                        ' No target record exists, so a new one is inserted with sabt and flag set
                        ' to 0.
                        If dt1.Rows.Count < 1 Then
                            .CommandText = "insert into p_Ev_Etelaate_Mahane (code_estakhdam, sal_jari, mah_jari, code_p, olaviat, sh_hokm, noe, name, code_makhfi, magdar, moavage,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy) values(@code_estakhdam, @sal_jari, @mah_jari, @code_p, @olaviat, @sh_hokm, @noe, @name, @code_makhfi, @magdar, @moavage,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            .Parameters.AddWithValue("@code_estakhdam", Val(F_Frm_Ev_Etelaate_Mahane2.t1.Text))
                            .Parameters.AddWithValue("@sal_jari", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                            .Parameters.AddWithValue("@mah_jari", Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex) + 1)
                            .Parameters.AddWithValue("@code_p", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(9).Value.ToString))
                            ' The insert stores the whole column name as noe, not just its first
                            ' character. Later lookups still find the record because they compare
                            ' only the first character.
                            .Parameters.AddWithValue("@noe", F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).Name.ToString)
                            .Parameters.AddWithValue("@name", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).Tag))
                            .Parameters.AddWithValue("@sabt", 0)
                            .Parameters.AddWithValue("@flag", 0)

                            .Parameters.AddWithValue("@code_a", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(3).Value.ToString))
                            .Parameters.AddWithValue("@code_sh", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(4).Value.ToString))
                            .Parameters.AddWithValue("@code_b", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(5).Value.ToString))
                            .Parameters.AddWithValue("@code_da", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(6).Value.ToString))
                            .Parameters.AddWithValue("@code_dy", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(7).Value.ToString))

                        Else

                            ' The target record exists: magdar, moavage, code_makhfi, olaviat and
                            ' sh_hokm are overwritten, and sabt, flag and the key columns stay as
                            ' they were.
                            .CommandText = "update  p_Ev_Etelaate_Mahane set " & " magdar=@magdar,moavage=@moavage,code_makhfi=@code_makhfi,olaviat=@olaviat,sh_hokm=@sh_hokm" & " where code_estakhdam=@code_estakhdam and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and substring(noe,1,1)  =@noe and  name=@name"
                            .Parameters.AddWithValue("@code_estakhdam", Val(F_Frm_Ev_Etelaate_Mahane2.t1.Text))
                            .Parameters.AddWithValue("@code_a", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(3).Value.ToString))
                            .Parameters.AddWithValue("@code_sh", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(4).Value.ToString))
                            .Parameters.AddWithValue("@code_b", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(5).Value.ToString))
                            .Parameters.AddWithValue("@code_da", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(6).Value.ToString))
                            .Parameters.AddWithValue("@code_dy", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(7).Value.ToString))
                            .Parameters.AddWithValue("@sal_jari", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                            .Parameters.AddWithValue("@mah_jari", Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex) + 1)
                            .Parameters.AddWithValue("@code_p", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(9).Value.ToString))
                            .Parameters.AddWithValue("@noe", Trim(Mid(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).Name.ToString, 1, 1)))
                            .Parameters.AddWithValue("@name", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).Tag))


                        End If
                        ' The parameters from here on serve both branches, since both the insert
                        ' text and the update text name them. SqlClient matches parameters by
                        ' name, so the order they are added in does not matter. A source magdar of
                        ' "250" is sent as 250.
                        .Parameters.AddWithValue("@magdar", Val(dt.Rows(0).Item(0).ToString))


                        ' moavage is taken from cell 0 of the grid row, not from the source
                        ' record.
                        .Parameters.AddWithValue("@moavage", Val(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(0).Value.ToString))
                        ' For a current column past index 11, olaviat is that column's
                        ' ToolTipText. For index 11 or lower, it is the numeric value of the row's
                        ' cell 1. So column 14 uses its tooltip, while column 10 uses cell 1.
                        If F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex > 11 Then
                            .Parameters.AddWithValue("@olaviat", F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).ToolTipText.ToString.Trim)
                        Else
                            .Parameters.AddWithValue("@olaviat", Val(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(1).Value.ToString))
                        End If
                        .Parameters.AddWithValue("@sh_hokm", Val(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Rows(i).Cells(2).Value.ToString))

                        ' code_makhfi is always the current column's ToolTipText, whatever the
                        ' column index.
                        .Parameters.AddWithValue("@code_makhfi", Trim(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentCell.ColumnIndex).ToolTipText))

                        ' A failing insert or update is passed on to the outer handler, which
                        ' stops the loop and reports the error.
                        cmd1.ExecuteNonQuery()

                    End With

                End If
            Next
        Catch ex As Exception

            ' Any error stops the loop. Rows already written stay written, since nothing
            ' runs in a transaction, and the main grid is not reloaded.
            pmsgbox.ShowMessage(1, "کپی انجام نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' This is reached only when every row passed without an exception. The main grid is
        ' reloaded to show the copied values before this form closes.
        F_Frm_Ev_Etelaate_Mahane2.load_data()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Attaches the connection from ClsFunction.setcon and fills a new table with the command's
    ''' result. SqlDataAdapter opens a closed connection for the call and closes it again
    ''' afterwards. A command that returns no rows yields an empty table.
    ''' </summary>
    Private Function FillTable(ByVal cmd As SqlCommand) As DataTable
        Dim table As New DataTable
        cmd.Connection = ClsFunction.setcon
        Using da As New SqlDataAdapter(cmd)
            da.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>
    ''' Proposes the month before the main form's month as the source. With the main form at year 10
    ''' and index 0 (month 1), this form gets year 9 and index 11 (month 12). With year 10 and index
    ''' 4, it gets year 10 and index 3.
    ''' </summary>
    Private Sub F_Frm_Ev_Etelaate_MahaneCopy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If the main form has no month selected (index -1), the else branch sets index -2 and the
        ' combo throws. t3 then already holds the main form's year, c1 keeps its previous
        ' selection, and the empty Catch hides the error.
        Try
            If Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) = 1 Then
                t3.Text = Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text) - 1
                c1.SelectedIndex = 11
            Else
                t3.Text = Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text)
                c1.SelectedIndex = F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex - 1
            End If

        Catch ex As Exception

        End Try
        ' Focus starts on the year box, so the user can type a different source year straight
        ' away.
        t3.Focus()
    End Sub

    ''' <summary>
    ''' Enter in the year box moves focus to the month combo.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Enter Then
            c1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' In the month combo, Up returns to the year box and Enter moves to the copy button. This
    ''' gives a keyboard path through the form.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Up Then
            t3.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ButtonX3.Focus()
        End If
    End Sub
End Class
