' Maintains a tree of subgroup codes stored in zirgroh_vabaste, with one tab per level and each
' query scoped by the fiscal year sal and the organisation codes in set_data. When the form is
' shown, it loads the year list into dt1, fixes sal, opens the first tab and calls reset. reset2
' proposes the next free code for the active level tab, filtering by the parent codes held in
' code_m through code_m3. Entering a grid cell copies that row into the edit fields. Enter or Down
' then walks focus from TextBox1 through TextBox2, TextBox3 and CheckBoxX1 to the save button.
Partial Public Class Form_tarif_hasab_Vabaste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' reset2 clears this field, while the Shown handler declares its own local of the same name
    ''' instead of using it.
    ''' </summary>
    Dim s1 As String
    ''' <summary>
    ''' Fiscal year id used in every max-code query, set from set_data.id_salmali when the form is
    ''' shown.
    ''' </summary>
    Public sal As Integer
    ''' <summary>
    ''' Parent codes for the levels below the group. A deeper level's query filters on all shallower
    ''' codes, so reset2 zeroes the deeper ones whenever a shallower tab is reset.
    ''' </summary>
    Public code_m As Integer
    Public code_m1 As Integer
    Public code_m2 As Integer
    Public code_m3 As Integer
    ''' <summary>
    ''' Year rows loaded by the Shown handler.
    ''' </summary>
    Dim dt1 As DataTable
    ''' <summary>
    ''' Per-level selection flags, each cleared by reset2 when its level's tab is reset.
    ''' </summary>
    Dim entakhab_groh1 As Boolean
    Dim entakhab_groh2 As Boolean
    Dim entakhab_groh3 As Boolean

    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBoxX14 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Proposes the next free code for the level of the selected tab and clears the entry fields.
    ''' Any exception is shown to the user (not on the group tab), and the steps after the failing line are skipped.
    ''' </summary>
    Private Sub reset2()
        Try
            s1 = ""
            TextBoxX14.Clear()
            db_zirgroh_show()

            TextBoxX3.Clear()
            TextBoxX4.Clear()
            Dim onsor21, onsor23 As String
            onsor21 = ""
            onsor23 = ""
            ' Top subgroup level has no parent filter, and every deeper parent code is zeroed so
            ' stale values cannot leak into later queries.
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                entakhab_groh1 = False
                onsor23 = "code_m"


                code_m1 = 0
                code_m2 = 0
                code_m3 = 0

            End If

            ' Second level is restricted to the children of the current code_m.
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                onsor21 = "  and code_m ='" & (code_m) & "'    "
                entakhab_groh2 = False
                onsor23 = "code_m1"

                code_m2 = 0
                code_m3 = 0
            End If

            If TabControl1.SelectedTab.Name = "TabItem4" Then
                onsor21 = "  and code_m ='" & (code_m) & "'  and code_m1 ='" & (code_m1) & "'   "
                entakhab_groh3 = False
                onsor23 = "code_m2"

                code_m3 = 0
            End If

            ' Deepest level filters on all three parent codes and resets none, since nothing lies
            ' below it.
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                onsor21 = "  and code_m ='" & (code_m) & "'  and code_m1 ='" & (code_m1) & "'   and code_m2 ='" & (code_m2) & "' "
                onsor23 = "code_m3"
            End If
            ' The proposed code is max plus one within the group, year, organisation and parent
            ' scope. Example: if the existing code_m1 values under code_m 3 are 1, 2 and 5,
            ' TextBox1 gets 6. When the returned value's text evaluates to 0, 1 is proposed.
            TextBox1.Text = Val(objDbfunctions.FunQry("select max(" & onsor23 & ") as max from zirgroh_vabaste where code_groh =" & (Val(TextBoxX8.Text)) & " and  salmali =" & (sal) & " and code_a='" & (set_data.code_a) & "'  and code_sh='" & (set_data.code_sh) & "' and code_b='" & (set_data.code_b) & "' and code_da='" & (set_data.code_da) & "' and code_dy='" & (set_data.code_dy) & "'" & onsor21, ClsFunction.DataType.Int16).ToString) + 1

            ' For group 8 at the deepest level, a full code is built from the prefix in column 4
            ' of the current DataGridView4 row plus the new number padded to three digits.
            ' Example: prefix 1203 with 7 gives 1203007, with 45 gives 1203045, and with 123 gives
            ' 1203123. From 1000 up no branch matches, so TextBoxX14 stays empty as cleared above.
            If TabControl1.SelectedTab.Name = "TabItem5" And Val(TextBoxX8.Text) = 8 Then
                If (Val(TextBox1.Text) < 10) Then TextBoxX14.Text = DataGridView4.CurrentRow.Cells(4).Value.ToString.Trim + "00" + TextBox1.Text.Trim
                If (Val(TextBox1.Text) > 9 And Val(TextBox1.Text) < 100) Then TextBoxX14.Text = DataGridView4.CurrentRow.Cells(4).Value.ToString.Trim + "0" + TextBox1.Text.Trim
                If (Val(TextBox1.Text) > 99 And Val(TextBox1.Text) < 1000) Then TextBoxX14.Text = DataGridView4.CurrentRow.Cells(4).Value.ToString.Trim + TextBox1.Text.Trim
            End If

            TextBox2.Clear()
            TextBox3.Clear()
            ' Focus starts at TextBox2 because TextBox1 already holds the proposed code.
            TextBox2.Focus()

            TextBoxX5.Clear()
            CheckBoxX1.Checked = False

        Catch ex As Exception
            ' sabt also calls this on the group tab, which has no subgroup column and was already reset by reset1.
            If TabControl1.SelectedTab.Name <> "TabItem1" Then Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub


    ''' <summary>
    ''' F2 calls reset, F4 calls sabt, F5 calls del, and F11 jumps to TextBoxX3.
    ''' </summary>
    Private Sub Form_tarif_hasab_Vabaste_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then reset()
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F11 Then TextBoxX3.Focus()
    End Sub


    Private Sub Form_tarif_hasab_Vabaste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBoxX14.MaxLength = 8
        ' The three deeper level tabs are visible only when salsalmali exceeds 1398 and NoeMali is
        ' 1; otherwise only the first two tabs remain.
        If (set_data.salsalmali > 1398 And set_narmafzar.NoeMali = 1) = False Then
            TabItem3.Visible = False
            TabItem4.Visible = False
            TabItem5.Visible = False
        Else
            TabItem3.Visible = True
            TabItem4.Visible = True
            TabItem5.Visible = True
        End If

        Try

        Catch ex As Exception

        End Try

    End Sub


    Private Sub Form_Tarif_Markaz_Hazine_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim s1 As String = ""
        ' An extra year filter applies for one company name only, keeping codes greater than '12'
        ' or equal to the current year id. The values are quoted, so the comparison is textual:
        ' '9' > '12' holds.
        If (set_data.name_shercat = "مشتری نمونه") Then s1 = " and (code>'12'  or code='" & (set_data.id_salmali) & "') "
        dt1 = objDbfunctions.FunQry("select code from sal_mali where  code_a='" & (set_data.code_a) & "'  and code_sh='" & (set_data.code_sh) & "' and code_b='" & (set_data.code_b) & "' and code_da='" & (set_data.code_da) & "' and code_dy='" & (set_data.code_dy) & "'  " & s1, ClsFunction.DataType.DataTable)
        ' sal is set here, before the first tab is selected and reset is called, and reset2
        ' filters its max query on it.
        sal = Val(set_data.id_salmali)
        TabControl1.SelectedTab = TabItem1
        reset()

    End Sub


    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter or Down advances only when a code is present; otherwise the user is warned and
        ' focus stays on TextBox1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox1.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
            Else
                TextBox2.Focus()
            End If
        End If
    End Sub


    Private Sub TextBoxX14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox2.Focus()
        End If
    End Sub


    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        ' A whitespace-only entry is cleared after the warning so it does not linger in the field.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox2.Text) <> "" Then
                TextBox3.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Clear()
                TextBox2.Focus()
            End If
        End If
    End Sub


    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then ActiveControl = TextBox2
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then ActiveControl = CheckBoxX1
    End Sub


    Private Sub CheckBoxX1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX1.KeyDown
        If e.KeyCode = Keys.Up Then TextBox3.Focus()
        ' Enter ends the field chain by moving focus into BindingNavigator1 and selecting
        ' SaveToolStripButton.
        If e.KeyCode = Keys.Enter Then
            ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub


    ''' <summary>
    ''' Copies the entered row into the edit fields: column 0 to TextBox1, 1 to TextBox2, 3 to
    ''' TextBox3, and column 2, converted from trimmed text to Boolean, to the checkbox. A failure
    ''' is silently ignored, such as no current row or text that does not convert. Fields assigned
    ''' before the failing line keep their new values, and later ones keep their old values.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value)
            CheckBoxX1.Checked = Trim(DataGridView1.CurrentRow.Cells(2).Value)

            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same column mapping and silent failure as the DataGridView1 handler.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        Try
            TextBox1.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value)
            TextBox3.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value)
            CheckBoxX1.Checked = Trim(DataGridView2.CurrentRow.Cells(2).Value)

            DataGridView2.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same column mapping and silent failure as the DataGridView1 handler.
    ''' </summary>
    Private Sub DataGridView3_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEnter
        Try
            TextBox1.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value)
            TextBox3.Text = Trim(DataGridView3.CurrentRow.Cells(3).Value)
            CheckBoxX1.Checked = Trim(DataGridView3.CurrentRow.Cells(2).Value)

            DataGridView3.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Besides filling the fields, the current row of this grid also supplies the column-4 prefix
    ''' that reset2 reads when building TextBoxX14.
    ''' </summary>
    Private Sub DataGridView4_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEnter
        Try
            TextBox1.Text = Trim(DataGridView4.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView4.CurrentRow.Cells(1).Value)
            TextBox3.Text = Trim(DataGridView4.CurrentRow.Cells(3).Value)
            CheckBoxX1.Checked = Trim(DataGridView4.CurrentRow.Cells(2).Value)

            DataGridView4.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same column mapping and silent failure as the DataGridView1 handler, for the deepest level's
    ''' grid.
    ''' </summary>
    Private Sub DataGridView5_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView5.CellEnter
        Try
            TextBox1.Text = Trim(DataGridView5.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView5.CurrentRow.Cells(1).Value)
            TextBox3.Text = Trim(DataGridView5.CurrentRow.Cells(3).Value)
            CheckBoxX1.Checked = Trim(DataGridView5.CurrentRow.Cells(2).Value)

            DataGridView5.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

End Class
