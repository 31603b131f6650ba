' Edits the detail fields (date, amount, payee account, dependent account, payee text, bank
' details, phone, address, ShMelli) of the row currently selected in
' Form_sanad_ha1a.DataGridView1, and saves them to sanad2 and moror_dasta_chek. On Shown, db_show
' fills the fields either from a stored moshakashat_chek_k row or from defaults taken from the
' grid's previous row plus lookup queries; the sanad2 row then supplies ComboBox1 and, when its
' chek column is False, several text fields. Saving goes through sabt (toolbar button or F4) or
' ToolStripButton9, which also calls Form_sanad_ha1a.ChapChek. Each path validates first, then
' writes sanad2 and mirrors the values into moror_dasta_chek via sabt_chek1, or clears both rows
' via kali_kardan_chek when CheckBox1 is unchecked. The code_* fields carry the account codes from
' loading to saving, and esc tells FormClosing whether a checked save ran.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Every query and update in this form is scoped by code_a, code_sh, code_b, code_da and code_dy,
''' and most of them also by salmali from id_salmali. The target row is identified by code_s
''' (Form_sanad_ha1a.TextBox1) and r (cell 18 of the grid's current row).
''' </summary>
Public Class Form_moshakhasat_chek1a

#Region "declare"
    ''' <summary>
    ''' Account codes shared by loading and saving. db_show fills them from moshakashat_chek_k
    ''' columns 5 to 11, or from cells 8, 9, 10, 11, 16, 14 and 15 of the grid row above the current
    ''' one. Both save paths then write them to the sanad2 *_d columns and the moror_dasta_chek
    ''' *_dar columns. They are Public, so other code can also read or assign them.
    ''' </summary>
    Public code_g, code_k, code_m, code_t, code_t2, code_groh, code_zirgroh As Integer
    ''' <summary>
    ''' db_show resets these to 0 and then reads them from cells 20 to 22 of the grid row above.
    ''' When code_m1 is above 0, they select a zirgroh_vabaste row that overrides TextBoxX6 and
    ''' TextBoxX5.
    ''' </summary>
    Public code_m1, code_m2, code_m3 As Integer
    ''' <summary>
    ''' Shown sets this to 0, and a successful checked save sets it to 1. FormClosing copies the
    ''' grid cell position back to Form_sanad_ha1a only when it is 1.
    ''' </summary>
    Dim esc As Integer
    ''' <summary>
    ''' Only kali_kardan_chek sets this, from cell 13 of the current grid row. db_show declares its
    ''' own local of the same name, which hides this field there.
    ''' </summary>
    Dim chek As Boolean
#End Region

    ''' <summary>
    ''' Focus is pushed to BindingNavigator1 as soon as TextBox1 or TextBoxX4 is entered, so the
    ''' user cannot type into them this way. TextBoxX4 gets its text from the hasab_kol lookup in
    ''' db_show or from a stored row.
    ''' </summary>
    Private Sub TextBoxX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.Enter, TextBoxX4.Enter

        Me.ActiveControl = Me.BindingNavigator1

    End Sub

    ''' <summary>
    ''' Returns the default text for TextBoxX3, chosen by the NoeDarvaghChek value from the first
    ''' samat row. 1 returns s as given, 2 returns cell 4 of the grid's current row, and 3 returns
    ''' the newest matching amzakonadegan name. No samat row, any other value, or a non-numeric
    ''' value (Val gives 0) returns an empty string. For example, NoeDarvaghChek 1 with s = name_m
    ''' of the dependent account makes that name the TextBoxX3 text.
    ''' </summary>
    Private Function setdarvagh(ByVal s As String) As String
        Dim dt1 As New DataTable
        dt1 = objDbfunctions.FunQry(" select NoeDarvaghChek from samat where   code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                       " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                       " and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        Dim name_darvagh As String
        name_darvagh = ""
        If dt1.Rows.Count > 0 Then
            ' Val is applied to the same cell three times. Exactly one of the three Ifs can match,
            ' so their order does not matter.
            If Val(dt1.Rows(0).Item(0).ToString) = 1 Then
                name_darvagh = s
            End If
            If Val(dt1.Rows(0).Item(0).ToString) = 2 Then
                name_darvagh = Trim(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex).Cells(4).Value.ToString)
            End If
            If Val(dt1.Rows(0).Item(0).ToString) = 3 Then
                Dim dtmn As New DataTable
                ' The date is taken from Form_sanad_ha1a.TextBox2 and embedded in the SQL text, so
                ' each single quote is doubled to keep the literal intact.
                Dim tarikh As String = Replace(Form_sanad_ha1a.TextBox2.Text, "'", "''")
                ' Picks a name whose date_as..date_ta range contains the document date and whose
                ' amzakonade equals the fixed literal. ORDER BY code DESC makes the row with the
                ' highest code win when several ranges overlap, and no match leaves the result
                ' empty.
                dtmn = objDbfunctions.FunQry("select name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and" _
                                  & "  amzakonade=N'سوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                 " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                                 " and code_dy='" & code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
                If dtmn.Rows.Count > 0 Then
                    name_darvagh = dtmn.Rows(0).Item(0).ToString.Trim
                End If
            End If
        End If
        Return name_darvagh
    End Function
    ''' <summary>
    ''' Fills every field for the current grid row. The load has three outcomes: a stored
    ''' moshakashat_chek_k row with code_gd above 0 is shown as saved; a row with code_gd of 0, or
    ''' no row at all, is filled with defaults from the grid and lookups. After that, CheckBox1
    ''' follows grid cell 13, an unchecked box clears the fields, some row descriptions lock fields,
    ''' and the dependent account is looked up again. Shown calls it, and CLICK_CHEK calls it when
    ''' the box is ticked.
    ''' </summary>
    Public Sub db_show()
        ' Reset first so that code_m1 values left over from an earlier call cannot trigger the
        ' zirgroh_vabaste override at the end when the grid read fails.
        code_m1 = 0 : code_m2 = 0 : code_m3 = 0
        Dim dt As New DataTable
        ' When Form_sanad_ha1a.CheckBox2 is ticked, all ten fields in this list are disabled. The
        ' later enabling blocks that check CheckBox2 do not run in that case, but the
        ' row-description block further down still re-enables some of these fields.
        If Form_sanad_ha1a.CheckBox2.Checked = True Then
            Me.CheckBox1.Enabled = False
            Me.TextBox1.Enabled = False
            Me.TextBoxX2.Enabled = False
            Me.TextBoxX3.Enabled = False
            Me.TextBoxX6.Enabled = False
            Me.TextBox2.Enabled = False
            Me.TextBoxX9.Enabled = False
            Me.TextBox3.Enabled = False
            Me.TextBoxX7.Enabled = False
            Me.TextBoxX8.Enabled = False
        Else
            Me.CheckBox1.Enabled = True
            Me.TextBox1.Enabled = True
            Me.TextBoxX2.Enabled = True
            Me.TextBoxX3.Enabled = True
            Me.TextBoxX6.Enabled = True
            Me.TextBox2.Enabled = True
            Me.TextBoxX9.Enabled = True
            Me.TextBox3.Enabled = True
            Me.TextBoxX7.Enabled = True
            Me.TextBoxX8.Enabled = True
        End If
        ' Cleared before loading so that the default path's test for an empty TextBoxX3 sees an
        ' empty box and calls setdarvagh.
        Me.TextBoxX3.Text = ""
        Try
            ' The whole load sits in a Try with an empty Catch. Any failure, such as a missing
            ' CurrentRow, leaves the fields as far as they were filled and continues with the
            ' checkbox logic below.
            dt = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,code_hd ,name_h,vagh,code_gd,code_kd,code_md,code_td,code_t2d,code_goroh_d,code_zirgoroh_d, Telephone,Adres,ShomareSheba,Nazadebank,ShMelli  from moshakashat_chek_k where salmali=" & id_salmali & "" & _
                            " and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                            " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                            " and code_dy='" & code_dy & "'  and r=" & Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString) & " and code_s=" & Val(Form_sanad_ha1a.TextBox1.Text) & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Item 5 is code_gd. A positive value means a complete saved record exists; 0, or
                ' text that Val reads as 0, falls through to the grid defaults.
                If Val(dt.Rows(0).Item(5).ToString) > 0 Then
                    Me.TextBox1.Text = Trim(dt.Rows(0).Item(0).ToString)
                    Me.TextBoxX1.Text = Trim(dt.Rows(0).Item(1).ToString)
                    ' Its own Try, so that a failure reading code_hd leaves TextBoxX2 empty
                    ' instead of skipping the rest of the stored values.
                    Try
                        Me.TextBoxX2.Text = Trim(dt.Rows(0).Item(2).ToString)
                    Catch ex As Exception
                        Me.TextBoxX2.Text = ""
                    End Try
                    Me.TextBoxX4.Text = Trim(dt.Rows(0).Item(3).ToString)
                    Me.TextBoxX3.Text = Trim(dt.Rows(0).Item(4).ToString)

                    code_g = Val(dt.Rows(0).Item(5).ToString)
                    code_k = Val(dt.Rows(0).Item(6).ToString)
                    code_m = Val(dt.Rows(0).Item(7).ToString)
                    code_t = Val(dt.Rows(0).Item(8).ToString)
                    code_t2 = Val(dt.Rows(0).Item(9).ToString)
                    code_groh = Val(dt.Rows(0).Item(10).ToString)
                    code_zirgroh = Val(dt.Rows(0).Item(11).ToString)

                    ' Read by column name rather than by position, unlike the columns before it.
                    Me.TextBoxX7.Text = Trim(dt.Rows(0).Item("ShomareSheba").ToString)
                    Me.TextBoxX8.Text = Trim(dt.Rows(0).Item("Nazadebank").ToString)

                Else
                    ' A row exists but has no positive code_gd: the bank fields are cleared and
                    ' the other values are rebuilt from the grid, as in the no-row path below.
                    Try
                        Me.TextBoxX8.Text = ""
                        Me.TextBoxX7.Text = ""
                        Me.TextBox1.Text = Trim(Form_sanad_ha1a.TextBox2.Text)
                        ' The amount comes from cell 6 of the current row through Val. Assigning
                        ' it triggers TextBoxX1_TextChanged, which adds thousands separators.
                        Me.TextBoxX1.Text = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex).Cells(6).Value.ToString)
                        Dim tg As Integer = code_g
                        ' Account codes are read from RowIndex - 1, the row above the current one.
                        ' On the first row that index is -1, the read raises, and the empty Catch
                        ' keeps whatever codes were set before.
                        code_g = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(8).Value.ToString)
                        code_k = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(9).Value.ToString)
                        code_m = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(10).Value.ToString)
                        code_t = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(11).Value.ToString)
                        code_t2 = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(16).Value.ToString)
                        Me.TextBoxX2.Text = Trim(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(1).Value.ToString)
                        ' TextBoxX4 shows the name_h of the hasab_kol row that matches all five
                        ' codes, requested through FunQry's string result type.
                        Me.TextBoxX4.Text = Trim(objDbfunctions.FunQry(" select name_h from hasab_kol where salmali=" & Trim(id_salmali) & "" & _
                                                                        "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                                                       " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                                                                       " and code_dy='" & code_dy & "' and  code_g='" & code_g & "'and code_k='" & code_k & "'and code_m='" & code_m & "'and code_t='" & code_t & "' and code_t2='" & code_t2 & "'", ClsFunction.DataType.[string]).ToString)
                        code_groh = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(14).Value.ToString)
                        code_zirgroh = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(15).Value.ToString)
                        code_m1 = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(20).Value.ToString)
                        code_m2 = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(21).Value.ToString)
                        code_m3 = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(22).Value.ToString)
                        ' Looks up the dependent account for code_groh and code_zirgroh among rows
                        ' with ertabat > 0. The first row's code_v goes to TextBoxX6 and its
                        ' name_m to TextBoxX5, and name_m is also the candidate text passed to
                        ' setdarvagh.
                        dt = objDbfunctions.FunQry(" select code_v,name_m from ertabat_zirgroh_vabaste_show where code_groh=" & code_groh & " and code_zirgroh=" & code_zirgroh & " and  salmali=" & Trim(id_salmali) & " and code_g='" & code_g & "'and code_k='" & code_k & "'and code_m='" & code_m & "'and code_t='" & code_t & "' and code_t2='" & code_t2 & "'  and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            Me.TextBoxX6.Text = Trim(dt.Rows(0).Item(0).ToString)
                            Me.TextBoxX5.Text = Trim(dt.Rows(0).Item(1).ToString)
                            Me.TextBoxX3.Text = setdarvagh(Trim(dt.Rows(0).Item(1).ToString))
                        Else
                            Me.TextBoxX3.Text = setdarvagh("")
                            Me.TextBoxX6.Text = ""
                            Me.TextBoxX5.Text = ""
                        End If
                    Catch ex As Exception
                    End Try
                End If
                ' Items 12 and 13 are Telephone and Adres in the column list of the
                ' moshakashat_chek_k query above.
                Me.TextBox2.Text = Trim(dt.Rows(0).Item(12).ToString)
                Me.TextBox3.Text = Trim(dt.Rows(0).Item(13).ToString)

                Me.TextBoxX9.Text = Trim(dt.Rows(0).Item("ShMelli").ToString)

            Else
                ' No stored row: everything is rebuilt from the grid. Phone, address and ShMelli
                ' are cleared afterwards because nothing is stored for them.
                Try
                    Me.TextBox1.Text = Trim(Form_sanad_ha1a.TextBox2.Text)
                    Me.TextBoxX1.Text = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex).Cells(6).Value.ToString)
                    Dim tg As Integer = code_g
                    code_g = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(8).Value.ToString)
                    code_k = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(9).Value.ToString)
                    code_m = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(10).Value.ToString)
                    code_t = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(11).Value.ToString)
                    code_t2 = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(16).Value.ToString)
                    Me.TextBoxX2.Text = Trim(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(1).Value.ToString)
                    Me.TextBoxX4.Text = Trim(objDbfunctions.FunQry(" select name_h from hasab_kol where salmali=" & Trim(id_salmali) & "" & _
                                                                        " and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                                                       " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                                                                       " and code_dy='" & code_dy & "' and code_g='" & code_g & "'and code_k='" & code_k & "'and code_m='" & code_m & "'and code_t='" & code_t & "' and code_t2='" & code_t2 & "'", ClsFunction.DataType.[string]).ToString)
                    code_groh = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(14).Value.ToString)
                    code_zirgroh = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(15).Value.ToString)
                    code_m1 = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(20).Value.ToString)
                    code_m2 = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(21).Value.ToString)
                    code_m3 = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(22).Value.ToString)
                    dt = objDbfunctions.FunQry(" select code_v,name_m from ertabat_zirgroh_vabaste_show where code_groh=" & code_groh & " and code_zirgroh=" & code_zirgroh & " and  salmali=" & Trim(id_salmali) & " and code_g='" & code_g & "'and code_k='" & code_k & "'and code_m='" & code_m & "'and code_t='" & code_t & "' and code_t2='" & code_t2 & "'  and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        Me.TextBoxX6.Text = Trim(dt.Rows(0).Item(0).ToString)
                        Me.TextBoxX5.Text = Trim(dt.Rows(0).Item(1).ToString)
                        ' Only fills TextBoxX3 if it is still empty. It was cleared at the start
                        ' of db_show, so here this normally holds.
                        If Trim(Me.TextBoxX3.Text) = "" Then
                            Me.TextBoxX3.Text = setdarvagh(Trim(dt.Rows(0).Item(1).ToString))
                        End If
                    Else
                        Me.TextBoxX3.Text = setdarvagh("")
                        Me.TextBoxX6.Text = ""
                        Me.TextBoxX5.Text = ""
                    End If
                Catch ex As Exception
                    Me.TextBox1.Text = Trim(Form_sanad_ha1a.TextBox2.Text)
                    ' CDec raises on non-numeric text, and that error then escapes to the outer
                    ' Catch, skipping the remaining lines of this branch.
                    Me.TextBoxX1.Text = CDec(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Me.TextBoxX3.Text = setdarvagh("")
                    dt = objDbfunctions.FunQry(" select code_v,name_m from ertabat_zirgroh_vabaste_show where code_groh=" & code_groh & " and code_zirgroh=" & code_zirgroh & " and  salmali=" & Trim(id_salmali) & " and code_g='" & code_g & "'and code_k='" & code_k & "'and code_m='" & code_m & "'and code_t='" & code_t & "' and code_t2='" & code_t2 & "'  and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        Me.TextBoxX6.Text = Trim(dt.Rows(0).Item(0).ToString)
                        Me.TextBoxX5.Text = Trim(dt.Rows(0).Item(1).ToString)
                        If Trim(Me.TextBoxX3.Text) = "" Then
                            Me.TextBoxX3.Text = setdarvagh(Trim(dt.Rows(0).Item(1).ToString))
                        End If
                    Else
                        Me.TextBoxX3.Text = setdarvagh("")
                        Me.TextBoxX6.Text = ""
                        Me.TextBoxX5.Text = ""
                    End If
                End Try
                Me.TextBox2.Text = ""
                Me.TextBox3.Text = ""

                Me.TextBoxX9.Text = ""

            End If
        Catch ex As Exception
        End Try
        ' Cell 13 of the current row is the flag that a checked save sets to True. A value CBool
        ' cannot convert, such as DBNull, counts as False.
        Dim chek As Boolean
        Try
            Try
                chek = CBool(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(13).Value)
            Catch
                chek = False
            End Try
            If chek = True Then
                Me.CheckBox1.Checked = True
            Else
                Me.CheckBox1.Checked = False
            End If
        Catch ex As Exception
            Me.CheckBox1.Checked = False
        End Try
        '''''''''''''''''''''''
        If Form_sanad_ha1a.CheckBox2.Checked = False Then
            If CheckBox1.Checked = False Then
                Me.TextBox1.Clear()
                Me.TextBoxX1.Clear()
                Me.TextBoxX2.Clear()
                Me.TextBoxX3.Clear()
                Me.TextBoxX4.Clear()
                Me.TextBox2.Clear()
                Me.TextBoxX9.Clear()
                Me.TextBox3.Clear()
                ' The disable-then-enable sequence that follows leaves only TextBox1 and TextBoxX2
                ' disabled. TextBoxX6 keeps the state set at the top of db_show.
                Me.TextBox1.Enabled = False
                Me.TextBoxX2.Enabled = False
                Me.TextBoxX3.Enabled = False
                Me.TextBox2.Enabled = False
                Me.TextBoxX9.Enabled = False
                Me.TextBox3.Enabled = False
                Me.TextBoxX7.Enabled = False
                Me.TextBoxX8.Enabled = False
                Me.TextBoxX8.Enabled = True
                Me.TextBoxX3.Enabled = True
                Me.TextBox2.Enabled = True
                Me.TextBoxX9.Enabled = True
                Me.TextBox3.Enabled = True
                Me.TextBoxX7.Enabled = True
                ' Assigning Nothing to an Integer gives 0, so the later lookups search for codes
                ' of 0.
                code_g = Nothing
                code_k = Nothing
                code_m = Nothing
                code_t = Nothing
                code_t2 = Nothing
            Else
                Me.TextBox1.Enabled = True
                Me.TextBoxX2.Enabled = True
                Me.TextBoxX3.Enabled = True
                Me.TextBoxX9.Enabled = True
                Me.TextBox2.Enabled = True
                Me.TextBox3.Enabled = True
                Me.TextBoxX7.Enabled = True
                Me.TextBoxX8.Enabled = True
            End If
        End If
        '''''''''''''''''''''''''''
        If Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(12).Value.ToString) <> "" And Not (InStr(Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(12).Value.ToString), "قبض انبار") > 0 And Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(8).Value) = 1 And Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(9).Value) = 11 And Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(10).Value) = 2 Or InStr(Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(12).Value.ToString), "قبض اموال") > 0 And Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(8).Value) = 1 And Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(9).Value) = 11 And Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(10).Value) = 2) Then
            ' The disable-then-enable sequence leaves CheckBox1, TextBox1, TextBoxX1, TextBoxX2
            ' and TextBoxX6 disabled. The bank, payee, phone, ShMelli and address fields stay
            ' editable.
            Me.CheckBox1.Enabled = False
            Me.TextBox1.Enabled = False
            Me.TextBoxX1.Enabled = False
            Me.TextBoxX2.Enabled = False
            Me.TextBoxX6.Enabled = False
            Me.TextBoxX3.Enabled = False
            Me.TextBox2.Enabled = False
            Me.TextBoxX9.Enabled = False
            Me.TextBox3.Enabled = False
            Me.TextBoxX7.Enabled = False
            Me.TextBoxX8.Enabled = False


            Me.TextBoxX8.Enabled = True
            Me.TextBoxX3.Enabled = True
            Me.TextBox2.Enabled = True
            Me.TextBoxX9.Enabled = True
            Me.TextBox3.Enabled = True
            Me.TextBoxX7.Enabled = True

        End If

        ' Repeats the dependent-account lookup with the final code values, overriding whatever
        ' TextBoxX6 and TextBoxX5 received in the branches above. When the codes were reset to 0,
        ' only rows with zero codes can match.
        dt = objDbfunctions.FunQry(" select code_v,name_m from ertabat_zirgroh_vabaste_show where code_groh=" & code_groh & " and code_zirgroh=" & code_zirgroh & " and  salmali=" & Trim(id_salmali) & " and code_g='" & code_g & "'and code_k='" & code_k & "'and code_m='" & code_m & "'and code_t='" & code_t & "' and code_t2='" & code_t2 & "'  and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Me.TextBoxX6.Text = Trim(dt.Rows(0).Item(0).ToString)
            Me.TextBoxX5.Text = Trim(dt.Rows(0).Item(1).ToString)
        Else
            Me.TextBoxX6.Text = ""
            Me.TextBoxX5.Text = ""
        End If
        ' Read again from the row above the current one. On the first row this raises, and the
        ' values already set (0 from the start, or those from the default path) remain.
        Try
            code_m1 = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(20).Value.ToString)
            code_m2 = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(21).Value.ToString)
            code_m3 = Val(Form_sanad_ha1a.DataGridView1.Rows(Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex - 1).Cells(22).Value.ToString)
        Catch ex As Exception
        End Try
        ' A positive code_m1 selects a zirgroh_vabaste row by code_groh, by code_m equal to
        ' code_zirgroh, and by the three code_m* values. Its code_boje and name_m replace the
        ' dependent account shown. No match leaves the previous values in place.
        If code_m1 > 0 Then
            dt = objDbfunctions.FunQry(" select code_boje,name_m from zirgroh_vabaste where code_groh=" & code_groh & " and code_m=" & code_zirgroh & "  and code_m1=" & code_m1 & "  and code_m2=" & code_m2 & "   and code_m3=" & code_m3 & "   and  salmali=" & Trim(id_salmali) & "" & _
                                   " and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                   " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                                   " and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Me.TextBoxX6.Text = Trim(dt.Rows(0).Item(0).ToString)
                Me.TextBoxX5.Text = Trim(dt.Rows(0).Item(1).ToString)
            End If
        End If
        Me.TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' db_show must run first, because the sanad2 values read here are meant to overwrite some of
    ''' the fields it filled.
    ''' </summary>
    Private Sub Form_moshakhasat_chek_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        db_show()
        esc = 0
        Try

            Dim dt As New DataTable
            ' Reads the same sanad2 row that sabt updates, using the same code_s, scope and r.
            dt = objDbfunctions.FunQry(" select NoePay,vagh,ShomareSheba,Nazadebank,adres,chek from  sanad2   where code_s=" & Val(Form_sanad_ha1a.TextBox1.Text) & "" & _
                         " and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                         " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                         " and code_dy='" & code_dy & "' and salmali='" & id_salmali & "' and r=" & Val(Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString)), ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' NoePay becomes the ComboBox1 index. An index outside the list raises, and the
                ' Catch falls back to index 0.
                Me.ComboBox1.SelectedIndex = Val(dt.Rows(0).Item(0).ToString)

                ' When chek is False, the vagh, ShomareSheba, Nazadebank and adres columns written
                ' by sabt's unchecked path are shown again, so they survive reopening the form.
                If dt.Rows(0).Item("chek") = False Then
                    Me.TextBoxX3.Text = Trim(dt.Rows(0).Item(1).ToString)
                    Me.TextBoxX7.Text = Trim(dt.Rows(0).Item(2).ToString)
                    Me.TextBoxX8.Text = Trim(dt.Rows(0).Item(3).ToString)
                    Me.TextBox3.Text = Trim(dt.Rows(0).Item(4).ToString)
                    Me.TextBoxX3.Focus()
                End If
            Else
                Me.ComboBox1.SelectedIndex = 0
            End If
        Catch ex As Exception
            Me.ComboBox1.SelectedIndex = 0
        End Try
        ' Switched to DropDownList after the index is set, so from then on the user can only pick
        ' listed entries.
        Me.ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList


    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' A date is accepted when IsDate accepts the value returned by
            ' shamsi_to_miliadi.tabdil for TextBox1's text. Otherwise focus stays here and an
            ' error message is shown.
            If IsDate(shamsi_to_miliadi.tabdil(Me.TextBox1.Text)) Then
                Me.TextBoxX2.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If
    End Sub

    Private Sub TextBoxX2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves on only once TextBoxX4 holds a name, so the code in TextBoxX2 must
            ' already have resolved to an account.
            If Trim(Me.TextBoxX4.Text) <> "" Then
                Me.TextBoxX6.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا دریافت کننده را مشخص نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If
        If e.KeyCode = Keys.Up Then
            Me.TextBox1.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            ' F1 opens Form_entakhab_hasab1a modally.
            Form_entakhab_hasab1a.ShowDialog()
        End If
    End Sub
    Private Sub TextBoxX6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX6.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TextBoxX3.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            Me.TextBoxX2.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            ' The picker is filtered to the current five account codes. Its rows are loaded before
            ' showing, so an empty result shows a message instead of an empty dialog.
            Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & code_g & "' and code_k='" & code_k & "' and  code_m='" & code_m & "' and  code_t='" & code_t & "' and code_t2='" & code_t2 & "' ) "
            Form_entakhab_hasab_vabaste11.db_goroh_show()
            If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 Then
                Form_entakhab_hasab_vabaste11.ShowDialog()
            Else
                Pmsgbox.ShowMessage(1, "برای حساب فوق حساب وابسته انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' On this exit shart keeps the filter. sabt and ToolStripButton9 assign shart
                ' again before they call db_goroh_show.
                Exit Sub
            End If
            Form_entakhab_hasab_vabaste11.shart = ""
        End If
    End Sub
    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 opens Form_Entekhabe_Sharh with noe "1". TextBox3 uses noe "2" for the same
            ' dialog.
            Form_Entekhabe_Sharh.noe = "1"
            Form_Entekhabe_Sharh.ShowDialog()
        End If

        If e.KeyCode = Keys.Enter Then
            ' An empty TextBoxX3 blocks moving on, matching the check that sabt applies before
            ' saving.
            If Trim(Me.TextBoxX3.Text) <> "" Then
                Me.TextBoxX7.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا در وجه را مشخص نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If
        If e.KeyCode = Keys.Up Then
            Me.TextBoxX6.Focus()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Removes slashes, reads the digits with Val and reformats them as ####/##/##. For
        ' example, "14020115" becomes "1402/01/15". Setting Text raises this event again, and the
        ' second pass produces the same string.
        Me.TextBox1.Text = Format(Val(Replace(Me.TextBox1.Text, "/", "")), "####/##/##")
        ' Keeps the caret at the end, so typing continues after the reformatted text.
        Me.TextBox1.SelectionStart = Len(Me.TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Saves the form. With CheckBox1 ticked, the fields are validated, the full sanad2 update runs
    ''' with chek = 1, and moror_dasta_chek is updated through sabt_chek1. With it unticked,
    ''' kali_kardan_chek clears both rows and a smaller sanad2 update stores the payee and bank
    ''' fields. A failed validation returns early and keeps the form open. Any exception after that
    ''' is swallowed, and the form closes.
    ''' </summary>
    Private Sub sabt()
        Try
            If CheckBox1.Checked = True Then
                If Not IsDate(shamsi_to_miliadi.tabdil(Me.TextBox1.Text)) Then
                    Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Me.TextBox1.Focus()
                    Exit Sub
                End If
                If Trim(Me.TextBoxX4.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا دریافت کننده را مشخص نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Me.ActiveControl = Me.TextBoxX4
                    Me.TextBoxX4.SelectAll()
                    Me.TextBoxX4.Focus()
                    Exit Sub
                End If

                Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & code_g & "' and code_k='" & code_k & "' and  code_m='" & code_m & "' and  code_t='" & code_t & "' and code_t2='" & code_t2 & "' ) "
                Form_entakhab_hasab_vabaste11.db_goroh_show()
                ' A dependent account is required when the picker has rows for the current codes
                ' and TextBoxX5 is empty. The exemption applies when set_narmafzar.NoeMali is 1
                ' and code_g is 8.
                If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 And Trim(Me.TextBoxX5.Text) = "" And Not (set_narmafzar.NoeMali = 1 And code_g = 8) Then
                    Pmsgbox.ShowMessage(1, "برای حساب فوق حساب وابسته انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Me.TextBoxX6.Focus()
                    Exit Sub
                End If
                Form_entakhab_hasab_vabaste11.shart = ""


                If Trim(Me.TextBoxX3.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا در وجه را مشخص نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Me.TextBoxX3.Focus()
                    Exit Sub
                End If

                Dim command As New SqlCommand()
                command.Connection = ClsFunction.setcon()
                ' Values are passed as parameters, while the row key (code_s, scope, salmali, r)
                ' is built into the text. The key matches the one used in Shown.
                command.CommandText = " update sanad2 set ShMelli=@ShMelli,NoePay=@NoePay,dae_ch=@dae_ch,code_hd=@code_hd,code_gd=@code_gd,code_kd=@code_kd,code_md=@code_md,code_td=@code_td,vagh=@vagh,chek=@chek,code_t2d=@code_t2d,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d, Telephone = @tel, Adres = @adres,ShomareSheba=@ShomareSheba,Nazadebank=@Nazadebank  where code_s=" & Val(Form_sanad_ha1a.TextBox1.Text) & "" & _
                                            " and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                            " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                                            " and code_dy='" & code_dy & "' and salmali='" & id_salmali & "' and r=" & Val(Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString))
                command.CommandType = CommandType.Text
                command.Parameters.AddWithValue("@ShMelli", Trim(Me.TextBoxX9.Text))
                ' The selected ComboBox1 index is stored as NoePay, the same number Shown turns
                ' back into SelectedIndex.
                command.Parameters.AddWithValue("@NoePay", Me.ComboBox1.SelectedIndex)
                command.Parameters.AddWithValue("@dae_ch", Trim(Me.TextBox1.Text))
                command.Parameters.AddWithValue("@code_hd", Trim(Me.TextBoxX2.Text))
                command.Parameters.AddWithValue("@code_gd", code_g)
                command.Parameters.AddWithValue("@code_kd", code_k)
                command.Parameters.AddWithValue("@code_md", code_m)
                command.Parameters.AddWithValue("@code_td", code_t)
                command.Parameters.AddWithValue("@vagh", Trim(Me.TextBoxX3.Text))
                command.Parameters.AddWithValue("@chek", 1)

                command.Parameters.AddWithValue("@code_t2d", code_t2)
                command.Parameters.AddWithValue("@code_goroh_d", code_groh)
                command.Parameters.AddWithValue("@code_zirgoroh_d", code_zirgroh)
                command.Parameters.AddWithValue("@tel", Trim(Me.TextBox2.Text))
                command.Parameters.AddWithValue("@adres", Trim(Me.TextBox3.Text))
                command.Parameters.AddWithValue("@ShomareSheba", Trim(Me.TextBoxX7.Text))
                command.Parameters.AddWithValue("@Nazadebank", Trim(Me.TextBoxX8.Text))


                ' The grid flag is set before ExecuteNonQuery, so it stays True even if the update
                ' raises.
                Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(13).Value = True
                command.ExecuteNonQuery()

                ' Cell 7 of the current row is passed as the number that identifies the
                ' moror_dasta_chek row. RowIndex is the current row itself, not the row above that
                ' db_show reads its defaults from.
                sabt_chek1(Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(7).Value.ToString), Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex)
                ' Marks a checked save for FormClosing. The unchecked path below leaves esc at 0.
                esc = 1
            Else
                ' Must run before cell 13 is set to False, because kali_kardan_chek reads that
                ' cell to decide whether anything needs clearing.
                kali_kardan_chek(Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(7).Value.ToString), Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex)
                Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(7).Value = 0
                Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(13).Value = False


                Dim command1 As New SqlCommand()
                command1.Connection = ClsFunction.setcon()
                ' This update leaves chek, the account codes and dae_ch unchanged. It only stores
                ' the fields that stay editable when the box is unticked.
                command1.CommandText = " update sanad2 set ShMelli=@ShMelli,NoePay=@NoePay,vagh=@vagh,adres=@adres,ShomareSheba=@ShomareSheba,Nazadebank=@Nazadebank  where code_s=" & Val(Form_sanad_ha1a.TextBox1.Text) & "" & _
                                           " and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                           " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                                           " and code_dy='" & code_dy & "' and salmali='" & id_salmali & "' and r=" & Val(Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString))
                command1.CommandType = CommandType.Text
                command1.Parameters.AddWithValue("@ShMelli", Trim(Me.TextBoxX9.Text))
                command1.Parameters.AddWithValue("@NoePay", Me.ComboBox1.SelectedIndex)
                command1.Parameters.AddWithValue("@vagh", Trim(Me.TextBoxX3.Text))
                command1.Parameters.AddWithValue("@adres", Trim(Me.TextBox3.Text))
                command1.Parameters.AddWithValue("@ShomareSheba", Trim(Me.TextBoxX7.Text))
                command1.Parameters.AddWithValue("@Nazadebank", Trim(Me.TextBoxX8.Text))

                command1.ExecuteNonQuery()
            End If
        Catch ex As Exception

        End Try
        Me.Close()

    End Sub
    ''' <summary>
    ''' Copies the form's values into the moror_dasta_chek row identified by cells 8, 9, 10, 11 and
    ''' 16 of grid row r, plus sh_chek, and sets vazeat to "1". sabt and ToolStripButton9 call it
    ''' right after their sanad2 update, using the same code_* fields.
    ''' </summary>
    Public Sub sabt_chek1(ByVal sh_chek As String, ByVal r As Integer)
        Dim command As New SqlCommand()
        command.Connection = ClsFunction.setcon()
        command.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d   where code_gb ='" & Val(Form_sanad_ha1a.DataGridView1.Rows(r).Cells(8).Value.ToString) & "'  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                           " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                                           " and code_dy='" & code_dy & "' and code_kb ='" & Val(Form_sanad_ha1a.DataGridView1.Rows(r).Cells(9).Value.ToString) & "'" & _
                                           "and code_mb ='" & Val(Form_sanad_ha1a.DataGridView1.Rows(r).Cells(10).Value.ToString) & "' and  code_tb ='" & Val(Form_sanad_ha1a.DataGridView1.Rows(r).Cells(11).Value.ToString) & "'" & _
                                           "  and  code_t2b ='" & Val(Form_sanad_ha1a.DataGridView1.Rows(r).Cells(16).Value.ToString) & "' and sh_chek='" & Val(sh_chek) & "' "
        command.CommandType = CommandType.Text
        ' Commas are stripped before CDec. For example, "1,500,000" is stored as 1500000, and an
        ' empty amount makes CDec raise.
        command.Parameters.AddWithValue("@mablag", CDec(Replace(Trim(Me.TextBoxX1.Text), ",", "")))
        command.Parameters.AddWithValue("@date_ch", Trim(Me.TextBox1.Text))
        command.Parameters.AddWithValue("@code_dar", Trim(Me.TextBoxX2.Text))
        command.Parameters.AddWithValue("@name_dar", Trim(Me.TextBoxX4.Text))
        command.Parameters.AddWithValue("@code_g_dar", code_g)
        command.Parameters.AddWithValue("@code_k_dar", code_k)
        command.Parameters.AddWithValue("@code_m_dar", code_m)
        command.Parameters.AddWithValue("@code_t_dar", code_t)
        command.Parameters.AddWithValue("@vazeat", "1")
        command.Parameters.AddWithValue("@code_t2_dar", code_t2)
        command.Parameters.AddWithValue("@code_goroh_d", code_groh)
        command.Parameters.AddWithValue("@code_zirgoroh_d", code_zirgroh)
        command.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Reverses sabt_chek1 and the checked sanad2 update, but only when grid cell 13 is True. In
    ''' that case the moror_dasta_chek row is reset to zeros and empty strings with vazeat "0", and
    ''' the sanad2 columns go back to zero or empty with chek = 0. A row that was never flagged is
    ''' left untouched.
    ''' </summary>
    Public Sub kali_kardan_chek(ByVal sh_chek As String, ByVal r As Integer)
        Try
            ' A value CBool cannot convert counts as unflagged, so nothing is cleared.
            chek = CBool(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(13).Value)
        Catch
            chek = False
        End Try
        If chek = True Then
            Dim command As New SqlCommand()
            command.Connection = ClsFunction.setcon()
            command.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat, code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d  where code_gb ='" & Val(Form_sanad_ha1a.DataGridView1.Rows(r).Cells(8).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                               " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                                               " and code_dy='" & code_dy & "' and  code_kb ='" & Val(Form_sanad_ha1a.DataGridView1.Rows(r).Cells(9).Value.ToString) & "'" & _
                                               "and code_mb ='" & Val(Form_sanad_ha1a.DataGridView1.Rows(r).Cells(10).Value.ToString) & "' and  code_tb ='" & Val(Form_sanad_ha1a.DataGridView1.Rows(r).Cells(11).Value.ToString) & "'" & _
                                               " and  code_t2b ='" & Val(Form_sanad_ha1a.DataGridView1.Rows(r).Cells(16).Value.ToString) & "' and sh_chek='" & Val(sh_chek) & "' "
            command.CommandType = CommandType.Text
            command.Parameters.AddWithValue("@mablag", 0)
            command.Parameters.AddWithValue("@date_ch", "")
            command.Parameters.AddWithValue("@code_dar", 0)
            command.Parameters.AddWithValue("@name_dar", "")
            command.Parameters.AddWithValue("@code_g_dar", 0)
            command.Parameters.AddWithValue("@code_k_dar", 0)
            command.Parameters.AddWithValue("@code_m_dar", 0)
            command.Parameters.AddWithValue("@code_t_dar", 0)
            command.Parameters.AddWithValue("@vazeat", "0")
            command.Parameters.AddWithValue("@code_t2_dar", 0)
            command.Parameters.AddWithValue("@code_goroh_d", 0)
            command.Parameters.AddWithValue("@code_zirgoroh_d", 0)
            command.ExecuteNonQuery()


            Dim command1 As New SqlCommand()
            command1.Connection = ClsFunction.setcon()
            ' The key uses CurrentRow cell 18 for r, while the moror_dasta_chek key above uses row
            ' r. sabt passes the current row's index, so both refer to the same grid row.
            command1.CommandText = " update sanad2 set NoePay=@NoePay,dae_ch=@dae_ch,code_hd=@code_hd,code_gd=@code_gd,code_kd=@code_kd,code_md=@code_md,code_td=@code_td,vagh=@vagh,chek=@chek,code_t2d=@code_t2d,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d, Telephone = @tel, Adres = @adres  where code_s=" & Val(Form_sanad_ha1a.TextBox1.Text) & " and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                              " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                                              " and code_dy='" & code_dy & "' and r=" & Val(Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString))
            command1.CommandType = CommandType.Text
            command1.Parameters.AddWithValue("@NoePay", 0)
            command1.Parameters.AddWithValue("@dae_ch", "")
            command1.Parameters.AddWithValue("@code_hd", 0)
            command1.Parameters.AddWithValue("@code_gd", 0)
            command1.Parameters.AddWithValue("@code_kd", 0)
            command1.Parameters.AddWithValue("@code_md", 0)
            command1.Parameters.AddWithValue("@code_td", 0)
            command1.Parameters.AddWithValue("@vagh", "")
            command1.Parameters.AddWithValue("@chek", 0)
            command1.Parameters.AddWithValue("@code_t2d", 0)
            command1.Parameters.AddWithValue("@code_goroh_d", 0)
            command1.Parameters.AddWithValue("@code_zirgoroh_d", 0)
            command1.Parameters.AddWithValue("@tel", "")
            command1.Parameters.AddWithValue("@adres", "")
            command1.ExecuteNonQuery()
        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()

    End Sub
    ''' <summary>
    ''' F4 saves from any of these controls. The Escape branch has no statements.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp, BindingNavigator1.KeyUp, TextBoxX6.KeyUp, TextBoxX1.KeyUp, TextBoxX4.KeyUp, TextBoxX2.KeyUp, TextBoxX3.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Escape Then
        End If
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        ' An empty amount is skipped, because CDec cannot convert an empty string.
        If Trim(Replace(Me.TextBoxX1.Text, ",", "")) = "" Then Exit Sub
        ' Adds thousands separators, for example "1500000" becomes "1,500,000". A value of 0
        ' formats to an empty string with this all-# pattern, and the next pass then exits at the
        ' check above.
        Me.TextBoxX1.Text = Format(CDec(Replace(Me.TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        Me.TextBoxX1.SelectionStart = Len(Me.TextBoxX1.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged

    End Sub

    ''' <summary>
    ''' On a checked save of an editable document, with Form_sanad_ha1a.tager_shomare at 0, the
    ''' current cell's row and the next column index are stored in Form_sanad_ha1a.m and k. The form
    ''' is disposed on every close.
    ''' </summary>
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If esc = 0 And Form_sanad_ha1a.CheckBox2.Checked = False And Form_sanad_ha1a.tager_shomare = 0 Then

        End If
        If esc = 1 And Form_sanad_ha1a.CheckBox2.Checked = False And Form_sanad_ha1a.tager_shomare = 0 Then
            Form_sanad_ha1a.m = Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex
            Form_sanad_ha1a.k = Form_sanad_ha1a.DataGridView1.CurrentCell.ColumnIndex + 1
        End If
        Me.Dispose()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            Dim p As Process
            ' The help path joins set_data.buffer, Form_Main_mali_a1.Helpe_Name and a fixed page
            ' name. Any failure to start it is ignored.
            p = Process.Start(set_data.buffer + "" + Form_Main_mali_a1.Helpe_Name + "Help_mali_files\" + "Page434.htm")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Responds to a change of CheckBox1 while the document is editable. Unticking clears all
    ''' fields, all seven account codes and the dependent account, leaving TextBox1, TextBoxX2 and
    ''' TextBoxX6 disabled. Ticking reloads everything through db_show.
    ''' </summary>
    Private Sub CLICK_CHEK()
        If Form_sanad_ha1a.CheckBox2.Checked = False Then
            If CheckBox1.Checked = False Then
                Me.TextBox1.Clear()
                Me.TextBoxX1.Clear()
                Me.TextBoxX2.Clear()
                Me.TextBoxX3.Clear()
                Me.TextBoxX4.Clear()
                Me.TextBox2.Clear()
                Me.TextBoxX9.Clear()
                Me.TextBox3.Clear()
                Me.TextBox1.Enabled = False
                Me.TextBoxX2.Enabled = False
                Me.TextBoxX6.Enabled = False
                ' Only the payee, bank, phone, ShMelli and address fields stay editable after
                ' unticking. They are what the unchecked save path stores.
                Me.TextBoxX8.Enabled = True
                Me.TextBoxX3.Enabled = True
                Me.TextBox2.Enabled = True
                Me.TextBoxX9.Enabled = True
                Me.TextBox3.Enabled = True
                Me.TextBoxX7.Enabled = True
                code_g = Nothing
                code_k = Nothing
                code_m = Nothing
                code_t = Nothing
                code_t2 = Nothing
                code_groh = Nothing
                code_zirgroh = Nothing
                Me.TextBoxX5.Clear()
                Me.TextBoxX6.Clear()
            Else
                db_show()
            End If
        End If
    End Sub

    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        Call CLICK_CHEK()
    End Sub

    ''' <summary>
    ''' Space runs CLICK_CHEK from the keyboard, as a mouse click does through CheckBox1_Click.
    ''' </summary>
    Private Sub CheckBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Space Then
            Call CLICK_CHEK()
        End If
    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged

    End Sub

    ''' <summary>
    ''' Enter and Up walk the fields in the order TextBoxX3, TextBoxX7, TextBoxX8, TextBox2,
    ''' TextBoxX9, TextBox3, and then the save button.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TextBoxX9.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            Me.TextBoxX8.Focus()
        End If
    End Sub

    Private Sub TextBoxX9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX9.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            Me.TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBoxX7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX7.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TextBoxX8.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            Me.TextBoxX3.Focus()
        End If
    End Sub

    Private Sub TextBoxX8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX8.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TextBox2.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            Me.TextBoxX7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Repeats sabt's checked-path validation and saving, then calls Form_sanad_ha1a.ChapChek and
    ''' leaves this form open. It stores NoePay as 0 and does not write ShMelli, and there is no Try
    ''' around it. When CheckBox1 is unticked it does nothing.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        If CheckBox1.Checked = True Then

            If Not IsDate(shamsi_to_miliadi.tabdil(Me.TextBox1.Text)) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextBox1.Focus()
                Exit Sub
            End If
            If Trim(Me.TextBoxX4.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا دریافت کننده را مشخص نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.ActiveControl = Me.TextBoxX4
                Me.TextBoxX4.SelectAll()
                Me.TextBoxX4.Focus()
                Exit Sub
            End If

            Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & code_g & "' and code_k='" & code_k & "' and  code_m='" & code_m & "' and  code_t='" & code_t & "' and code_t2='" & code_t2 & "' ) "
            Form_entakhab_hasab_vabaste11.db_goroh_show()
            ' Same dependent-account rule as in sabt, including the exemption for NoeMali 1 with
            ' code_g 8.
            If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 And Trim(Me.TextBoxX5.Text) = "" And Not (set_narmafzar.NoeMali = 1 And code_g = 8) Then
                Pmsgbox.ShowMessage(1, "برای حساب فوق حساب وابسته انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextBoxX6.Focus()
                Exit Sub
            End If
            Form_entakhab_hasab_vabaste11.shart = ""


            If Trim(Me.TextBoxX3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا در وجه را مشخص نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextBoxX3.Focus()
                Exit Sub
            End If

            Dim command As New SqlCommand()
            command.Connection = ClsFunction.setcon()
            command.CommandText = " update sanad2 set NoePay=@NoePay,dae_ch=@dae_ch,code_hd=@code_hd,code_gd=@code_gd,code_kd=@code_kd,code_md=@code_md,code_td=@code_td,vagh=@vagh,chek=@chek,code_t2d=@code_t2d,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d, Telephone = @tel, Adres = @adres,ShomareSheba=@ShomareSheba,Nazadebank=@Nazadebank  where code_s=" & Val(Form_sanad_ha1a.TextBox1.Text) & "" & _
                                        " and code_a='" & code_a & "'  and code_sh='" & code_sh & "'" & _
                                        " and code_b='" & code_b & "' and code_da='" & code_da & "'" & _
                                        " and code_dy='" & code_dy & "' and salmali='" & id_salmali & "' and r=" & Val(Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString))
            command.CommandType = CommandType.Text
            command.Parameters.AddWithValue("@NoePay", 0)
            command.Parameters.AddWithValue("@dae_ch", Trim(Me.TextBox1.Text))
            command.Parameters.AddWithValue("@code_hd", Trim(Me.TextBoxX2.Text))
            command.Parameters.AddWithValue("@code_gd", code_g)
            command.Parameters.AddWithValue("@code_kd", code_k)
            command.Parameters.AddWithValue("@code_md", code_m)
            command.Parameters.AddWithValue("@code_td", code_t)
            command.Parameters.AddWithValue("@vagh", Trim(Me.TextBoxX3.Text))
            command.Parameters.AddWithValue("@chek", 1)

            command.Parameters.AddWithValue("@code_t2d", code_t2)
            command.Parameters.AddWithValue("@code_goroh_d", code_groh)
            command.Parameters.AddWithValue("@code_zirgoroh_d", code_zirgroh)
            command.Parameters.AddWithValue("@tel", Trim(Me.TextBox2.Text))
            command.Parameters.AddWithValue("@adres", Trim(Me.TextBox3.Text))
            command.Parameters.AddWithValue("@ShomareSheba", Trim(Me.TextBoxX7.Text))
            command.Parameters.AddWithValue("@Nazadebank", Trim(Me.TextBoxX8.Text))


            ' As in sabt, the grid flag is set before the update runs and sabt_chek1 follows it.
            Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(13).Value = True
            command.ExecuteNonQuery()

            sabt_chek1(Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(7).Value.ToString), Form_sanad_ha1a.DataGridView1.CurrentCell.RowIndex)
            esc = 1
            Form_sanad_ha1a.ChapChek()
        End If

    End Sub

    Private Sub TextBoxX7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX7.KeyPress
        ' Only digits and backspace get through. Any other key has its character replaced with
        ' ChrW(0), so nothing is inserted.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub TextBoxX7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX7.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Escape Then
        End If
    End Sub

    Private Sub TextBoxX8_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX8.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Escape Then
        End If
    End Sub

    Private Sub TextBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Escape Then
        End If
    End Sub

    ''' <summary>
    ''' Also handles TextBox2.KeyUp, which TextBox2_KeyUp handles as well, so both handlers run for
    ''' the same key.
    ''' </summary>
    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp, TextBox2.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.Escape Then
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the last field moves focus to the toolbar and selects the save button.
            Me.ActiveControl = Me.BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Up Then
            Me.TextBoxX9.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_Entekhabe_Sharh.noe = "2"
            Form_Entekhabe_Sharh.ShowDialog()
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub TextBoxX9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX9.KeyPress
        ' Same digit-only filter as TextBoxX7, applied to ShMelli.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = ChrW(0)
    End Sub
End Class
