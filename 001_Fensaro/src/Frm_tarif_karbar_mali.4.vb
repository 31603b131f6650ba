' Copies what the user types into the second column of DataGridView2 into the form's settings
' fields, and limits TextBox1 to digits. The form-level selector b says which group of settings
' the grid shows. set_narmafzar.NoeMali and set_narmafzar.system_daryaft pick the row layout for
' that group. Each group maps fixed row indexes to fields, so the grid rows must be in the same
' order the handler expects. Option Compare Text makes the comparisons of noe_form with "dehyari"
' case-insensitive, so "Dehyari" selects the same layout.
Option Compare Text
Imports Janus.Data

Partial Public Class Frm_tarif_karbar_mali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time a cell edit is committed. It does not read only the edited cell. It re-reads
    ''' every row of the current group's column 1, so after any edit all of that group's fields
    ''' match the grid. Values of b outside 1 to 15 read nothing.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        ' Reads only when at least one row is displayed, counting partly visible rows. Past this
        ' guard the grid must hold every row index the group uses, or Rows(n) throws
        ' ArgumentOutOfRangeException.
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            ' Group 15 is read whatever NoeMali and system_daryaft are. Its rows are out of field
            ' order: row 0 is daramad, row 1 is fish, row 2 is morordaramad and row 3 is
            ' RizDaramad.
            If b = 15 Then
                daramad = DataGridView2.Rows(0).Cells(1).Value
                morordaramad = DataGridView2.Rows(2).Cells(1).Value
                RizDaramad = DataGridView2.Rows(3).Cells(1).Value
                fish = DataGridView2.Rows(1).Cells(1).Value
            End If
        End If
        ' First layout: NoeMali is non-zero and system_daryaft is on. VB's And evaluates both
        ' sides here.
        If set_narmafzar.NoeMali <> 0 And set_narmafzar.system_daryaft = True Then
            If DataGridView2.DisplayedRowCount(True) > 0 Then
                If b = 1 Then
                    ' The "dehyari" form puts a1 in row 0, which shifts every later field down one
                    ' row. For example, a2 is row 1 here but row 0 in the other form, and bank is
                    ' row 7 instead of row 6.
                    If noe_form = "dehyari" Then
                        a1 = DataGridView2.Rows(0).Cells(1).Value
                        a2 = DataGridView2.Rows(1).Cells(1).Value
                        a4 = DataGridView2.Rows(2).Cells(1).Value
                        a5 = DataGridView2.Rows(3).Cells(1).Value
                        a6 = DataGridView2.Rows(4).Cells(1).Value
                        a35 = DataGridView2.Rows(5).Cells(1).Value
                        a37 = DataGridView2.Rows(6).Cells(1).Value
                        bank = DataGridView2.Rows(7).Cells(1).Value
                    Else
                        If b <> 15 Then
                            ' The non-dehyari layout starts at a2 and uses seven rows, 0 to 6.
                            a2 = DataGridView2.Rows(0).Cells(1).Value
                            a4 = DataGridView2.Rows(1).Cells(1).Value
                            a5 = DataGridView2.Rows(2).Cells(1).Value
                            a6 = DataGridView2.Rows(3).Cells(1).Value
                            a35 = DataGridView2.Rows(4).Cells(1).Value
                            a37 = DataGridView2.Rows(5).Cells(1).Value
                            bank = DataGridView2.Rows(6).Cells(1).Value
                        End If
                    End If
                End If
                If b = 2 Then
                    ' For the "dehyari" form, group 2 reads no rows, so a7 and a8 keep their
                    ' previous values.
                    If noe_form <> "dehyari" Then
                        a7 = DataGridView2.Rows(0).Cells(1).Value
                        a8 = DataGridView2.Rows(1).Cells(1).Value
                    End If
                End If
                If b = 3 Then
                    ' Group 3 in this layout includes a9 at row 0, so a10 sits at row 1.
                    a9 = DataGridView2.Rows(0).Cells(1).Value
                    a10 = DataGridView2.Rows(1).Cells(1).Value
                    a11 = DataGridView2.Rows(2).Cells(1).Value
                    a36 = DataGridView2.Rows(3).Cells(1).Value
                End If
                If b = 4 Then
                    a12 = DataGridView2.Rows(0).Cells(1).Value
                    a13 = DataGridView2.Rows(1).Cells(1).Value
                End If
                If b = 5 Then
                    a14 = DataGridView2.Rows(0).Cells(1).Value
                    a15 = DataGridView2.Rows(1).Cells(1).Value
                    a16 = DataGridView2.Rows(2).Cells(1).Value
                End If
                If b = 6 Then
                    ' a39 and a40 follow a17 to a19, at rows 3 and 4.
                    a17 = DataGridView2.Rows(0).Cells(1).Value
                    a18 = DataGridView2.Rows(1).Cells(1).Value
                    a19 = DataGridView2.Rows(2).Cells(1).Value
                    a39 = DataGridView2.Rows(3).Cells(1).Value
                    a40 = DataGridView2.Rows(4).Cells(1).Value
                End If
                If b = 7 Then
                    a20 = DataGridView2.Rows(0).Cells(1).Value
                    a21 = DataGridView2.Rows(1).Cells(1).Value
                    a22 = DataGridView2.Rows(2).Cells(1).Value
                End If
                If b = 8 Then
                    ' a42 is the fourth row of group 8, after a23 to a25.
                    a23 = DataGridView2.Rows(0).Cells(1).Value
                    a24 = DataGridView2.Rows(1).Cells(1).Value
                    a25 = DataGridView2.Rows(2).Cells(1).Value
                    a42 = DataGridView2.Rows(3).Cells(1).Value
                End If
                If b = 9 Then
                    a26 = DataGridView2.Rows(0).Cells(1).Value
                    a27 = DataGridView2.Rows(1).Cells(1).Value
                    a28 = DataGridView2.Rows(2).Cells(1).Value
                    a29 = DataGridView2.Rows(3).Cells(1).Value
                    a30 = DataGridView2.Rows(4).Cells(1).Value
                End If
                If b = 10 Then
                    ' Group 10 needs six rows: a31 to a34 in rows 0 to 3, then the two taraz
                    ' fields in rows 4 and 5.
                    a31 = DataGridView2.Rows(0).Cells(1).Value
                    a32 = DataGridView2.Rows(1).Cells(1).Value
                    a33 = DataGridView2.Rows(2).Cells(1).Value
                    a34 = DataGridView2.Rows(3).Cells(1).Value
                    taraz_hasab_v = DataGridView2.Rows(4).Cells(1).Value
                    taraz_j = DataGridView2.Rows(5).Cells(1).Value
                End If
                If b = 11 Then
                    ' Groups 11 and 12 each hold a single row.
                    a38 = DataGridView2.Rows(0).Cells(1).Value
                End If
                If b = 12 Then
                    a41 = DataGridView2.Rows(0).Cells(1).Value
                End If
                If b = 13 Then
                    ' Group 13 is the largest group, with eleven rows (0 to 10). A grid showing
                    ' fewer rows makes the later Rows(n) calls fail.
                    daryaft = DataGridView2.Rows(0).Cells(1).Value
                    nage = DataGridView2.Rows(1).Cells(1).Value
                    vosol = DataGridView2.Rows(2).Cells(1).Value
                    odat = DataGridView2.Rows(3).Cells(1).Value
                    aval_sandog = DataGridView2.Rows(4).Cells(1).Value
                    aval_bank = DataGridView2.Rows(5).Cells(1).Value
                    aval_bargashti = DataGridView2.Rows(6).Cells(1).Value
                    sarrasid = DataGridView2.Rows(7).Cells(1).Value
                    asnad_daryafti = DataGridView2.Rows(8).Cells(1).Value
                    gozaresh_shora = DataGridView2.Rows(9).Cells(1).Value
                    asnad_batafkik = DataGridView2.Rows(10).Cells(1).Value
                End If
                If b = 14 Then
                    ' Group 14 reads three rows into gofl_shabake, tavizcode and copycode.
                    gofl_shabake = DataGridView2.Rows(0).Cells(1).Value
                    tavizcode = DataGridView2.Rows(1).Cells(1).Value
                    copycode = DataGridView2.Rows(2).Cells(1).Value
                End If
            End If
        End If
        ' Second layout: NoeMali is zero and system_daryaft is on. Groups 1 and 3 are shorter
        ' here, and there is no "dehyari" branch for group 1.
        If set_narmafzar.NoeMali = 0 And set_narmafzar.system_daryaft = True Then
            If DataGridView2.DisplayedRowCount(True) > 0 Then
                If b = 1 Then
                    ' Group 1 has five rows here, without a1, a6 and a37. a35 moves to row 3 and
                    ' bank to row 4. In the first layout's non-dehyari form they sit at rows 4 and
                    ' 6.
                    a2 = DataGridView2.Rows(0).Cells(1).Value
                    a4 = DataGridView2.Rows(1).Cells(1).Value
                    a5 = DataGridView2.Rows(2).Cells(1).Value
                    a35 = DataGridView2.Rows(3).Cells(1).Value
                    bank = DataGridView2.Rows(4).Cells(1).Value
                End If

                If b = 2 Then
                    ' As in the first layout, the "dehyari" form skips group 2 and leaves a7 and
                    ' a8 unchanged.
                    If noe_form <> "dehyari" Then
                        a7 = DataGridView2.Rows(0).Cells(1).Value
                        a8 = DataGridView2.Rows(1).Cells(1).Value
                    End If
                End If
                If b = 3 Then
                    ' enter1 leaves the accounting voucher (a9) out in this mode, so row 0 is a10.
                    a10 = DataGridView2.Rows(0).Cells(1).Value
                    a11 = DataGridView2.Rows(1).Cells(1).Value
                    a36 = DataGridView2.Rows(2).Cells(1).Value
                End If
                If b = 4 Then
                    a12 = DataGridView2.Rows(0).Cells(1).Value
                    a13 = DataGridView2.Rows(1).Cells(1).Value
                End If
                If b = 5 Then
                    ' Groups 4 to 12 use the same row positions in all three layouts.
                    a14 = DataGridView2.Rows(0).Cells(1).Value
                    a15 = DataGridView2.Rows(1).Cells(1).Value
                    a16 = DataGridView2.Rows(2).Cells(1).Value
                End If
                If b = 6 Then
                    a17 = DataGridView2.Rows(0).Cells(1).Value
                    a18 = DataGridView2.Rows(1).Cells(1).Value
                    a19 = DataGridView2.Rows(2).Cells(1).Value
                    a39 = DataGridView2.Rows(3).Cells(1).Value
                    a40 = DataGridView2.Rows(4).Cells(1).Value
                End If
                If b = 7 Then
                    a20 = DataGridView2.Rows(0).Cells(1).Value
                    a21 = DataGridView2.Rows(1).Cells(1).Value
                    a22 = DataGridView2.Rows(2).Cells(1).Value
                End If
                If b = 8 Then
                    a23 = DataGridView2.Rows(0).Cells(1).Value
                    a24 = DataGridView2.Rows(1).Cells(1).Value
                    a25 = DataGridView2.Rows(2).Cells(1).Value
                    a42 = DataGridView2.Rows(3).Cells(1).Value
                End If
                If b = 9 Then
                    a26 = DataGridView2.Rows(0).Cells(1).Value
                    a27 = DataGridView2.Rows(1).Cells(1).Value
                    a28 = DataGridView2.Rows(2).Cells(1).Value
                    a29 = DataGridView2.Rows(3).Cells(1).Value
                    a30 = DataGridView2.Rows(4).Cells(1).Value
                End If
                If b = 10 Then
                    a31 = DataGridView2.Rows(0).Cells(1).Value
                    a32 = DataGridView2.Rows(1).Cells(1).Value
                    a33 = DataGridView2.Rows(2).Cells(1).Value
                    a34 = DataGridView2.Rows(3).Cells(1).Value
                    taraz_hasab_v = DataGridView2.Rows(4).Cells(1).Value
                    taraz_j = DataGridView2.Rows(5).Cells(1).Value
                End If
                If b = 11 Then
                    a38 = DataGridView2.Rows(0).Cells(1).Value
                End If
                If b = 12 Then
                    a41 = DataGridView2.Rows(0).Cells(1).Value
                End If
                If b = 13 Then
                    ' Group 13 is still read in this layout, with the same eleven-row order as the
                    ' first.
                    daryaft = DataGridView2.Rows(0).Cells(1).Value
                    nage = DataGridView2.Rows(1).Cells(1).Value
                    vosol = DataGridView2.Rows(2).Cells(1).Value
                    odat = DataGridView2.Rows(3).Cells(1).Value
                    aval_sandog = DataGridView2.Rows(4).Cells(1).Value
                    aval_bank = DataGridView2.Rows(5).Cells(1).Value
                    aval_bargashti = DataGridView2.Rows(6).Cells(1).Value
                    sarrasid = DataGridView2.Rows(7).Cells(1).Value
                    asnad_daryafti = DataGridView2.Rows(8).Cells(1).Value
                    gozaresh_shora = DataGridView2.Rows(9).Cells(1).Value
                    asnad_batafkik = DataGridView2.Rows(10).Cells(1).Value
                End If
                If b = 14 Then
                    gofl_shabake = DataGridView2.Rows(0).Cells(1).Value
                    tavizcode = DataGridView2.Rows(1).Cells(1).Value
                    copycode = DataGridView2.Rows(2).Cells(1).Value
                End If
            End If
        End If
        ' Third layout: NoeMali is non-zero and system_daryaft is off. It matches the first layout
        ' except that group 13 is never read. No block handles NoeMali zero with system_daryaft
        ' off, so in that case only group 15 is captured.
        If set_narmafzar.NoeMali <> 0 And set_narmafzar.system_daryaft = False Then
            If DataGridView2.DisplayedRowCount(True) > 0 Then
                If b = 1 Then
                    ' The "dehyari" shift works as in the first layout: eight rows with a1 first,
                    ' against seven rows starting at a2.
                    If noe_form = "dehyari" Then
                        a1 = DataGridView2.Rows(0).Cells(1).Value
                        a2 = DataGridView2.Rows(1).Cells(1).Value
                        a4 = DataGridView2.Rows(2).Cells(1).Value
                        a5 = DataGridView2.Rows(3).Cells(1).Value
                        a6 = DataGridView2.Rows(4).Cells(1).Value
                        a35 = DataGridView2.Rows(5).Cells(1).Value
                        a37 = DataGridView2.Rows(6).Cells(1).Value
                        bank = DataGridView2.Rows(7).Cells(1).Value
                    Else
                        a2 = DataGridView2.Rows(0).Cells(1).Value
                        a4 = DataGridView2.Rows(1).Cells(1).Value
                        a5 = DataGridView2.Rows(2).Cells(1).Value
                        a6 = DataGridView2.Rows(3).Cells(1).Value
                        a35 = DataGridView2.Rows(4).Cells(1).Value
                        a37 = DataGridView2.Rows(5).Cells(1).Value
                        bank = DataGridView2.Rows(6).Cells(1).Value
                    End If
                End If
                If b = 2 Then
                    If noe_form <> "dehyari" Then
                        a7 = DataGridView2.Rows(0).Cells(1).Value
                        a8 = DataGridView2.Rows(1).Cells(1).Value
                    End If
                End If
                If b = 3 Then
                    ' a9 is present at row 0 here, as in the first layout.
                    a9 = DataGridView2.Rows(0).Cells(1).Value
                    a10 = DataGridView2.Rows(1).Cells(1).Value
                    a11 = DataGridView2.Rows(2).Cells(1).Value
                    a36 = DataGridView2.Rows(3).Cells(1).Value
                End If
                If b = 4 Then
                    a12 = DataGridView2.Rows(0).Cells(1).Value
                    a13 = DataGridView2.Rows(1).Cells(1).Value
                End If
                If b = 5 Then
                    a14 = DataGridView2.Rows(0).Cells(1).Value
                    a15 = DataGridView2.Rows(1).Cells(1).Value
                    a16 = DataGridView2.Rows(2).Cells(1).Value
                End If
                If b = 6 Then
                    a17 = DataGridView2.Rows(0).Cells(1).Value
                    a18 = DataGridView2.Rows(1).Cells(1).Value
                    a19 = DataGridView2.Rows(2).Cells(1).Value
                    a39 = DataGridView2.Rows(3).Cells(1).Value
                    a40 = DataGridView2.Rows(4).Cells(1).Value
                End If
                If b = 7 Then
                    a20 = DataGridView2.Rows(0).Cells(1).Value
                    a21 = DataGridView2.Rows(1).Cells(1).Value
                    a22 = DataGridView2.Rows(2).Cells(1).Value
                End If
                If b = 8 Then
                    a23 = DataGridView2.Rows(0).Cells(1).Value
                    a24 = DataGridView2.Rows(1).Cells(1).Value
                    a25 = DataGridView2.Rows(2).Cells(1).Value
                    a42 = DataGridView2.Rows(3).Cells(1).Value
                End If
                If b = 9 Then
                    a26 = DataGridView2.Rows(0).Cells(1).Value
                    a27 = DataGridView2.Rows(1).Cells(1).Value
                    a28 = DataGridView2.Rows(2).Cells(1).Value
                    a29 = DataGridView2.Rows(3).Cells(1).Value
                    a30 = DataGridView2.Rows(4).Cells(1).Value
                End If
                If b = 10 Then
                    a31 = DataGridView2.Rows(0).Cells(1).Value
                    a32 = DataGridView2.Rows(1).Cells(1).Value
                    a33 = DataGridView2.Rows(2).Cells(1).Value
                    a34 = DataGridView2.Rows(3).Cells(1).Value
                    taraz_hasab_v = DataGridView2.Rows(4).Cells(1).Value
                    taraz_j = DataGridView2.Rows(5).Cells(1).Value
                End If
                If b = 11 Then
                    a38 = DataGridView2.Rows(0).Cells(1).Value
                End If
                If b = 12 Then
                    a41 = DataGridView2.Rows(0).Cells(1).Value
                End If
                ' Group 14 keeps the same three rows even though group 13 is skipped in this
                ' layout.
                If b = 14 Then
                    gofl_shabake = DataGridView2.Rows(0).Cells(1).Value
                    tavizcode = DataGridView2.Rows(1).Cells(1).Value
                    copycode = DataGridView2.Rows(2).Cells(1).Value
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filters keystrokes before they reach TextBox1. Only characters that IsNumeric accepts and
    ''' backspace get through; any other key is blanked out so it is not inserted.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Both tests must hold to block a key. For example, "7" is numeric and kept, backspace is
        ' kept by the second test, and "a" fails both and is blanked.
        If Not IsNumeric(e.KeyChar) And (e.KeyChar <> vbBack) Then
            e.KeyChar = ""
        End If
    End Sub

End Class
