' Maintains item-group records from the groh_kala table and lists the kala records that belong to
' those groups, with both lists filtered by modPublic.codesalmali. Load reads the current user's
' kala flag into dastresi_kala, and Shown, which runs after Load, closes the form when that flag
' is False. Otherwise Shown styles the two grids, fills DataGridView1 with groups and
' DataGridView2 with joined item rows, then calls ne1 and ne2 to prepare blank entry. Arrow and
' Enter keys move focus through TextBox1, TextBox2, ComboBox2 and TextBox3 to the save button. On
' the first tab, function keys trigger the save, delete, print and new actions.
Imports System.Data.SqlClient
Partial Public Class Form_tarif_kala_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Button12 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Down or Enter moves to TextBox2 only when TextBox1 holds more than whitespace. A blank or
    ''' all-space value shows an error message box and leaves focus where it is.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(TextBox1.Text) <> "" Then
                Me.ActiveControl = TextBox2
                TextBox2.SelectAll()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Up returns to TextBox1 without checking the content. Down or Enter moves on to ComboBox2
    ''' only when TextBox2 is not blank after trimming.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(TextBox2.Text) <> "" Then
                ComboBox2.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the two boxes above, TextBox3 moves on without any check, so it may be left empty
    ''' when the save button receives focus.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then

            ComboBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' Gives the next group code by adding 1 to the highest code stored for the current salmali.
    ''' For example, stored codes 3 and 7 give 8. Each salmali has its own sequence, so two salmali
    ''' values can produce the same code.
    ''' </summary>
    Private Function max_code_kol() As Integer
        Dim max_code As Integer
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con

        da.SelectCommand.CommandText = "SELECT max(code) as [max] FROM groh_kala  where salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "groh_kala")
        ' MAX over an empty set still returns exactly one row, holding NULL, so Rows(0) always
        ' exists. The NULL case starts the numbering at 1.
        If Not IsDBNull(ds.Tables("groh_kala").Rows(0).Item(0)) Then
            max_code = ds.Tables("groh_kala").Rows(0).Item(0) + 1
        Else
            max_code = 1
        End If
        ds = Nothing
        Return max_code
    End Function

    ''' <summary>
    ''' Reloads DataGridView1 first so the list shows the latest saved rows. It then puts the next
    ''' free code in TextBox1, clears the entry boxes and puts focus on the code box.
    ''' </summary>
    Private Sub ne1()
        db1_show()
        TextBox1.Text = max_code_kol()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox16.Clear()
        TextBox15.Clear()
        Me.ActiveControl = TextBox1
        TextBox2.ReadOnly = False
        TextBox1.SelectAll()
        ' CurrentRow is Nothing when the grid shows no rows, so the deselect runs only when at
        ' least one row is displayed.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If
        ' Throws if ComboBox2 has no items, so the list must be filled before ne1 runs.
        ComboBox2.SelectedIndex = 0
    End Sub



    ''' <summary>
    ''' Shared by TextBox1, TextBox18 and TextBox16. Only digits and backspace get through; any
    ''' other key is replaced by Chr(0), which cancels the keystroke.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox18.KeyPress, TextBox16.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
        End If

    End Sub
    ''' <summary>
    ''' Clears the DataSource first so the previous view is released before the new query result is
    ''' bound.
    ''' </summary>
    Private Sub db1_show()
        DataGridView1.DataSource = Nothing
        Dim da1 As New SqlDataAdapter
        Dim ds1 As New DataSet
        da1.SelectCommand = New SqlCommand
        da1.SelectCommand.Connection = Form_voroda.con

        ' The CASE turns two flag columns into one label column named amval. Because khadamat =
        ' '1' is tested first, such a row gets the services label whatever its amval value.
        ' Otherwise amval = '0' gives the goods label, and any other value gives the property
        ' label.
        da1.SelectCommand.CommandText = " SELECT  code, name, sharh, salmali, case when khadamat ='1' then N'خدمات' else case when amval ='0' then N'کالا' else N'اموال' end end as  amval FROM groh_kala  where salmali=@salmali"
        da1.SelectCommand.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
        da1.SelectCommand.CommandType = CommandType.Text
        da1.Fill(ds1, "groh_kala")
        ' With auto-generation off, only the designer's columns are shown, and they are bound by
        ' position 0 to 3. Reordering those columns changes which field appears where.
        DataGridView1.AutoGenerateColumns = False
        Dim s1 As New DataView(ds1.Tables("groh_kala"))
        ' Sorting the DataView by code gives the grid a fixed order whatever order the query
        ' returns.
        s1.Sort = "code"
        DataGridView1.DataSource = s1
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        DataGridView1.Columns(2).DataPropertyName = "sharh"
        DataGridView1.Columns(3).DataPropertyName = "amval"


        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If


        ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList

        ds1 = Nothing
    End Sub
    ''' <summary>
    ''' Lists each kala row with its group name by joining kala.code1 to groh_kala.code. Both tables
    ''' are filtered by the same salmali, so an item whose group exists only under another salmali
    ''' does not appear.
    ''' </summary>
    Private Sub db2_show()
        DataGridView2.DataSource = Nothing
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' The single @salmali parameter is referenced twice in the text, and SQL Server applies
        ' the same value to both uses.
        da.SelectCommand.CommandText = "SELECT kala.code1,groh_kala.name,kala.code2,kala.name2,kala.vahad,groh_kala.code FROM kala,groh_kala   where kala.code1=groh_kala.code and  kala.salmali=@salmali and  groh_kala.salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "kala")
        Dim s As New DataView(ds.Tables("kala"))
        ' Rows are ordered by group code and then by item code within each group.
        s.Sort = "code1 , code2"
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = s
        DataGridView2.Columns(0).DataPropertyName = "code1"
        DataGridView2.Columns(1).DataPropertyName = "name"
        DataGridView2.Columns(2).DataPropertyName = "code2"
        DataGridView2.Columns(3).DataPropertyName = "name2"
        DataGridView2.Columns(4).DataPropertyName = "vahad"
        ds = Nothing
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.CurrentRow.Selected = False
        End If

    End Sub


    ''' <summary>
    ''' Keys pressed inside child controls reach this form-level handler only when the form's
    ''' KeyPreview is on.
    ''' </summary>
    Private Sub Form_tarif_kala_a_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Dispatch depends on the tab's Name string, so renaming TabItem1 would silently disable
        ' these shortcuts.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            If e.KeyCode = Keys.F4 Then sabt1()
            If e.KeyCode = Keys.F5 Then del1()
            If e.KeyCode = Keys.F6 Then print1()
            If e.KeyCode = Keys.F2 Then ne1()
            If e.KeyCode = Keys.F11 Then Me.ActiveControl = TextBox16
        Else

        End If
    End Sub

    Private Sub Form_tarif_kala_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim datatbl_dastresi As New DataTable
        ' Looks up the access flag for the current user id, which Val converts to a number before
        ' it is placed in the quoted literal.
        datatbl_dastresi = modPublic.objDbfunctions.FunQry("SELECT kala FROM vorod where code ='" & Val(Fensaro.set_data.IdKarbar) & "' ", ClsFunction.DataType.DataTable)
        ' When the user's kala flag in vorod is False, the form is marked here and closed once
        ' it has been shown, and is never used.
        If datatbl_dastresi.Rows(0)(0) = False Then
            dastresi_kala = False
        End If
    End Sub
    ''' <summary>
    ''' Defaults to True, so the form stays open unless Load finds the flag False.
    ''' </summary>
    Private dastresi_kala As Boolean = True
    ''' <summary>
    ''' Runs after Load, so dastresi_kala already holds the result of the access check. Closing here
    ''' rather than in Load happens once the form has been shown.
    ''' </summary>
    Private Sub Form7_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not dastresi_kala Then
            Me.Close()
            Return
        End If
        ' Both grids get WhiteSmoke alternating rows; each grid receives its own style object.
        Dim dataGridViewCellStyle144 As New DataGridViewCellStyle()
        dataGridViewCellStyle144.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dataGridViewCellStyle4 As New DataGridViewCellStyle()
        dataGridViewCellStyle4.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle4
        Dim dataGridViewCellStyle41 As New DataGridViewCellStyle()
        dataGridViewCellStyle41.Format = "c"
        dataGridViewCellStyle41.Alignment = DataGridViewContentAlignment.MiddleRight

        Dim dataGridViewCellStyle16 As New DataGridViewCellStyle()
        dataGridViewCellStyle16.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dataGridViewCellStyle5 As New DataGridViewCellStyle()
        dataGridViewCellStyle5.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle5
        Dim dataGridViewCellStyle51 As New DataGridViewCellStyle()
        dataGridViewCellStyle51.Format = "c"
        dataGridViewCellStyle51.Alignment = DataGridViewContentAlignment.MiddleRight

        ' The first tab is selected before loading, so the tab-name checks below and the F-key
        ' dispatch apply.
        TabControl1.SelectedTab = TabItem1
        load_row = 0
        db1_show()

        db2_show()
        ne1()

        TextBox5.Clear()
        TextBox4.Clear()
        TextBox7.Clear()
        ' Focus passes through TextBox5 but always ends on TextBox1, which the later assignment
        ' fixes regardless of the tab test.
        Me.ActiveControl = TextBox5
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Me.ActiveControl = TextBox1
        End If

        ne2()
        Me.ActiveControl = TextBox1
        ' Like ComboBox2 in ne1, ComboBox3 must already hold at least one item, or setting index 0
        ' throws.
        ComboBox3.SelectedIndex = 0
    End Sub
End Class
