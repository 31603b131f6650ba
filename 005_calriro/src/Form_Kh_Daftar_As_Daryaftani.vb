' A form that shows a register in two grids on separate tabs, prints it as a Crystal report and
' opens a date dialog for the selected row. Moving into a cell of DataGridView1 runs
' enter_moshkhat1, which reads code columns from the current row and fills six text boxes with
' names looked up in the database. print builds one query from the fiscal-year id, the shared
' code_a..code_dy values and clause fragments held by Form_Kh_Daftar_As_Daryaftani_Filter, then
' shows it in Form_gozaresh. Option Compare Text makes the "=" string comparisons in this file
' case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports System.Data.OleDb
Partial Public Class Form_Kh_Daftar_As_Daryaftani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its SelectedTabIndex (0 or 1) decides which grid the date menu item checks and whether the
    ''' next-year transfer menu item is shown.
    ''' </summary>
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl

    Friend WithEvents c1 As System.Windows.Forms.ComboBox


    Friend WithEvents DataGridView11 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Despite their names these are text boxes; enter_moshkhat1 fills ListBox3 from cell 58,
    ''' ListBox7 from cells 37-41, ListBox1 from 42-46, ListBox2 from 47-48, ListBox6 from 49-53 and
    ''' ListBox5 from 54-55.
    ''' </summary>
    Friend WithEvents ListBox6 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox7 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents انتقالبهسالمالیبعدToolStripMenuItem As ToolStripMenuItem

#Region " Declarations "
    ''' <summary>
    ''' Public and overwritten on every enter_moshkhat1 call, so any reader sees only the lookups
    ''' for the row entered last.
    ''' </summary>
    Public dtab1, dtab2, dtab3, dtab4, dtab5 As DataTable

    Dim dt As DataTable
    ''' <summary>
    ''' Pasted straight after the salmali number in print's WHERE clause, so it must be empty or a
    ''' clause that starts with its own " and ".
    ''' </summary>
    Dim vaziat_chek As String
#End Region


    ''' <summary>
    ''' Column indexes are fixed, so reordering the grid's columns changes which codes are looked
    ''' up. Val turns each cell into a number before it is quoted again: cells 37..41 holding
    ''' "1","02","3","","5" give code_g='1', code_k='2', code_m='3', code_t='0', code_t2='5'. Any
    ''' failure (no current row, an index beyond the column count, a query error) jumps to the Catch
    ''' and clears all six boxes.
    ''' </summary>
    Sub enter_moshkhat1()

        Try
            dtab2 = objDbfunctions.FunQry(" select name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Val(id_salmali) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                                            "  and code_g='" & Val(DataGridView1.CurrentRow.Cells(32).Value.ToString) & "'and code_k='" & Val(DataGridView1.CurrentRow.Cells(33).Value.ToString) & "'and code_m='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString) & "'and code_t='" & Val(DataGridView1.CurrentRow.Cells(35).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(36).Value.ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            ' ListBox3 is copied from the row itself with no lookup; a blank or whitespace-only
            ' cell clears it.
            If Not Trim(DataGridView1.CurrentRow.Cells(58).Value.ToString) = "" Then
                ListBox3.Clear()
                ListBox3.Text = Trim(DataGridView1.CurrentRow.Cells(58).Value.ToString)

            Else
                ListBox3.Clear()

            End If

            ' ShartCodeHesab is placed directly after WHERE and before "salmali", so it must be
            ' empty or end with a connector such as "and".
            dtab2 = objDbfunctions.FunQry(" select name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Val(id_salmali) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                                               "  and code_g='" & Val(DataGridView1.CurrentRow.Cells(37).Value.ToString) & "'and code_k='" & Val(DataGridView1.CurrentRow.Cells(38).Value.ToString) & "'and code_m='" & Val(DataGridView1.CurrentRow.Cells(39).Value.ToString) & "'and code_t='" & Val(DataGridView1.CurrentRow.Cells(40).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(41).Value.ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            ' Only the first matching row is used; when several accounts match, the row the
            ' database returns first wins.
            If dtab2.Rows.Count > 0 Then

                ListBox7.Clear()
                ListBox7.Text = Trim(dtab2.Rows(0).Item(0).ToString)

            Else
                ListBox7.Clear()

            End If

            dtab1 = objDbfunctions.FunQry(" select name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Val(id_salmali) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                                              "  and code_g='" & Val(DataGridView1.CurrentRow.Cells(42).Value.ToString) & "'and code_k='" & Val(DataGridView1.CurrentRow.Cells(43).Value.ToString) & "'and code_m='" & Val(DataGridView1.CurrentRow.Cells(44).Value.ToString) & "'and code_t='" & Val(DataGridView1.CurrentRow.Cells(45).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(46).Value.ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            If dtab1.Rows.Count > 0 Then

                ListBox1.Clear()
                ListBox1.Text = Trim(dtab1.Rows(0).Item(0).ToString)

            Else
                ListBox1.Clear()

            End If

            ' Here the name comes from a different view, matched on the group and sub-group pair
            ' in cells 47-48 instead of the five-part account code.
            dtab3 = objDbfunctions.FunQry(" select name_m from ertabat_zirgroh_vabaste_show where salmali=" & Val(id_salmali) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                          "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(47).Value.ToString) & "'and code_zirgroh='" & Val(DataGridView1.CurrentRow.Cells(48).Value.ToString) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            If dtab3.Rows.Count > 0 Then

                ListBox2.Clear()
                ListBox2.Text = Trim(dtab3.Rows(0).Item(0).ToString)

            Else
                ListBox2.Clear()

            End If


            dtab4 = objDbfunctions.FunQry(" select name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Val(id_salmali) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                                           "  and code_g='" & Val(DataGridView1.CurrentRow.Cells(49).Value.ToString) & "'and code_k='" & Val(DataGridView1.CurrentRow.Cells(50).Value.ToString) & "'and code_m='" & Val(DataGridView1.CurrentRow.Cells(51).Value.ToString) & "'and code_t='" & Val(DataGridView1.CurrentRow.Cells(52).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(53).Value.ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            If dtab4.Rows.Count > 0 Then

                ListBox6.Clear()
                ListBox6.Text = Trim(dtab4.Rows(0).Item(0).ToString)

            Else
                ListBox6.Clear()

            End If

            ' Same group and sub-group lookup as above, using cells 54-55.
            dtab5 = objDbfunctions.FunQry(" select name_m from ertabat_zirgroh_vabaste_show where salmali=" & Val(id_salmali) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                        "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(54).Value.ToString) & "' and code_zirgroh='" & Val(DataGridView1.CurrentRow.Cells(55).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab5.Rows.Count > 0 Then

                ListBox5.Clear()
                ListBox5.Text = Trim(dtab5.Rows(0).Item(0).ToString)

            Else
                ListBox5.Clear()

            End If

        Catch ex As Exception
            ListBox3.Clear()
            ListBox7.Clear()
            ListBox1.Clear()
            ListBox2.Clear()
            ListBox6.Clear()
            ListBox5.Clear()

        End Try

    End Sub


    ''' <summary>
    ''' CellEnter fires on every cell change, even within the same row, so all five queries run
    ''' again each time.
    ''' </summary>
    Private Sub DataGridView1_1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        enter_moshkhat1()

    End Sub

    ''' <summary>
    ''' reset runs before c1 is set to index 1, so each tab switch starts from the same state.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        reset()

        c1.SelectedIndex = 1


        If TabControl1.SelectedTabIndex = 1 Then
            انتقالبهسالمالیبعدToolStripMenuItem.Visible = False
            ToolStripSeparator1.Visible = False

        Else
            انتقالبهسالمالیبعدToolStripMenuItem.Visible = True
            ToolStripSeparator1.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' The fragments from the filter form (shart, shart_daramad1, shart_bank1) are joined with no
    ''' separator after vaziat_chek, so each must begin with " and " or be empty. The CASE puts
    ''' date_daryaft in date_d when date_d is NULL. The ShahebChek subquery takes one saheb_chek
    ''' from daryaft2 matching the cheque number, account number and amount; with no ORDER BY, any
    ''' one of several matches may be returned.
    ''' </summary>
    Private Sub print()
        dt = objDbfunctions.FunQry(" select     r, mablag_chek as mablag_chek_daramad , sh_chek, date_chek, sh_jari, name_h_bank, name_vabste_hesabentazami, CASE WHEN date_d IS NOT NULL THEN date_d ELSE date_daryaft END AS date_d, name_bank_shobe,  date_chek as date_chek_tavafogi,date_chek_asli,(select top(1) saheb_chek from daryaft2 where  a.sh_chek=sh_chek and a.sh_jari=sh_jari and a.mablag_chek=mablag_chek and salmali=" & Val(id_salmali) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) as ShahebChek   from daftar_asnad_daryaftani_show_max_bank as a  where   salmali=" & Val(id_salmali) & vaziat_chek & "" & Form_Kh_Daftar_As_Daryaftani_Filter.shart & Form_Kh_Daftar_As_Daryaftani_Filter.shart_daramad1 & Form_Kh_Daftar_As_Daryaftani_Filter.shart_bank1 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by date_chek ", ClsFunction.DataType.DataTable)

        ' Noetatriktavafogi chooses between the two report classes; both receive the same
        ' DataTable and parameters.
        If Not Form_Kh_Daftar_As_Daryaftani_Filter.Noetatriktavafogi Then
            Dim R_19 As New daftarasnaddaryaftany

            ' chap_samat stays True while the report is built and viewed, and is reset only after
            ' the modal viewer closes.
            chap_samat = True
            R_19.SetDataSource(dt)
            seting(R_19)
            R_19.SetParameterValue("name_sh", name_shercat)
            R_19.SetParameterValue("tarikh", date_roze)

            ' This report-side filter drops rows whose sh_chek is empty even though the SQL
            ' returned them.
            R_19.RecordSelectionFormula = "{daftar.sh_chek}<>'' "
            Form_gozaresh.CrystalReportViewer1.ReportSource = R_19

        Else
            Dim R_190 As New daftarasnaddaryaftanytariktavafogi

            chap_samat = True
            R_190.SetDataSource(dt)
            seting(R_190)
            R_190.SetParameterValue("name_sh", name_shercat)
            R_190.SetParameterValue("tarikh", date_roze)

            R_190.RecordSelectionFormula = "{daftar.sh_chek}<>''"
            Form_gozaresh.CrystalReportViewer1.ReportSource = R_190

        End If
        ' ShowDialog blocks until the viewer closes, which is why chap_samat is reset on the next
        ' line.
        Form_gozaresh.ShowDialog()
        chap_samat = False


    End Sub


    Private Sub PrintToolStripButton_Click(sender As Object, e As EventArgs) Handles PrintToolStripButton.Click

        print()
    End Sub

    ''' <summary>
    ''' Each tab checks its own grid. If the grid has no rows nothing happens; if the current cell
    ''' is not selected or is Nothing, the same row-selection error message appears. Disposing the
    ''' default form instance after the dialog closes means the next open creates a fresh one.
    ''' </summary>
    Private Sub تاریخدریافتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تاریخدریافتToolStripMenuItem.Click
        If TabControl1.SelectedTabIndex = 0 Then
            If DataGridView1.Rows.Count > 0 Then


                Try
                    If Not (DataGridView1.CurrentCell.Selected) Then : Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub : End If

                    Form_Kh_Takhertarikhdaryafy.ShowDialog()


                    Form_Kh_Takhertarikhdaryafy.Dispose()


                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub

                End Try
            End If
        End If
        ' A separate If rather than ElseIf, but the tab index cannot be 0 and 1 at once, so at
        ' most one branch runs.
        If TabControl1.SelectedTabIndex = 1 Then

            If DataGridView11.Rows.Count > 0 Then


                Try
                    If Not (DataGridView11.CurrentCell.Selected) Then : Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub : End If

                    Form_Kh_Takhertarikhdaryafy.ShowDialog()


                    Form_Kh_Takhertarikhdaryafy.Dispose()


                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub

                End Try
            End If
        End If
    End Sub
End Class
