' Option Compare Text makes the string comparisons here case-insensitive, such as the empty or "0"
' check on the dependent code. The code runs the toolbar of a voucher-line editing form and checks
' the account and dependent codes typed into the current row of DataGridView1. The toolbar
' handlers hand off to del, sabt and b_sabt, or close the form. test_code_hasab resolves the
' account code in column 1 into hierarchy columns 7 to 10 and 15. test_m_h then reads those
' columns to check the dependent code in column 2 and fills columns 13, 14 and 19 to 21. Both
' methods share state held outside them: j, m, k, s3 and m_r, plus settings such as
' NomayeshSotonNameHesabDarSanad, CopyNameHesab, NoeMali and NoeVorod.
Option Compare Text

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Data.OleDb

Imports DevComponents.DotNetBar

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each toolbar handler only passes the click on to one routine, so any behaviour change
    ''' belongs in that routine and not in the handler.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when exactly one account row matches the code in column 1 of the current
    ''' row. No match, several matches, an exception, or any other outcome leaves the result False.
    ''' </summary>
    Private Function test_code_hasab() As Boolean
        Dim hesab_mojod As Boolean = False
        Try
            Dim DATAtebe As New DataTable
            ' In name-column mode the lookup uses the Code_hasabAll function with code_hv, and
            ' aliases name_hv as name_h so later reads of "name_h" work in both branches. The
            ' other branch puts ShartCodeHesab straight before "salmali=", so that string must be
            ' empty or end with a connective such as "and".
            If NomayeshSotonNameHesabDarSanad = True Then
                ' Single quotes in the typed code are doubled so the value stays inside its SQL
                ' string literal.
                DATAtebe = objDbfunctions.FunQry(" select code_h,code_g,code_k,code_m,code_t,code_t2,name_hv as name_h ,code_groh,code_zirgroh from Code_hasabAll(" & Trim(id_salmali) & ") where  salmali=" & Trim(id_salmali) & " and code_hv='" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            Else
                DATAtebe = objDbfunctions.FunQry(" select code_h,code_g,code_k,code_m,code_t,code_t2,name_h from hasab_kol where  " & ShartCodeHesab & " salmali=" & Trim(id_salmali) & " and code_h='" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            End If

            ' No match: the typed cell is cleared and its row index is kept in j before the error
            ' message shows.
            If DATAtebe.Rows.Count < 1 Then
                Me.DataGridView1.CurrentCell.Value = ""
                j = Me.DataGridView1.CurrentCell.RowIndex

                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf DATAtebe.Rows.Count > 1 Then
                ' Several matches: s3 holds a filter on the typed code only while the modal picker
                ' is open, and is reset right after. Any code reading s3 therefore sees this
                ' filter only during that dialog.
                s3 = " and code_h='" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString), "'", "''") & "'"
                Me.DataGridView1.CurrentCell.Value = ""
                If NomayeshSotonNameHesabDarSanad = False Then
                    ' noeSanad is set to 1 before the dialog opens, so the picker starts in that
                    ' mode.
                    Form_entakhab_hasab1a.noeSanad = 1
                    Form_entakhab_hasab1a.ShowDialog()
                Else
                    Form_Search_Hesab.ShowDialog()

                End If
                s3 = ""
            ElseIf DATAtebe.Rows.Count = 1 Then

                ' One match: Val turns code_g, code_k, code_m, code_t and code_t2 into numbers for
                ' columns 7, 8, 9, 10 and 15. For example, "8" becomes 8, and non-numeric text
                ' becomes 0.
                hesab_mojod = True
                Me.DataGridView1.CurrentRow.Cells(7).Value = Val(DATAtebe.Rows(0).Item(1).ToString)
                Me.DataGridView1.CurrentRow.Cells(8).Value = Val(DATAtebe.Rows(0).Item(2).ToString)
                Me.DataGridView1.CurrentRow.Cells(9).Value = Val(DATAtebe.Rows(0).Item(3).ToString)
                Me.DataGridView1.CurrentRow.Cells(10).Value = Val(DATAtebe.Rows(0).Item(4).ToString)
                Me.DataGridView1.CurrentRow.Cells(15).Value = Val(DATAtebe.Rows(0).Item(5).ToString)
                ' The account name overwrites column 3 only when CopyNameHesab is on.
                If CopyNameHesab = True Then

                    Me.DataGridView1.CurrentRow.Cells(3).Value = Trim(DATAtebe.Rows(0).Item("name_h").ToString)
                End If

                ' In name-column mode, column 2 shows the name and columns 13 and 14 get the group
                ' and subgroup codes. The function then returns early and skips the
                ' dependent-group check below.
                If NomayeshSotonNameHesabDarSanad = True Then

                    Me.DataGridView1.CurrentRow.Cells(2).Value = Trim(DATAtebe.Rows(0).Item("name_h").ToString)
                    Me.DataGridView1.CurrentRow.Cells(13).Value = Val(DATAtebe.Rows(0).Item("code_groh").ToString)
                    Me.DataGridView1.CurrentRow.Cells(14).Value = Val(DATAtebe.Rows(0).Item("code_zirgroh").ToString)
                    Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    ' Any exception from moving the current cell is swallowed, so the True result
                    ' still reaches the caller.
                    Try
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(2)

                    Catch ex As Exception
                    End Try


                    Return hesab_mojod
                End If


                ' This checks whether the resolved five-part hierarchy has any related group with
                ' ertabat > 0. Focus moves to column 2 only when no such group exists.
                DATAtebe = objDbfunctions.FunQry(" select * from ertabat_groh_vabaste where salmali=" & Trim(id_salmali) & "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString), "'", "''") & "'and code_k='" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString), "'", "''") & "'and code_m='" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString), "'", "''") & "'and code_t='" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString), "'", "''") & "' and code_t2='" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(15).Value.ToString), "'", "''") & "' and ertabat > 0 ", ClsFunction.DataType.DataTable)
                If DATAtebe.Rows.Count < 1 Then
                    Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

                    Try
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(2)

                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception

        End Try

        Return hesab_mojod
    End Function

    ''' <summary>
    ''' This sends focus straight on to CheckBox1, so the rich text box never keeps focus.
    ''' </summary>
    Private Sub RichTextBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.ActiveControl = CheckBox1
    End Sub


    ''' <summary>
    ''' Checks the dependent code in column 2 using hierarchy columns 7 to 10 and 15, which
    ''' test_code_hasab must fill first. In name-column mode it does nothing.
    ''' </summary>
    Private Sub test_m_h()
        If NomayeshSotonNameHesabDarSanad = True Then


        Else
            Dim DT As New DataTable, DTMarkazHazineh As New DataTable

            ' The check is skipped when three things hold together: samat has rows with
            ' showMarkazHazineh='1', the cost-center menu item is enabled, and column 7 matches
            ' the mode. Column 7 must be 7 when NoeMali is 3, or 8 otherwise. For example, column
            ' 7 = 8 with NoeMali = 1 skips it. VB's And does not short-circuit, so every operand
            ' is evaluated.
            DTMarkazHazineh = objDbfunctions.FunQry(" select * from samat where showMarkazHazineh='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            If DTMarkazHazineh.Rows.Count > 0 And (((Val(DataGridView1.CurrentRow.Cells(7).Value) = 7 And NoeMali = 3) Or (Val(DataGridView1.CurrentRow.Cells(7).Value) = 8 And NoeMali <> 3)) And Form_Main_mali_a1.تعریفمراکزهزینهToolStripMenuItem.Enabled) Then


            Else


                If Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) = "" Or Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) = "0" Then


                    Dim s As String = " select code_g from ertabat_zirgroh_vabaste_show where salmali=" & Trim(id_salmali.ToString) & " and code_g='" & Replace(Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString), "'", "''") & "'and code_k='" & Replace(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString), "'", "''") & "'and code_m='" & Replace(Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString), "'", "''") & "'and code_t='" & Replace(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString), "'", "''") & "' and code_t2='" & Replace(Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString), "'", "''") & "'  and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                    s &= " union select code_g from ertabat_groh_vabaste where salmali=" & Trim(id_salmali.ToString) & " and code_g='" & Replace(Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString), "'", "''") & "'and code_k='" & Replace(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString), "'", "''") & "'and code_m='" & Replace(Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString), "'", "''") & "'and code_t='" & Replace(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString), "'", "''") & "' and code_t2='" & Replace(Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString), "'", "''") & "'  and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                    DT = objDbfunctions.FunQry(s, ClsFunction.DataType.DataTable)

                    If DT.Rows.Count > 0 Or (NoeVorod <> 1 And NoeMali = 1 And salmali >= 1399 And Val(DataGridView1.CurrentRow.Cells(7).Value) = 8) Then

                        Pmsgbox.ShowMessage(1, "لطفا کد وابسته را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        ' Column 2 is reset to 0 only on row m_r, but the linked columns 13, 14
                        ' and 19 to 21 are always zeroed. m and k receive this row index and 2,
                        ' the dependent-code column.
                        If Me.DataGridView1.CurrentCell.RowIndex = m_r Then
                            DataGridView1.CurrentRow.Cells(2).Value = 0
                        End If

                        DataGridView1.CurrentRow.Cells(13).Value = 0
                        DataGridView1.CurrentRow.Cells(14).Value = 0
                        DataGridView1.CurrentRow.Cells(19).Value = 0
                        DataGridView1.CurrentRow.Cells(20).Value = 0
                        DataGridView1.CurrentRow.Cells(21).Value = 0
                        m = Me.DataGridView1.CurrentCell.RowIndex
                        k = 2
                    Else

                    End If

                Else

                    ' The special rule needs NoeVorod other than 1, NoeMali = 1, salmali of at
                    ' least 1399 and column 7 = 8. It looks up group 8 directly in zirgroh_vabaste
                    ' by code_boje. shart_noe tests the fourth character of code_boje: when column
                    ' 8 is 1 it must be 2 or more, otherwise below 2. For example, 1235 has '5',
                    ' so it passes only when column 8 is 1.
                    If NoeVorod <> 1 And NoeMali = 1 And salmali >= 1399 And Val(DataGridView1.CurrentRow.Cells(7).Value) = 8 Then
                        Dim shart_noe As String = ""
                        If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 1 Then
                            shart_noe = " and cast(substring(code_boje,4,1) as int) >=2 "
                        Else
                            shart_noe = " and   cast(substring(code_boje,4,1) as int)  < 2 "
                        End If

                        ' On top of shart_noe, a row qualifies only if code_m3 > 0, or code_m2 > 0
                        ' with that fourth digit at least 2.
                        DT = objDbfunctions.FunQry(" select  code_groh as code_groh,code_m as code_zirgroh,code_m1,code_m2,code_m3 from zirgroh_vabaste where code_boje=" & Val(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & " and salmali=" & Trim(id_salmali.ToString) & "  and code_groh=8 and ((code_m2>0  and    cast(substring(code_boje,4,1) as int)  >=2   )or code_m3>0)  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & shart_noe, ClsFunction.DataType.DataTable)
                    Else
                        ' In the normal case, the typed value must exist as code_v for this
                        ' account's exact five-part hierarchy.
                        DT = objDbfunctions.FunQry(" select code_groh,code_zirgroh,code_m1,code_m2,code_m3 from ertabat_zirgroh_vabaste_show where code_v=" & Val(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & " and salmali=" & Trim(id_salmali.ToString) & " and code_g='" & Replace(Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString), "'", "''") & "'and code_k='" & Replace(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString), "'", "''") & "'and code_m='" & Replace(Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString), "'", "''") & "'and code_t='" & Replace(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString), "'", "''") & "'and code_t2='" & Replace(Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString), "'", "''") & "'  and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                    End If
                    ' An unknown dependent code gets the same zeroing as the missing-code case
                    ' above, and the method then exits.
                    If DT.Rows.Count < 1 Then

                        Pmsgbox.ShowMessage(1, "کد وابسته تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        If Me.DataGridView1.CurrentCell.RowIndex = m_r Then
                            DataGridView1.CurrentRow.Cells(2).Value = 0
                        End If

                        DataGridView1.CurrentRow.Cells(13).Value = 0
                        DataGridView1.CurrentRow.Cells(14).Value = 0
                        DataGridView1.CurrentRow.Cells(19).Value = 0
                        DataGridView1.CurrentRow.Cells(20).Value = 0
                        DataGridView1.CurrentRow.Cells(21).Value = 0
                        m = Me.DataGridView1.CurrentCell.RowIndex
                        k = 2
                        Exit Sub
                    End If
                    ' The rest runs only when the user is editing column 2 and edite_vabste is
                    ' True.
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 2 And edite_vabste = True Then

                        ' A single match copies group, subgroup, m1, m2 and m3 into columns 13,
                        ' 14, 19, 20 and 21. It then fetches name_m for the optional copy into
                        ' column 3.
                        If DT.Rows.Count = 1 Then

                            Me.DataGridView1.CurrentRow.Cells(13).Value = Val(DT.Rows(0).Item(0).ToString)
                            Me.DataGridView1.CurrentRow.Cells(14).Value = Val(DT.Rows(0).Item(1).ToString)
                            Me.DataGridView1.CurrentRow.Cells(19).Value = Val(DT.Rows(0).Item(2).ToString)
                            Me.DataGridView1.CurrentRow.Cells(20).Value = Val(DT.Rows(0).Item(3).ToString)
                            Me.DataGridView1.CurrentRow.Cells(21).Value = Val(DT.Rows(0).Item(4).ToString)

                            Dim dtname As New DataTable
                            dtname = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali.ToString) & " and  code_groh='" & Replace(Trim(DT.Rows(0).Item(0).ToString), "'", "''") & "' and code_m='" & Replace(Trim(DT.Rows(0).Item(1).ToString), "'", "''") & "'  and code_m1='" & Replace(Trim(DT.Rows(0).Item(2).ToString), "'", "''") & "'   and code_m2='" & Replace(Trim(DT.Rows(0).Item(3).ToString), "'", "''") & "'  and code_m3='" & Replace(Trim(DT.Rows(0).Item(4).ToString), "'", "''") & "'   ", ClsFunction.DataType.DataTable)
                            If dtname.Rows.Count > 0 And CopyNameHesab = True Then

                                Me.DataGridView1.CurrentRow.Cells(3).Value = Trim(dtname.Rows(0).Item("name_m").ToString)
                            End If


                            ' Under the special rule, the cost-center row for this voucher
                            ' (TextBox1) and line (column 17) is deleted before the insert, so
                            ' each line keeps at most one row.
                            If NoeVorod <> 1 And NoeMali = 1 And salmali >= 1399 And Val(DataGridView1.CurrentRow.Cells(7).Value) = 8 Then
                                objDbfunctions.FunQry("delete from    Sanad2Delmarkazhazine  where  Sanad2Delmarkazhazine.code_s='" & Val(TextBox1.Text) & "'      and salmali=" & Trim(id_salmali) & "    and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(Me.DataGridView1.CurrentRow.Cells(17).Value.ToString) & "'   ", ClsFunction.DataType.DataTable)

                                ' mab takes column 4 when it is positive, otherwise column 5. For
                                ' example, 0 and 2500 give 2500.
                                Dim mab As Double = 0
                                If Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString) > 0 Then
                                    mab = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                                Else
                                    mab = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                                End If


                                objDbfunctions.FunQry("insert into Sanad2Delmarkazhazine select " & Trim(id_salmali) & " as  salmali,  " & Val(Trim(Me.TextBox1.Text)) & " as  code_s, '" & Val(Me.DataGridView1.CurrentRow.Cells(17).Value.ToString) & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy, '" & Val(Me.DataGridView1.CurrentRow.Cells(13).Value.ToString) & "' as code_goroh, '" & Val(Me.DataGridView1.CurrentRow.Cells(14).Value.ToString) & "' as code_zirgoroh, '" & mab & "' as  mab, '" & Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' as code_m1, '" & Val(Me.DataGridView1.CurrentRow.Cells(20).Value.ToString) & "' as code_m2,'" & Val(Me.DataGridView1.CurrentRow.Cells(21).Value.ToString) & "'  as  code_m3 ", ClsFunction.DataType.DataTable)

                            End If
                        Else
                            ' Several matches: k1 keeps the typed code before the linked columns
                            ' are zeroed. The picker then gets noe = 1 and a filter on the
                            ' hierarchy and code_v = k1. noe is reset to 0 after the modal dialog
                            ' closes.
                            Dim k1 As Integer = Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                            Me.DataGridView1.CurrentRow.Cells(13).Value = 0
                            Me.DataGridView1.CurrentRow.Cells(14).Value = 0
                            Me.DataGridView1.CurrentRow.Cells(19).Value = 0
                            Me.DataGridView1.CurrentRow.Cells(20).Value = 0
                            Me.DataGridView1.CurrentRow.Cells(21).Value = 0
                            m = Me.DataGridView1.CurrentCell.RowIndex
                            k = 2

                            Form_entakhab_hasab_vabaste11.noe = 1
                            Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & Val(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString) & "' and code_k='" & Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and  code_m='" & Val(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and  code_t='" & Val(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and code_t2='" & Val(Me.DataGridView1.CurrentRow.Cells(15).Value.ToString) & "' and code_v='" & k1 & "' ) "
                            Form_entakhab_hasab_vabaste11.ShowDialog()
                            Form_entakhab_hasab_vabaste11.noe = 0

                        End If

                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering any of these five controls hands focus straight back to DataGridView1.
    ''' </summary>
    Private Sub TextBox11_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Enter, ListBox1.Enter, TextBox11.Enter, TextBox5.Enter, TextBoxX1.Enter
        Me.ActiveControl = DataGridView1
    End Sub


End Class
