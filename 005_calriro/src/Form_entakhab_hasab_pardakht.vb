' Lets the user split a payment or check amount across accounts and store each account's share in
' pardakht_daramad. Every read and write is scoped by the check id and the shared keys id_salmali,
' code_a, code_sh, code_b, code_da and code_dy. Load and Shown set up the controls from noe,
' NoeMali and id_chek. F12 runs entakab or entakab2 and then closes the form. Closing checks that
' the stored shares add up to mab_chek, then copies the account codes from pardakht_daramad_max
' into the current row of whichever calling form is visible.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_entakhab_hasab_pardakht
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared to empty strings each time the form is shown.
    ''' </summary>
    Dim s1, s2 As String
    ''' <summary>
    ''' Set by the caller before showing the form. When id_chek is 0 the amount column and the
    ''' amount boxes are hidden, and the total check on close is skipped. mab_chek is the amount the
    ''' stored shares must add up to.
    ''' </summary>
    Public id_chek, mab_chek As Double
    ''' <summary>
    ''' Chooses the mode. A value of 3 copies the codes back into Form_Kh_Pardakht1 on close, and
    ''' any value above 100 turns CheckBox1 into an "all accounts" switch.
    ''' </summary>
    Public noe As Integer
    ''' <summary>
    ''' Reset to False on Load and read on close; when NoeMali is 4 and it is still False, closing
    ''' skips all processing.
    ''' </summary>
    Dim entekkabtest As Boolean
    Dim s6, s7, s8, s9 As String

    ''' <summary>
    ''' Runs when the form is closing. All errors are swallowed, so a failed query or a missing
    ''' CurrentRow just lets the form close without copying anything.
    ''' </summary>
    Private Sub Form_entakhab_hasab_daryaft_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Try
            If (NoeMali = 4 And entekkabtest = False) Or id_chek = 0 Then
            Else
                Dim dt As New DataTable, mab_chek_chk As Double = 0.0
                mab_chek_chk = 0
                ' SUM returns a single NULL row when nothing matches. ToString then gives an empty
                ' string and Val turns it into 0, so a check with no shares counts as 0.
                dt = objDbfunctions.FunQry("select sum(mablag_chek) from pardakht_daramad where id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    mab_chek_chk = Val(dt.Rows(0).Item(0).ToString())
                End If
                ' An exact comparison of doubles. For example, mab_chek 5,000,000 against stored
                ' shares of 3,000,000 + 1,500,000 leaves 500,000, so the close is cancelled.
                ' NoeMali 4 never blocks closing.
                If mab_chek - mab_chek_chk <> 0.0 And NoeMali <> 4 Then
                    Pmsgbox.ShowMessage(1, "جمع مبلغ با مبلغ چک برابر نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
                dt = New DataTable
                ' Only row 0 of pardakht_daramad_max is used. The columns are read by position:
                ' 0–9 are the account code levels, 10 is the code, 11 is the name and 12 is
                ' CodeVabaste.
                dt = objDbfunctions.FunQry("SELECT        code_g_daramad,code_k_daramad,code_m_daramad,code_t_daramad,code_t2_daramad, code_gv_daramad, code_zv_daramad, code_m1_daramad, code_m2_daramad, code_m3_daramad,code_h_daramd,name_h_daramad,CodeVabaste  FROM  pardakht_daramad_max   where id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    If Form_Kh_Pardakht1.Visible Then
                        ' Only noe 3 writes into the payment form; with any other noe the code
                        ' falls through to the bank-form branch.
                        If noe = 3 Then
                            ' Columns 0–6 are written twice, to cells 21–27 here and again to
                            ' cells 32–38 below. Columns 7–9 go to cells 29–31 and again to 39–41.
                            ' Cell 28 is left untouched.
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(21).Value = Val(dt.Rows(0).Item(0).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(22).Value = Val(dt.Rows(0).Item(1).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(23).Value = Val(dt.Rows(0).Item(2).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(24).Value = Val(dt.Rows(0).Item(3).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(25).Value = Val(dt.Rows(0).Item(4).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(26).Value = Val(dt.Rows(0).Item(5).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(27).Value = Val(dt.Rows(0).Item(6).ToString())

                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(29).Value = Val(dt.Rows(0).Item(7).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(30).Value = Val(dt.Rows(0).Item(8).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(31).Value = Val(dt.Rows(0).Item(9).ToString())

                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(6).Value = Trim(dt.Rows(0).Item(10).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(32).Value = Val(dt.Rows(0).Item(0).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(33).Value = Val(dt.Rows(0).Item(1).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(34).Value = Val(dt.Rows(0).Item(2).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(35).Value = Val(dt.Rows(0).Item(3).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(36).Value = Val(dt.Rows(0).Item(4).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(37).Value = Val(dt.Rows(0).Item(5).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(38).Value = Val(dt.Rows(0).Item(6).ToString())

                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(39).Value = Val(dt.Rows(0).Item(7).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(40).Value = Val(dt.Rows(0).Item(8).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(41).Value = Val(dt.Rows(0).Item(9).ToString())
                            ' When CodeVabaste is not "0", every occurrence of it is removed from
                            ' the code. For example, code "1203" with CodeVabaste "12" becomes
                            ' "03" in cell 7, while cell 6 keeps the full "1203".
                            If Trim(dt.Rows(0).Item(12).ToString()) <> "0" Then
                                Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(7).Value = Trim(dt.Rows(0).Item(10).ToString()).Replace(Trim(dt.Rows(0).Item(12).ToString()), "")
                            Else
                                Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(7).Value = Trim(dt.Rows(0).Item(10).ToString())
                            End If
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(8).Value = Trim(dt.Rows(0).Item(12).ToString())
                            Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(9).Value = Trim(dt.Rows(0).Item(11).ToString())

                            ' Hands control back to the payment form to save the row just filled.
                            ' The Exit Sub after it keeps the bank-form branch from running as
                            ' well.
                            Form_Kh_Pardakht1.sabt2()
                            Exit Sub
                        End If
                    End If
                    ' This form uses a different cell layout: code levels 0–4 go to cells 14–18,
                    ' and columns 5 and 6 go to cells 7 and 46. Spaces are stripped from the value
                    ' put in cell 7.
                    If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible Then


                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(14).Value = Val(dt.Rows(0).Item(0).ToString())
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(15).Value = Val(dt.Rows(0).Item(1).ToString())
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(16).Value = Val(dt.Rows(0).Item(2).ToString())
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(17).Value = Val(dt.Rows(0).Item(3).ToString())
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(18).Value = Val(dt.Rows(0).Item(4).ToString())

                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(7).Value = Trim(dt.Rows(0).Item(5).ToString()).Replace(" ", "")
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(46).Value = Trim(dt.Rows(0).Item(6).ToString())
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: F2 edits accounts, Escape closes, and F12 confirms the selection.
    ''' </summary>
    Private Sub Form_entakhab_hasab1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            ' The account-definition dialog is modal, so db_goroh_show reloads the list only after
            ' that dialog has closed.
            Form_tarif_hasab.ShowDialog()
            Me.db_goroh_show()
        End If
        If e.KeyCode = Keys.Escape Then
            ' Closing still goes through FormClosing, so the total check can cancel it.
            Me.Close()
        End If

        If e.KeyCode = Keys.F12 Then
            ' Commas are stripped before Val, because Val stops reading at a comma ("1,200" would
            ' give 1). Confirming is refused only when both boxes are non-zero; for example, 1,200
            ' and 0 is allowed through.
            If Val(Replace(TextBoxX2.Text, ",", "")) <> 0 And Val(Replace(TextBoxX1.Text, ",", "")) <> 0 Then
                Pmsgbox.ShowMessage(1, "جمع مبلغ با مبلغ چک برابر نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' A non-empty DataGridView2 decides which of the two selection routines runs.
            If DataGridView2.Rows.Count > 0 Then
                entakab2()
            Else
                entakab()
            End If
            ' Closing here triggers the FormClosing validation and copy-back, which may still
            ' cancel the close.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sets visibility in three stages, and later stages override earlier ones. First id_chek
    ''' decides whether the amount controls show. Then NoeMali 4 hides them. Finally noe above 100
    ''' hides them again and shows CheckBox1 as the "all accounts" option.
    ''' </summary>
    Private Sub Form_entakhab_hasab_daryaft1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataGridView1.Size = New System.Drawing.Size(951, 311)
        If id_chek = 0 Then
            DataGridView1.Columns(0).Visible = False
            DataGridView2.Columns(0).Visible = False

            LabelX1.Visible = False
            TextBoxX1.Visible = False
            LabelX3.Visible = False
            TextBoxX2.Visible = False
        Else

            DataGridView1.Columns(0).Visible = True
            DataGridView2.Columns(0).Visible = True
            LabelX1.Visible = True
            TextBoxX1.Visible = True
            LabelX3.Visible = True
            TextBoxX2.Visible = True

        End If
        entekkabtest = False
        ' With noe above 100 the checkbox is hidden here, but the block at the end of this method
        ' makes it visible again, so it ends up shown.
        If noe > 100 Then
            CheckBox1.Checked = False
            CheckBox1.Visible = False

        End If
        If NoeMali <> 4 Then
            ' Setting the box to the opposite value first guarantees a real change. The Checked
            ' setter raises CheckedChanged only when the value actually changes, so the handler
            ' always runs and the box ends up checked.
            CheckBox1.Checked = False
            CheckBox1.Checked = True

        Else
            ' Same toggle in reverse, so the box always ends up unchecked with CheckedChanged
            ' raised, before it is hidden.
            CheckBox1.Checked = True
            CheckBox1.Checked = False
            CheckBox1.Visible = False
            LabelX1.Visible = False
            TextBoxX1.Visible = False
            LabelX3.Visible = False
            TextBoxX2.Visible = False
            DataGridView1.Columns(0).Visible = False
            DataGridView2.Columns(0).Visible = False
        End If

        If noe > 100 Then
            CheckBox1.Checked = True
            CheckBox1.Checked = False
            CheckBox1.Visible = True
            CheckBox1.Text = "همه حسابها"
            LabelX1.Visible = False
            TextBoxX1.Visible = False
            LabelX3.Visible = False
            TextBoxX2.Visible = False
            DataGridView1.Columns(0).Visible = False
            DataGridView2.Columns(0).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs each time the form appears. It clears the search state, then sets CheckBox1 from
    ''' whether shares are already stored, and then applies the same NoeMali and noe overrides as
    ''' Load.
    ''' </summary>
    Private Sub Form_entakhab_hasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs)


        s1 = ""
        s2 = ""
        s6 = ""
        s7 = ""
        s8 = ""
        s9 = ""
        c1.SelectedIndex = 0
        TextBox1.Clear()
        TextBox2.Clear()
        t1.Clear()
        t2.Clear()
        ' Fills the combo with ComboItem1's text; this also fires TextChanged, which clears the
        ' search boxes.
        ComboBoxEx1.Text = Trim(ComboItem1.Text)
        ' A single style object is shared by both grids, so changing it affects both.
        Dim objalthighlighdatagrid As New DataGridViewCellStyle, dtkharid As New DataTable, t3 As String
        objalthighlighdatagrid.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = objalthighlighdatagrid
        DataGridView2.AlternatingRowsDefaultCellStyle = objalthighlighdatagrid
        dtkharid = New DataTable

        ' NoeMali 3 leaves out stored shares whose first code level is 6; every other mode leaves
        ' out level 7.
        If NoeMali = 3 Then
            t3 = " and code_g_daramad <>'6' "
        Else
            t3 = " and code_g_daramad <>'7' "

        End If
        ' This query inserts salmali and id without quotes, unlike the other queries in this form.
        dtkharid = objDbfunctions.FunQry("  SELECT  mablag_chek FROM            pardakht_daramad  where salmali=" & Trim(id_salmali) & " and id=" & id_chek & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' " & t3 & " and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Existing shares leave the box unchecked and none checks it. The NoeMali and noe blocks
        ' below then set it again, so its final state comes from those blocks.
        If dtkharid.Rows.Count > 0 Then
            CheckBox1.Checked = False
        Else
            If NoeMali <> 4 Then
                CheckBox1.Checked = True
            End If

        End If
        If NoeMali <> 4 Then
            CheckBox1.Checked = False
            CheckBox1.Checked = True

        Else
            CheckBox1.Checked = True
            CheckBox1.Checked = False
            CheckBox1.Visible = False
            LabelX1.Visible = False
            TextBoxX1.Visible = False
            LabelX3.Visible = False
            TextBoxX2.Visible = False
            DataGridView1.Columns(0).Visible = False
            DataGridView2.Columns(0).Visible = False
        End If

        ' The last word on noe above 100: the checkbox ends visible, unchecked and labelled "all
        ' accounts", and all amount entry is hidden.
        If noe > 100 Then
            CheckBox1.Checked = True
            CheckBox1.Checked = False
            CheckBox1.Visible = True
            CheckBox1.Text = "همه حسابها"
            LabelX1.Visible = False
            TextBoxX1.Visible = False
            LabelX3.Visible = False
            TextBoxX2.Visible = False
            DataGridView1.Columns(0).Visible = False
            DataGridView2.Columns(0).Visible = False
        End If
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' An empty combo is reset to ComboItem1's text. That re-raises this event with non-empty text,
    ''' so there is no loop. Every change clears both search boxes.
    ''' </summary>
    Private Sub ComboBoxEx1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEx1.TextChanged
        If Trim(ComboBoxEx1.Text) = "" Then
            ComboBoxEx1.Text = Trim(ComboItem1.Text)
        End If
        TextBox1.Clear()
        TextBox2.Clear()

    End Sub

    ''' <summary>
    ''' Saves row i of DataGridView1 as one stored share. Cell 0 holds the amount and cells 7–11
    ''' hold the five account code levels that, together with the check key, identify the share.
    ''' </summary>
    Private Sub sabt(ByVal i As Integer)
        Dim dt As New DataTable, cmd As SqlCommand

        ' With NoeMali 4, every share for this check is deleted before the row is written, so the
        ' lookup below finds nothing and the row is always inserted.
        If NoeMali = 4 Then
            objDbfunctions.FunQry("delete from  pardakht_daramad  where  id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        End If

        ' Val gives 0 for blank or non-numeric text. Outside NoeMali 4, an empty or zero amount
        ' therefore sends the row to the delete branch.
        If Val(DataGridView1.Rows(i).Cells(0).Value.ToString()) > 0 Or NoeMali = 4 Then

            dt = objDbfunctions.FunQry("select code_g_daramad from pardakht_daramad where code_g_daramad='" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString()) & "' and code_k_daramad='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString()) & "' and  code_m_daramad='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString()) & "' and  code_t_daramad='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString()) & "' and code_t2_daramad='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString()) & "'  and id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            cmd = New SqlCommand
            cmd.Connection = ClsFunction.setcon()
            ' Inserts the share if it doesn't exist yet, otherwise updates only its amount. The
            ' five deeper code levels are always inserted as 0.
            If dt.Rows.Count < 1 Then
                cmd.CommandText = "insert into pardakht_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad,code_gv_daramad,code_zv_daramad,code_m1_daramad,code_m2_daramad,code_m3_daramad ,salmali, mablag_chek ,  code_a, code_sh, code_b, code_da, code_dy)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@code_gv_daramad,@code_zv_daramad,@code_m1_daramad,@code_m2_daramad,@code_m3_daramad ,@salmali,@mablag_chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                cmd.Parameters.AddWithValue("@id", id_chek)
                cmd.Parameters.AddWithValue("@code_g_daramad", Val(DataGridView1.Rows(i).Cells(7).Value.ToString()))
                cmd.Parameters.AddWithValue("@code_k_daramad", Val(DataGridView1.Rows(i).Cells(8).Value.ToString()))
                cmd.Parameters.AddWithValue("@code_m_daramad", Val(DataGridView1.Rows(i).Cells(9).Value.ToString()))
                cmd.Parameters.AddWithValue("@code_t_daramad", Val(DataGridView1.Rows(i).Cells(10).Value.ToString()))
                cmd.Parameters.AddWithValue("@code_t2_daramad", Val(DataGridView1.Rows(i).Cells(11).Value.ToString()))
                cmd.Parameters.AddWithValue("@code_gv_daramad", 0)
                cmd.Parameters.AddWithValue("@code_zv_daramad", 0)
                cmd.Parameters.AddWithValue("@code_m1_daramad", 0)
                cmd.Parameters.AddWithValue("@code_m2_daramad", 0)
                cmd.Parameters.AddWithValue("@code_m3_daramad", 0)
                cmd.Parameters.AddWithValue("@salmali", id_salmali)
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
            Else
                cmd.CommandText = "update  pardakht_daramad  set mablag_chek=@mablag_chek where code_g_daramad='" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString()) & "' and code_k_daramad='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString()) & "' and  code_m_daramad='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString()) & "' and  code_t_daramad='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString()) & "' and code_t2_daramad='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString()) & "'  and id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

            End If


            ' Added after the branch so that the insert and the update both get the amount
            ' parameter.
            cmd.Parameters.AddWithValue("@mablag_chek", Val(DataGridView1.Rows(i).Cells(0).Value.ToString()))

            Try
                ' Errors from the write are swallowed, so a failed insert or update leaves the
                ' share unchanged with no message.
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        Else
            ' A zero amount removes this account's share, so clearing an amount in the grid
            ' deletes the stored row.
            objDbfunctions.FunQry("delete from  pardakht_daramad  where code_g_daramad='" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString()) & "' and code_k_daramad='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString()) & "' and  code_m_daramad='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString()) & "' and  code_t_daramad='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString()) & "' and code_t2_daramad='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString()) & "'  and id='" & id_chek & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

        End If

    End Sub


End Class
