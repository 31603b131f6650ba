' Loads rows into three grids and lets the user move between them with the keyboard. DataGridView1
' drives DataGridView2: every cell entry calls dv_show, which rebuilds DataGridView2 from the code
' values in cells 6 to 10 of the current DataGridView1 row. db2_show fills DataGridView3
' separately, using the class-level filter fragments s1, s2 and s5. All three queries also filter
' on salmali and on code_a, code_sh, code_b, code_da and code_dy taken from set_data. Load sets up
' cm1 from noe, and Shown picks the tab, styles the grids, focuses DataGridView1 and then calls
' db_goroh_show.
Option Compare Text

Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Data.Common

Partial Public Class Form_entakhab_hasab_asli_vabaste1
    Inherits System.Windows.Forms.Form

    Private Sub db2_show()
        ' VB And does not short-circuit, so both conditions are always evaluated. When both hold,
        ' the query also drops code_g 7 and 8; otherwise it is the same query.
        If set_data.salmali >= 1399 And set_narmafzar.NoeMali = 1 Then
            ' s1, s2 and s5 are pasted in right after the salmali condition, so each must be empty
            ' or begin with " and ..." for the SQL to stay valid.
            dtab = objDbfunctions.FunQry("select * from serch_hasab_vabaste where  code_m>'0' and (code_zirgroh>'0' or code_groh='0' or code_groh is null) and  salmali=" & set_data.id_salmali & "  " & s1 & s2 & s5 & "  and code_g<>8 and   code_g<>7  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by code_g,code_k,code_m,code_t,code_t2,code_groh,code_zirgroh ", ClsFunction.DataType.DataTable)
        Else
            dtab = objDbfunctions.FunQry("select * from serch_hasab_vabaste where  code_m>'0' and (code_zirgroh>'0' or code_groh='0' or code_groh is null) and  salmali=" & set_data.id_salmali & "  " & s1 & s2 & s5 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by code_g,code_k,code_m,code_t,code_t2,code_groh,code_zirgroh ", ClsFunction.DataType.DataTable)
        End If

        ' Unbinding first and turning off AutoGenerateColumns before rebinding keeps the designer
        ' columns. The index mapping below then needs at least 16 columns in DataGridView3.
        DataGridView3.DataSource = Nothing
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = dtab
        DataGridView3.Columns(0).DataPropertyName = "code_hv"
        DataGridView3.Columns(1).DataPropertyName = "name_hv"
        DataGridView3.Columns(2).DataPropertyName = "code_zirgroh"
        DataGridView3.Columns(3).DataPropertyName = "name_zirgroh"
        DataGridView3.Columns(4).DataPropertyName = "code_groh"
        DataGridView3.Columns(5).DataPropertyName = "name_groh"
        DataGridView3.Columns(6).DataPropertyName = "code_t2"
        DataGridView3.Columns(7).DataPropertyName = "name_t2"
        DataGridView3.Columns(8).DataPropertyName = "code_t"
        DataGridView3.Columns(9).DataPropertyName = "name_t"
        DataGridView3.Columns(10).DataPropertyName = "code_m"
        DataGridView3.Columns(11).DataPropertyName = "name_m"
        DataGridView3.Columns(12).DataPropertyName = "code_k"
        DataGridView3.Columns(13).DataPropertyName = "name_k"
        DataGridView3.Columns(14).DataPropertyName = "code_g"
        DataGridView3.Columns(15).DataPropertyName = "name_g"
        Try
            ' Clearing the current cell leaves no row selected after the reload. Any exception
            ' from this is ignored.
            DataGridView3.CurrentCell = Nothing

        Catch ex As Exception

        End Try

    End Sub
    Private Sub reset2()
        ' Only the class-level s1 and s2 are cleared here; s5 is kept, so its filter still applies
        ' in db2_show.
        s1 = ""
        s2 = ""
        Try
            ' Index 7 needs at least eight items in ComboBox1. A failure here, or in the query,
            ' shows ex.Message in a message box instead of propagating.
            ComboBox1.SelectedIndex = 7
            db2_show()
            t1.Clear()
            t2.Clear()
            ' Focus and the first cell are set only when the reload returned rows, so an empty
            ' result leaves focus where it was.
            If DataGridView3.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView3
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Private Sub Form_entakhab_hasab_asli_vabaste_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' TabItem12 is hidden before Shown runs, so Shown selects TabItem7 unless something else
        ' makes TabItem12 visible in between.
        TabItem12.Visible = False
        Try
            ' For noe 2111 or 110, cm1 is filled but hidden and index 1 (the second item) is
            ' preselected.
            If noe = 2111 Or noe = 110 Then
                cm1.Visible = False
                LabelX6.Visible = False
                cm1.Items.Clear()
                cm1.Items.Add("هزینه")
                cm1.Items.Add("همه حسابها")
                cm1.SelectedIndex = 1
            Else
                ' For noe 2110, 1110 or 1111, cm1 is shown with its first item preselected. Any
                ' other noe also shows it with index 0, but with the other item text.
                If noe = 2110 Or noe = 1110 Or noe = 1111 Then
                    cm1.Visible = True
                    LabelX6.Visible = True
                    cm1.Items.Clear()
                    cm1.Items.Add("بانک")
                    cm1.Items.Add("همه حسابها")
                    cm1.SelectedIndex = 0
                Else
                    cm1.Visible = True
                    LabelX6.Visible = True
                    cm1.Items.Clear()
                    cm1.Items.Add("هزینه")
                    cm1.Items.Add("همه حسابها")
                    cm1.SelectedIndex = 0
                End If


            End If

        Catch ex As Exception
            ' If any step above throws, cm1 and its label are simply hidden.
            cm1.Visible = False
            LabelX6.Visible = False
        End Try

    End Sub
    Private Sub Form_entakhab_hasab_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If TabItem12.Visible Then
            TabControl1.SelectedTab = TabItem12
        Else
            TabControl1.SelectedTab = TabItem7
        End If

        ' One style object is shared by all three grids, so changing it later affects each of
        ' them.
        Dim DGVCellStyle2 As New DataGridViewCellStyle
        DGVCellStyle2.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DGVCellStyle2
        DataGridView2.AlternatingRowsDefaultCellStyle = DGVCellStyle2
        DataGridView3.AlternatingRowsDefaultCellStyle = DGVCellStyle2

        Me.ActiveControl = DataGridView1

        Try
            ' The current cell is cleared and then set to the first row. If DataGridView1 is
            ' empty, Rows(0) throws and the exception is ignored.
            DataGridView1.CurrentCell = Nothing


        Catch ex As Exception

        End Try
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)


        Catch ex As Exception

        End Try
        ' db_goroh_show runs last, after focus and selection on DataGridView1 are already set.
        db_goroh_show()


    End Sub
#Region "فیلدها برای تعیین شرط"

    Private Sub ComboBoxEx1_TextChanged(sender As Object, e As EventArgs) Handles ComboBoxEx1.TextChanged
        ' An empty or blank entry falls back to ComboItem1's text. Both search boxes are cleared
        ' on every text change.
        If Trim(ComboBoxEx1.Text) = "" Then
            ComboBoxEx1.Text = Trim(ComboItem1.Text)
        End If
        TextBox1.Clear()
        TextBox2.Clear()
    End Sub
#End Region
#Region "انتخاب معین"
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        ' This fires on every cell entry, including moving between columns of the same row, and
        ' each time it re-queries DataGridView2.
        dv_show()


    End Sub

    ''' <summary>
    ''' The s1 and s2 declared here are locals that hide the class fields of the same name, so
    ''' reset2 clearing the fields has no effect on this method.
    ''' </summary>
    Private Sub dv_show()
        Try
            DataGridView2.DataSource = Nothing
            Dim dt As DataTable = New DataTable
            Dim s1 As String = ""
            Dim s2 As String = ""

            ' Val turns each cell into a number before it is quoted back into SQL, so a cell
            ' holding "08" gives code_g='8'. A Nothing cell value or a missing CurrentRow throws,
            ' and the Catch below handles it.
            s2 = " and code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "'  "

            If set_data.salmali >= 1399 And set_narmafzar.NoeMali = 1 Then

                ' When code_g is 8, rows need code_groh=8 and either code_m2>0 with the fourth
                ' character of code_h (SQL substring is 1-based) at least 2, or code_m3>0.
                If Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = 8 Then
                    s1 = " and code_groh=8 and ((code_m2>0  and    cast(substring(code_h,4,1) as int)  >=2   )or code_m3>0) "
                    ' When code_k is 1, the fourth character of code_h must be 2 or more. code_m3
                    ' must also appear either in ertabat_zirgroh_vabaste with ertabat='1' or in
                    ' budje_pishnahadi_hazinejariE with a positive amount in any of the four
                    ' amount columns. s2 is reused inside both subqueries.
                    If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 1 Then
                        s1 &= " and cast(substring(a.code_h,4,1) as int) >=2 "


                        s1 &= " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  salmali=" & Trim(set_data.id_salmali) & "   and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s2 & "  )  or  a.code_m3 in(select code_m3 from budje_pishnahadi_hazinejariE where  (mab_pishnadi>0 or mab_mosavab>0 or mab_motamem>0 or mab_motamem_p>0 ) and   code_gv=a.code_groh and   code_zv=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  salmali=" & Trim(set_data.id_salmali) & "   and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s2 & "  )   ) "

                    Else
                        ' For any other code_k under code_g 8, only rows whose fourth code_h
                        ' character is below 2 are kept, with no subquery check.
                        s1 &= " and   cast(substring(a.code_h,4,1) as int)  < 2 "
                    End If

                Else
                    ' For any other code_g, only the ertabat_zirgroh_vabaste match is required.
                    s1 &= " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  salmali=" & Trim(set_data.id_salmali) & "   and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s2 & "  )  ) "
                End If
            Else
                s1 &= " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  salmali=" & Trim(set_data.id_salmali) & "   and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s2 & "  )  ) "
            End If

            ' s3 and s4 are class-level fragments inserted unchanged. Rows with gofl='1' are
            ' excluded, and the result is ordered by the full code path.
            dt = objDbfunctions.FunQry("select code_groh, code_m, code_m1, code_m2, code_m3, name_h, name_groh, code_h from  code_hasabvabaste as a where gofl<>'1'and salmali=" & set_data.id_salmali & "  " & s3 & s4 & s1 & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    order by code_groh, code_m, code_m1, code_m2, code_m3 ", ClsFunction.DataType.DataTable)

            DataGridView2.AutoGenerateColumns = False
            DataGridView2.DataSource = dt
            ' Columns 2 and 4 are both bound to code_groh.
            DataGridView2.Columns(0).DataPropertyName = "code_h"
            DataGridView2.Columns(1).DataPropertyName = "name_h"
            DataGridView2.Columns(2).DataPropertyName = "code_groh"
            DataGridView2.Columns(3).DataPropertyName = "name_groh"
            DataGridView2.Columns(4).DataPropertyName = "code_groh"
            DataGridView2.Columns(5).DataPropertyName = "code_m"
            DataGridView2.Columns(6).DataPropertyName = "code_m1"
            DataGridView2.Columns(7).DataPropertyName = "code_m2"
            DataGridView2.Columns(8).DataPropertyName = "code_m3"
        Catch ex As Exception
            ' The error is shown only when DataGridView1 has a current row, so a failure with no
            ' row selected stays silent.
            If DataGridView1.CurrentRow IsNot Nothing Then Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

        Try
            DataGridView2.CurrentCell = Nothing


        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If (e.KeyCode = Keys.Left) Then
            ' Left moves from TextBox1 to TextBox2, and Right in TextBox2 moves back. Enter in
            ' either box jumps into DataGridView1 if it has rows.
            Me.ActiveControl = TextBox2

        ElseIf (e.KeyCode = Keys.Enter) Then
            If DataGridView1.Rows.Count > 0 Then

                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
            End If

        End If


    End Sub
    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        If (e.KeyCode = Keys.Right) Then
            Me.ActiveControl = TextBox1

        ElseIf (e.KeyCode = Keys.Enter) Then
            If DataGridView1.Rows.Count > 0 Then

                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handler is wired to KeyDown, despite its name.
    ''' </summary>
    Private Sub DataGridView1_KeyUp_1(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If (e.KeyCode = Keys.Right) Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
            Me.ActiveControl = TextBox2
        End If

        ' If DataGridView2 has rows, Enter moves focus to its first cell and returns. Setting
        ' Handled stops the grid's own Enter handling. If DataGridView2 is empty, entakab is
        ' called instead.
        If (e.KeyCode = Keys.Enter) And DataGridView1.RowCount > 0 Then

            If DataGridView2.Rows.Count > 0 Then
                e.Handled = True
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                Exit Sub
            End If
            entakab()
        End If

        If (e.KeyCode = Keys.Right) Then
            Try
                DataGridView1.CurrentRow.Selected = False
                Me.ActiveControl = TextBox2

            Catch ex As Exception
            End Try
        End If

        ' Left moves into DataGridView2 only when it has rows, and selects its first row.
        If (e.KeyCode = Keys.Left) And DataGridView2.Rows.Count > 0 Then
            e.Handled = True
            Me.ActiveControl = DataGridView2
            DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
            DataGridView2.CurrentRow.Selected = True

        End If

    End Sub
#End Region

End Class
